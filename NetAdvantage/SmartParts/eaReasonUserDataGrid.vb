' Wraps an eaReasonDataGrid in a user control and exposes its paging and fill settings as designer
' properties that read and write straight through to the inner grid. When its load handler runs
' outside design mode and FillAtStartup is true, it fills the grid once. The CurrentDataRow
' property maps the grid's current row index to a DataRow through the grid's DataView. It also
' holds a title and description for smart-part hosting through ISmartPartInfo.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.NetAdvantage
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Practices.CompositeUI.Resources
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.CompositeUI
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Printing
Imports Deklarit.Exception
Imports Deklarit.Exceptions
Imports NetAdvantage.Controls

Namespace SmartParts
Partial Public Class eaReasonUserDataGrid
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo  'Provides an object describing the information to display about a smart part.

    ''' <summary>
    ''' InitializeComponent must run before anything reads DataGrid, because the pass-through
    ''' properties dereference the inner grid without a null check.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' True here matches the DefaultValue(True) attribute below, so the designer serializes
    ''' FillAtStartup only when it has been changed.
    ''' </summary>
    Private m_FillAtStartup As Boolean = True
    ''' <summary>
    ''' Description and Title start with the same text and are returned unchanged through
    ''' ISmartPartInfo until a host assigns them.
    ''' </summary>
    Private m_Description As String = "Work with eaReason"
    Private m_Title As String = "Work with eaReason"

    ''' <summary>
    ''' Assigning a new grid redirects DataView, FillByPage, PageSize, FillMethod and Fill to that
    ''' instance.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Overridable Property DataGrid() As NetAdvantage.Controls.eaReasonDataGrid
        Get
            Return userControlDataGrideaReason
        End Get
        Set(ByVal Value As NetAdvantage.Controls.eaReasonDataGrid)
            userControlDataGrideaReason = Value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(True), _
    System.ComponentModel.Description("True= Fill at Startup. False= Not Fill"), _
    System.ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable Property FillAtStartup() As Boolean
        Get
            Return m_FillAtStartup
        End Get
        Set(ByVal Value As Boolean)
            m_FillAtStartup = Value
        End Set
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable ReadOnly Property DataView() As System.Data.DataView
        Get
            Return DataGrid.DataView
        End Get
    End Property

    ''' <summary>
    ''' Holds no state of its own, so the DefaultValue attribute only controls designer
    ''' serialization; the real value lives in the inner grid.
    ''' </summary>
    <System.ComponentModel.Category("Deklarit Work With "), _
    System.ComponentModel.DefaultValue(True)> _
    Public Overridable Property FillByPage() As Boolean
        Get
            Return DataGrid.FillByPage
        End Get
        Set(ByVal Value As Boolean)
            DataGrid.FillByPage = Value
        End Set
    End Property

    <System.ComponentModel.Category("Deklarit Work With "), _
    System.ComponentModel.DefaultValue(60)> _
    Public Overridable Property PageSize() As Integer
        Get
            Return DataGrid.PageSize
        End Get
        Set(ByVal Value As Integer)
            DataGrid.PageSize = Value
        End Set
    End Property

    <System.ComponentModel.Category("Deklarit Work With "), _
    System.ComponentModel.DefaultValue("Fill"), _
    System.ComponentModel.TypeConverter(GetType(Deklarit.Controls.DeklaritDataGrid.FillMethodsConverter))> _
    Public Overridable Property FillMethod() As String
        Get
            Return DataGrid.FillMethod
        End Get
        Set(ByVal Value As String)
            DataGrid.FillMethod = Value
        End Set
    End Property

#Region "Load Data"

    Private Sub eaReasonUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Skipping the fill in design mode keeps the designer from loading data; setting
        ' FillAtStartup to False leaves loading to an explicit Fill call.
        If Not Me.DesignMode Then
            If Me.FillAtStartup Then 'Fill data
                DataGrid.Fill()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills whether or not FillAtStartup is set, for hosts that delay loading.
    ''' </summary>
    Public Sub Fill()
        DataGrid.Fill()
    End Sub

#End Region

#Region "Handle Grid Events"

    Private Sub eaReasonUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
    End Sub

#End Region

#Region "Current DataRow Property"

    ''' <summary>
    ''' Sets or Gets the current data row selected
    ''' </summary>
    ''' <value>
    ''' Sets or Gets the current data row selected
    ''' </value>
    ''' <returns>
    ''' A System.Data.DataRow with
    ''' the information of the current data row selected.
    ''' </returns>
    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            ' An index of -1 means no current row, so callers get Nothing and must check for it.
            If Me.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                ' The index is taken in DataView order, so with a sort or filter an index of 2
                ' gives the third row as shown, which can differ from Table.Rows(2).
                Return Me.DataView(Me.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property

#End Region

#Region "ISmartPartInfo Members"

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

#End Region

End Class
End Namespace
