Imports NetAdvantage.Controls
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports ZenlaRix

Namespace SmartParts
    ''' <summary>
    ''' Hosts an xDepartmentDataGrid, passes its fill settings through, and supplies its own Title and
    ''' Description as smart part info.
    ''' </summary>
    Public Class xDepartmentUserDataGrid
        Inherits System.Windows.Forms.UserControl
        Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo
        Dim m_FillAtStartup As Boolean = True
        Dim m_Description As String = "Work with xDepartment"
        Dim m_Title As String = "Work with xDepartment"

        Public Sub New()
            MyBase.New()

            'This call is required by the Windows Form Designer.
            InitializeComponent()
        End Sub

#Region " Properties "
        ''' <summary>
        ''' Returns the hosted grid field, and the DataView, FillByPage, PageSize and FillMethod
        ''' properties and Fill all reach the grid through this property, so assigning a different
        ''' grid redirects every one of them, and assigning Nothing makes them throw
        ''' NullReferenceException.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public Overridable Property DataGrid() As xDepartmentDataGrid
            Get
                Return userControlDataGridxDepartment
            End Get
            Set(ByVal Value As xDepartmentDataGrid)
                userControlDataGridxDepartment = Value
            End Set
        End Property

        ''' <summary>
        ''' The DefaultValue attribute only tells the designer which value not to serialize; the
        ''' actual starting value comes from the field initializer, which is also True.
        ''' </summary>
        <System.ComponentModel.DefaultValue(True)> _
        <System.ComponentModel.Description("True= Fill at Startup. False= Not Fill")> _
        <System.ComponentModel.Category("Deklarit Work With ")> _
        Public Overridable Property FillAtStartup() As Boolean
            Get
                Return m_FillAtStartup
            End Get
            Set(ByVal Value As Boolean)
                m_FillAtStartup = Value
            End Set
        End Property

        ''' <summary>
        ''' This is the inner grid's view; CurrentRowIndex is used as a position in it.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        <System.ComponentModel.Category("Deklarit Work With ")> _
        Public Overridable ReadOnly Property DataView() As System.Data.DataView
            Get
                ' The view is owned by the inner grid, so it reflects whatever that grid last
                ' loaded and is never cached here.
                Return DataGrid.DataView
            End Get
        End Property

        ''' <summary>
        ''' FillByPage, PageSize and FillMethod hold no state of their own; each getter and setter
        ''' forwards straight to the inner grid, so a value set on the grid directly is seen here
        ''' too.
        ''' </summary>
        <System.ComponentModel.DefaultValue(True)> _
        <System.ComponentModel.Category("Deklarit Work With ")> _
        Public Overridable Property FillByPage() As Boolean
            Get
                Return DataGrid.FillByPage
            End Get
            Set(ByVal Value As Boolean)
                DataGrid.FillByPage = Value
            End Set
        End Property

        ''' <summary>
        ''' The 60 here does not set the page size; it only marks which value the designer treats as
        ''' the default, while the real value is whatever the inner grid holds.
        ''' </summary>
        <System.ComponentModel.Category("Deklarit Work With ")> _
        <System.ComponentModel.DefaultValue(60)> _
        Public Overridable Property PageSize() As Integer
            Get
                Return DataGrid.PageSize
            End Get
            Set(ByVal Value As Integer)
                DataGrid.PageSize = Value
            End Set
        End Property

        ''' <summary>
        ''' The string is handed to the inner grid unchanged; the attached converter only shapes how
        ''' the designer offers and edits the value.
        ''' </summary>
        <System.ComponentModel.TypeConverter(GetType(Deklarit.Controls.DeklaritDataGrid.FillMethodsConverter))> _
        <System.ComponentModel.DefaultValue("Fill")> _
        <System.ComponentModel.Category("Deklarit Work With ")> _
        Public Overridable Property FillMethod() As String
            Get
                Return DataGrid.FillMethod
            End Get
            Set(ByVal Value As String)
                DataGrid.FillMethod = Value
            End Set
        End Property
#End Region

        ''' <summary>
        ''' The fill is skipped in the designer. When FillAtStartup is False, nothing loads until
        ''' Fill is called.
        ''' </summary>
        Private Sub xDepartmentUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)
            If Not Me.DesignMode Then
                If Me.FillAtStartup Then
                    DataGrid.Fill()
                End If
            End If
        End Sub

        ''' <summary>
        ''' Unlike the Load handler, this fills regardless of FillAtStartup and DesignMode, so it is
        ''' the way to load when startup filling is turned off.
        ''' </summary>
        Public Sub Fill()
            DataGrid.Fill()
        End Sub

        Private Sub xDepartmentUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

        End Sub

#Region " ISmartPartInfo "
        ' Implementation of ISmartPartInfo interface
        ' ------------------------------------------

        Public Property Description() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Description
            Get
                ' Until a caller assigns a new value, this returns the default text set on the
                ' field.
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
