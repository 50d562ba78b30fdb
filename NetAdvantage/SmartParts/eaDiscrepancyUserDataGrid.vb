' Wraps a generated data grid control as a composite UI smart part and exposes its fill settings
' as designer-visible properties. Apart from FillAtStartup, every fill setting (paging, page size,
' fill method, location and status values) forwards straight to the inner grid rather than being
' stored here. When the load handler runs outside the designer and FillAtStartup is true, the grid
' is filled once. Fill can then be called at any time to reload. Title and Description are held on
' this control and reported to the smart-part host through ISmartPartInfo.
Imports Microsoft.Practices.CompositeUI.EventBroker
Imports Microsoft.Practices.CompositeUI.Utility
Imports System.Resources
Imports System.ComponentModel
Imports Deklarit.Controls
Imports NetAdvantage.Controls

Namespace SmartParts
Partial Public Class eaDiscrepancyUserDataGrid
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo

    '
    ' Fill Data At Startup 
    '
    Private m_FillAtStartup As Boolean = True
    ''' <summary>
    ''' Description and Title start with the same caption and change only through their setters.
    ''' </summary>
    Private m_Description As String = "Work with eaDiscrepancy"
    Private m_Title As String = "Work with eaDiscrepancy"

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' This grid is the single target of all forwarding properties, so assigning a new grid
    ''' redirects every later read and write to it. It is hidden from the property browser.
    ''' </summary>
    <Browsable(False)> _
    Public Overridable Property DataGrid() As NetAdvantage.Controls.eaDiscrepancyDataGrid
        Get
            Return userControlDataGrideaDiscrepancy
        End Get
        Set(ByVal Value As NetAdvantage.Controls.eaDiscrepancyDataGrid)
            userControlDataGrideaDiscrepancy = Value
        End Set
    End Property

    <CategoryAttribute("Deklarit Work With "), _
    Description("True= Fill at Startup. False= Not Fill"), _
    DefaultValueAttribute(True)> _
    Public Overridable Property FillAtStartup() As Boolean
        Get
            Return m_FillAtStartup
        End Get
        Set(ByVal Value As Boolean)
            m_FillAtStartup = Value
        End Set
    End Property

    <Browsable(False), _
    CategoryAttribute("Deklarit Work With ")> _
    Public Overridable ReadOnly Property DataView() As System.Data.DataView
        Get
            Return DataGrid.DataView
        End Get
    End Property

    ''' <summary>
    ''' The attribute default of True describes the designer's expectation only, because the real
    ''' value lives on the grid.
    ''' </summary>
    <DefaultValueAttribute(True), _
    CategoryAttribute("Deklarit Work With ")> _
    Public Overridable Property FillByPage() As Boolean
        Get
            Return DataGrid.FillByPage
        End Get
        Set(ByVal Value As Boolean)
            DataGrid.FillByPage = Value
        End Set
    End Property

    <CategoryAttribute("Deklarit Work With "), _
    DefaultValueAttribute(60)> _
    Public Overridable Property PageSize() As Integer
        Get
            Return DataGrid.PageSize
        End Get
        Set(ByVal Value As Integer)
            DataGrid.PageSize = Value
        End Set
    End Property

    ''' <summary>
    ''' The designer offers the choices supplied by FillMethodsConverter, and the default is "Fill".
    ''' </summary>
    <CategoryAttribute("Deklarit Work With "), _
    DefaultValueAttribute("Fill"), _
    TypeConverter(GetType(Deklarit.Controls.DeklaritDataGrid.FillMethodsConverter))> _
    Public Overridable Property FillMethod() As String
        Get
            Return DataGrid.FillMethod
        End Get
        Set(ByVal Value As String)
            DataGrid.FillMethod = Value
        End Set
    End Property

    ''' <summary>
    ''' The value is stored on the grid, so it is lost if DataGrid is replaced afterwards.
    ''' </summary>
    <CategoryAttribute("Deklarit Work With ")> _
    Public Overridable Property FillByLocationIDLocationID() As Long
        Get
            Return DataGrid.FillByLocationIDLocationID
        End Get
        Set(ByVal Value As Long)
            DataGrid.FillByLocationIDLocationID = Value
        End Set
    End Property

    <CategoryAttribute("Deklarit Work With ")> _
    Public Overridable Property FillByDiscrepancyStatusIDDiscrepancyStatusID() As Long
        Get
            Return DataGrid.FillByDiscrepancyStatusIDDiscrepancyStatusID
        End Get
        Set(ByVal Value As Long)
            DataGrid.FillByDiscrepancyStatusIDDiscrepancyStatusID = Value
        End Set
    End Property

    Private Sub eaDiscrepancyUserDataGrid_Load(ByVal sender As Object, ByVal e As EventArgs)

        ' Skipping the fill in DesignMode keeps the forms designer from querying data while the
        ' control is being edited.
        If Not DesignMode Then
            If FillAtStartup Then
                DataGrid.Fill()
            End If
        End If

    End Sub

    ''' <summary>
    ''' This fill runs regardless of FillAtStartup, so it can load a grid that was left empty at
    ''' startup.
    ''' </summary>
    Public Sub Fill()
        DataGrid.Fill()
    End Sub

    Private Sub eaDiscrepancyUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

    End Sub

    ''' <summary>
    ''' A current index of -1 means no row is selected, and Nothing is returned. Otherwise the index
    ''' is looked up in the DataView, so an index of 3 returns the fourth row in the view's sorted
    ''' and filtered order, which may differ from the table's order.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
        Get
            If DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return DataView(DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property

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
