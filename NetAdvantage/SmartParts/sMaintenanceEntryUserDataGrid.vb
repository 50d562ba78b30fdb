' A user control wraps a grid of type sMaintenanceEntryDataGrid and presents it as a Composite UI
' smart part with its own title and description. Nearly every property passes straight through to
' the wrapped grid: the paging settings, the filter parameters for the data provider and the
' grid's DataView. A fill can be run by the load handler, gated by FillAtStartup and design mode,
' or on demand through Fill. Parameters are stored on the grid, so set them before either fill if
' that fill is meant to use them. CurrentDataRow maps the grid's current row index through the
' DataView to its underlying DataRow.
Imports Infragistics
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid


Namespace SmartParts
    Public Class sMaintenanceEntryUserDataGrid
        Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo


#Region "Work With Implements ISmartPartInfo"
        ''' <summary>
        ''' Read by the load handler. When False, the grid stays unfilled until a host calls Fill.
        ''' </summary>
        Private m_FillAtStartup As Boolean = True
        ''' <summary>
        ''' Description and Title are the values handed out through ISmartPartInfo. They keep these
        ''' defaults until a host assigns others.
        ''' </summary>
        Private m_Description As String = "Work with sMaintenanceEntry"
        Private m_Title As String = "Work with sMaintenanceEntry"

#End Region

        Public Sub New()
            MyBase.New()

            'This call is required by the Windows Form Designer.
            InitializeComponent()

            'Add any initialization after the InitializeComponent() call

        End Sub

#Region "Work With Properties DataGrid, FillByPage, PageSize, Dataview"
        ''' <summary>
        ''' Every pass-through property below reads DataGrid at the moment it is called. Assigning a
        ''' different grid therefore redirects all of them, and values set on the previous grid are
        ''' not carried over.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public Overridable Property DataGrid() As NetAdvantage.Controls.sMaintenanceEntryDataGrid
            Get
                Return userControlDataGridsMaintenanceEntry
            End Get
            Set(ByVal Value As NetAdvantage.Controls.sMaintenanceEntryDataGrid)
                userControlDataGridsMaintenanceEntry = Value
            End Set
        End Property

        ''' <summary>
        ''' DefaultValue(True) matches the field initializer, so designer serialization writes this
        ''' property only when it is set to False.
        ''' </summary>
        <System.ComponentModel.DefaultValue(True), _
         System.ComponentModel.Category("Deklarit Work With "), _
         System.ComponentModel.Description("True= Fill at Startup. False= Not Fill")> _
        Public Overridable Property FillAtStartup() As Boolean
            Get
                Return m_FillAtStartup
            End Get
            Set(ByVal Value As Boolean)
                m_FillAtStartup = Value
            End Set
        End Property

        ''' <summary>
        ''' Read-only because it returns whatever view the grid currently holds. CurrentDataRow
        ''' indexes into this same view.
        ''' </summary>
        <System.ComponentModel.Category("Deklarit Work With "), _
         System.ComponentModel.Browsable(False)> _
        Public Overridable ReadOnly Property DataView() As System.Data.DataView
            Get
                Return DataGrid.DataView
            End Get
        End Property

        ''' <summary>
        ''' The value is stored on the inner grid, not on this control, so it follows the grid if
        ''' DataGrid is replaced.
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

        ''' <summary>
        ''' DefaultValue(60) only affects designer serialization and property-grid reset. The real
        ''' starting value is whatever the inner grid holds.
        ''' </summary>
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

        ''' <summary>
        ''' Each Parameter property reads and writes the matching field on the grid and keeps no
        ''' copy here. This one and the six after it carry strings; the last carries a Boolean.
        ''' </summary>
        <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
        Public Overridable Property ParameterstrLocationName() As String
            Get
                Return DataGrid.ParameterstrLocationName
            End Get
            Set(ByVal Value As String)
                DataGrid.ParameterstrLocationName = Value
            End Set
        End Property

        <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
        Public Overridable Property ParameterstrSiteName() As String
            Get
                Return DataGrid.ParameterstrSiteName
            End Get
            Set(ByVal Value As String)
                DataGrid.ParameterstrSiteName = Value
            End Set
        End Property

        <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
        Public Overridable Property ParameterstrSerialNo() As String
            Get
                Return DataGrid.ParameterstrSerialNo
            End Get
            Set(ByVal Value As String)
                DataGrid.ParameterstrSerialNo = Value
            End Set
        End Property

        <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
        Public Overridable Property ParameterstrDepartmentName() As String
            Get
                Return DataGrid.ParameterstrDepartmentName
            End Get
            Set(ByVal Value As String)
                DataGrid.ParameterstrDepartmentName = Value
            End Set
        End Property

        <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
        Public Overridable Property ParameterstrCategoryDescription() As String
            Get
                Return DataGrid.ParameterstrCategoryDescription
            End Get
            Set(ByVal Value As String)
                DataGrid.ParameterstrCategoryDescription = Value
            End Set
        End Property

        <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
        Public Overridable Property ParameterstrAssetNo() As String
            Get
                Return DataGrid.ParameterstrAssetNo
            End Get
            Set(ByVal Value As String)
                DataGrid.ParameterstrAssetNo = Value
            End Set
        End Property

        <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
        Public Overridable Property ParameterstrAssetTypeDescription() As String
            Get
                Return DataGrid.ParameterstrAssetTypeDescription
            End Get
            Set(ByVal Value As String)
                DataGrid.ParameterstrAssetTypeDescription = Value
            End Set
        End Property

        <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
        Public Overridable Property ParameterboolIsCheckedOut() As Boolean
            Get
                Return DataGrid.ParameterboolIsCheckedOut
            End Get
            Set(ByVal Value As Boolean)
                DataGrid.ParameterboolIsCheckedOut = Value
            End Set
        End Property

        ''' <summary>
        ''' The DesignMode check means no fill happens while the control is hosted in the designer.
        ''' At run time a fill happens only when FillAtStartup is True.
        ''' </summary>
        Private Sub sMaintenanceEntryUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)
            If Not Me.DesignMode Then
                If FillAtStartup Then
                    Me.DataGrid.Fill()
                End If
            End If
        End Sub

        ''' <summary>
        ''' Gives hosts a way to load data after turning FillAtStartup off, or to refill after
        ''' changing a parameter.
        ''' </summary>
        Public Sub Fill()
            Me.DataGrid.Fill()
        End Sub


#End Region

#Region "Custom Code"
        Private Sub sMaintenanceEntryUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

        End Sub

#End Region

#Region "Support Methods for Work With Custom Code"
        ''' <summary>
        ''' Returns Nothing when the grid reports no current row, which is index -1. Otherwise, take
        ''' index 3 as an example: the result is DataView.Item(3).Row, the row at the fourth
        ''' position of the view. If the view is sorted or filtered, that can be a different row
        ''' from the fourth row of the underlying table.
        ''' </summary>
        Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
            Get
                If Me.DataGrid.CurrentRowIndex = -1 Then
                    Return Nothing
                Else
                    ' The index is applied to the view, not the table, so the row returned matches
                    ' the order the view presents rather than table order.
                    Return Me.DataView.Item(Me.DataGrid.CurrentRowIndex).Row
                End If
            End Get
        End Property


#End Region

#Region "Work With Implements ISmartPartInfo"
        ' Sets or gets the description of the SmartPart returned in the ISmartPartInfo instance returned by the GetSmartPartInfo method.
        Public Property Description() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Description
            Get
                Return m_Description
            End Get
            Set(ByVal Value As String)
                m_Description = Value
            End Set
        End Property

        ' Sets or gets the title of the SmartPart returned in the ISmartPartInfo instance returned by the GetSmartPartInfo method.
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
