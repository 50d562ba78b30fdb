' Wraps an eaDepreciationClassDataGrid in a user control that a Composite UI workspace can host,
' exposing the inner grid's fill settings as designer properties. Paging, fill method and the
' depreciation class method filter hold no state of their own and read and write straight through
' to the wrapped grid. When the load handler runs outside design mode, the grid fills itself if
' FillAtStartup is set. Otherwise a caller sets the fill options and then calls Fill. Title and
' Description are kept locally and returned through ISmartPartInfo.
Imports System.ComponentModel
Imports DeKlarit.Win.Helper.eaDepreciationClass
Imports System.Data
Imports NetAdvantage.Controls
Imports Deklarit.Controls.Constants
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Deklarit.Controls


Namespace SmartParts

    Partial Public Class eaDepreciationClassUserDataGrid
        Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo

        Public Sub New()
            MyBase.New()
            InitializeComponent()

        End Sub

        ''' <summary>
        ''' Defaults to True, so the grid loads data on startup unless this is cleared before the
        ''' load handler runs.
        ''' </summary>
        Private m_FillAtStartup As Boolean = True
        Private m_Description As String = "Work with eaDepreciationClass"
        Dim m_Title As String = "Work with eaDepreciationClass"


        ''' <summary>
        ''' Hidden from the property window. Assigning a new grid redirects every forwarding
        ''' property below to that grid.
        ''' </summary>
        <Browsable(False)> _
        Public Overridable Property DataGrid() As eaDepreciationClassDataGrid
            Get
                Return userControlDataGrideaDepreciationClass
            End Get
            Set(ByVal Value As eaDepreciationClassDataGrid)
                Me.userControlDataGrideaDepreciationClass = Value
            End Set
        End Property
        <Description("True= Fill at Startup. False= Not Fill"), Category("Deklarit Work With "), DefaultValue(True)> _
        Public Overridable Property FillAtStartup() As Boolean
            Get
                Return m_FillAtStartup
            End Get
            Set(ByVal Value As Boolean)
                m_FillAtStartup = Value
            End Set
        End Property


        ''' <summary>
        ''' Comes from the wrapped grid, so it shows whatever the most recent Fill loaded.
        ''' </summary>
        <Browsable(False), Category("Deklarit Work With ")> _
        Public Overridable ReadOnly Property DataView() As DataView
            Get
                Return Me.DataGrid.DataView
            End Get
        End Property

        ''' <summary>
        ''' The DefaultValue attributes here and below only steer designer serialization. The real
        ''' value is whatever the wrapped grid holds.
        ''' </summary>
        <DefaultValue(True), Category("Deklarit Work With ")> _
        Public Overridable Property FillByPage() As Boolean
            Get
                Return DataGrid.FillByPage
            End Get
            Set(ByVal value As Boolean)
                DataGrid.FillByPage = value
            End Set
        End Property
        <Category("Deklarit Work With "), DefaultValue(60)> _
        Public Overridable Property PageSize() As Integer
            Get
                Return DataGrid.PageSize
            End Get
            Set(ByVal value As Integer)
                DataGrid.PageSize = value
            End Set
        End Property
        ''' <summary>
        ''' The converter supplies the fill method names offered in the property window.
        ''' </summary>
        <Category("Deklarit Work With "), TypeConverter(GetType(Deklarit.Controls.DeklaritDataGrid.FillMethodsConverter)), DefaultValue("Fill")> _
        Public Overridable Property FillMethod() As String
            Get
                Return DataGrid.FillMethod
            End Get
            Set(ByVal value As String)
                DataGrid.FillMethod = value
            End Set
        End Property
        ''' <summary>
        ''' Passed straight to the wrapped grid. Nothing is cached here.
        ''' </summary>
        <Category("Deklarit Work With ")> _
        Public Overridable Property FillByDepreciationClassMethodIDDepreciationClassMethodID() As Long
            Get
                Return Me.DataGrid.FillByDepreciationClassMethodIDDepreciationClassMethodID
            End Get
            Set(ByVal value As Long)
                Me.DataGrid.FillByDepreciationClassMethodIDDepreciationClassMethodID = value
            End Set
        End Property

        Private Sub eaDepreciationClassUserDataGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
            ' Leaving before Fill keeps the designer from running data access.
            If DesignMode Then Return

            If FillAtStartup Then
                DataGrid.Fill()
            End If
        End Sub

        ''' <summary>
        ''' Fills no matter what FillAtStartup says, so callers can load or reload on demand.
        ''' </summary>
        Public Sub Fill()
            DataGrid.Fill()
        End Sub

        Private Sub eaDepreciationClassUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

        End Sub

        Private ReadOnly Property CurrentDataRow() As DataRow
            Get
                ' An index of -1 means there is no current row, so Nothing is returned rather than
                ' indexing the view.
                If DataGrid.CurrentRowIndex = -1 Then
                    Return Nothing
                End If
                ' The index is a position in the DataView, after sorting and filtering. For
                ' example, index 2 gives the third row as displayed, not the third row of the
                ' table.
                Return Me.DataView.Item(DataGrid.CurrentRowIndex).Row
            End Get
        End Property

        ''' <summary>
        ''' Starts as "Work with eaDepreciationClass" and is read by the hosting workspace through
        ''' ISmartPartInfo, as Title is.
        ''' </summary>
        Public Property Description() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Description
            Get
                Return m_Description
            End Get
            Set(ByVal Value As String)
                m_Description = Value
            End Set
        End Property

        Public Property Title() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Title
            Get
                Return m_Title
            End Get
            Set(ByVal Value As String)
                m_Title = Value
            End Set
        End Property
    End Class
End Namespace
