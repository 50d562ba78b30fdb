Namespace SmartParts
''' <summary>
''' DO NOT USE IT - IS ONLY AN UTILITY
''' TO BE USED ONLY FOR THE sFormUserDataGridView FORMS 
''' DECLARED IN THE ASSET MODULE
''' </summary>
''' <remarks></remarks>
Public Class sAssetViewUserDataGrid
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo


    Public Sub New()
        MyBase.New()

        'This call is required by the Windows.Forms Form Designer.
        InitializeComponent()

    End Sub

#Region "Custom Properties"

    ''' <summary>
    ''' Gets or sets the DataGrid object
    ''' </summary>
    ''' <remarks></remarks>
    <System.ComponentModel.Browsable(False)> _
    Public Overridable Property DataGrid() As NetAdvantage.Controls.sAssetViewDataGrid
        Get
            Return userControlDataGridsAssetView
        End Get
        Set(ByVal Value As NetAdvantage.Controls.sAssetViewDataGrid)
            ' This only swaps the field. The control already in Controls and its InitializeRow
            ' handler stay with the instance created in InitializeComponent.
            userControlDataGridsAssetView = Value
        End Set
    End Property

    Private m_FillAtStartup As Boolean = True
    ''' <summary>
    ''' If True then the grid is filled at startup
    ''' </summary>
    ''' <remarks></remarks>
    <System.ComponentModel.Category("Deklarit Work With "), _
     System.ComponentModel.Description("True= Fill at Startup. False= Not Fill"), _
     System.ComponentModel.DefaultValue(True)> _
    Public Overridable Property FillAtStartup() As Boolean
        Get
            Return m_FillAtStartup
        End Get
        Set(ByVal Value As Boolean)
            m_FillAtStartup = Value
        End Set
    End Property

    <System.ComponentModel.Category("Deklarit Work With "), _
     System.ComponentModel.Browsable(False)> _
    Public Overridable ReadOnly Property DataView() As System.Data.DataView
        Get
            ' Read through DataGrid, so it reflects whichever grid instance DataGrid currently
            ' holds.
            Return DataGrid.DataView
        End Get
    End Property

    ''' <summary>
    ''' Indicates if it's filled by Page
    ''' </summary>
    ''' <remarks></remarks>
    <System.ComponentModel.Category("Deklarit Work With "), _
           System.ComponentModel.DefaultValue(True)> _
    Public Overridable Property FillByPage() As Boolean
        Get
            ' The value is stored on the grid, not on this panel. The DefaultValue attribute only
            ' tells the designer when it can skip serialising the property.
            Return DataGrid.FillByPage
        End Get
        Set(ByVal Value As Boolean)
            DataGrid.FillByPage = Value
        End Set
    End Property

    ''' <summary>
    ''' Indicates the page size
    ''' </summary>
    ''' <remarks></remarks>
    <System.ComponentModel.Category("Deklarit Work With "), _
           System.ComponentModel.DefaultValue(60)> _
    Public Overridable Property PageSize() As Integer
        Get
            ' Same as FillByPage: the grid holds the value. The 60 here is only the designer
            ' default.
            Return DataGrid.PageSize
        End Get
        Set(ByVal Value As Integer)
            DataGrid.PageSize = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets or Sets the strLocationName parameter for the DataProvider
    ''' </summary>
    ''' <remarks></remarks>
    <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterstrLocationName() As String
        Get
            ' The filter Parameter properties all pass straight through to the grid, and this
            ' panel keeps no copy of them.
            Return DataGrid.ParameterstrLocationName
        End Get
        Set(ByVal Value As String)
            DataGrid.ParameterstrLocationName = Value
        End Set
    End Property
    ''' <summary>
    ''' Gets or Sets the strSiteName parameter for the DataProvider
    ''' </summary>
    ''' <remarks></remarks>
    <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterstrSiteName() As String
        Get
            Return DataGrid.ParameterstrSiteName
        End Get
        Set(ByVal Value As String)
            DataGrid.ParameterstrSiteName = Value
        End Set
    End Property
    ''' <summary>
    ''' Gets or Sets the strConditionDescription parameter for the DataProvider
    ''' </summary>
    ''' <remarks></remarks>
    <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterstrConditionDescription() As String
        Get
            Return DataGrid.ParameterstrConditionDescription
        End Get
        Set(ByVal Value As String)
            DataGrid.ParameterstrConditionDescription = Value
        End Set
    End Property
    ''' <summary>
    ''' Gets or Sets the strSerialNo parameter for the DataProvider
    ''' </summary>
    ''' <remarks></remarks>
    <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterstrSerialNo() As String
        Get
            Return DataGrid.ParameterstrSerialNo
        End Get
        Set(ByVal Value As String)
            DataGrid.ParameterstrSerialNo = Value
        End Set
    End Property
    ''' <summary>
    ''' Gets or Sets the strDepartmentName parameter for the DataProvider
    ''' </summary>
    ''' <remarks></remarks>
    <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterstrDepartmentName() As String
        Get
            Return DataGrid.ParameterstrDepartmentName
        End Get
        Set(ByVal Value As String)
            DataGrid.ParameterstrDepartmentName = Value
        End Set
    End Property
    ''' <summary>
    ''' Gets or Sets the strCategoryDescription parameter for the DataProvider
    ''' </summary>
    ''' <remarks></remarks>
    <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterstrCategoryDescription() As String
        Get
            Return DataGrid.ParameterstrCategoryDescription
        End Get
        Set(ByVal Value As String)
            DataGrid.ParameterstrCategoryDescription = Value
        End Set
    End Property
    ''' <summary>
    ''' Gets or Sets the strAssetNo parameter for the DataProvider
    ''' </summary>
    ''' <remarks></remarks>
    <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterstrAssetNo() As String
        Get
            Return DataGrid.ParameterstrAssetNo
        End Get
        Set(ByVal Value As String)
            DataGrid.ParameterstrAssetNo = Value
        End Set
    End Property
    ''' <summary>
    ''' Gets or Sets the boolIsDisposed parameter for the DataProvider
    ''' </summary>
    ''' <remarks></remarks>
    <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterboolIsDisposed() As Boolean
        Get
            Return DataGrid.ParameterboolIsDisposed
        End Get
        Set(ByVal Value As Boolean)
            DataGrid.ParameterboolIsDisposed = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Runs once when the panel loads. The inner grid is set in the designer not to fill itself at
    ''' startup, so this is the only place an automatic fill happens, and it happens at most once.
    ''' </summary>
    Private Sub sAssetViewUserDataGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Skipped in the designer, so the form designer never runs a data query.
        If Not DesignMode Then
            ' When False, nothing loads until a caller invokes Fill, which gives callers the
            ' chance to set the Parameter properties first.
            If Me.FillAtStartup Then
                Me.DataGrid.Fill()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Public entry point for filling when FillAtStartup is False or the parameters have changed.
    ''' </summary>
    Public Sub Fill()
        Me.DataGrid.Fill()
    End Sub

    Private Sub sAssetViewUserDataGrid_InitializeRow(ByVal sender As System.Object, _
                                                     ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

    End Sub

#Region "Interface ISmartPartInfo"

    ''' <summary>
    ''' The current record of the inner grid, or Nothing when there is none.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            ' A CurrentRowIndex of -1 means no row is selected; this is checked first so the view
            ' is never indexed with -1.
            If Me.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                ' The index is a position in the DataView, not in the underlying table. When the
                ' view is sorted or filtered, the two can differ.
                Return Me.DataView(Me.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property

    ''' <summary>
    ''' Description and Title are read by the composite UI shell through ISmartPartInfo. Both start
    ''' with the same text until a caller sets them.
    ''' </summary>
    Private m_Description As String = "Work with sAssetView"

    Public Property Description() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Description
        Get
            Return m_Description
        End Get

        Set(ByVal Value As String)
            m_Description = Value
        End Set
    End Property

    Private m_Title As String = "Work with sAssetView"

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
