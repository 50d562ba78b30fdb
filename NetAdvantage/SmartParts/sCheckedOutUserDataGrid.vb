' A user control that hosts an sCheckedOutDataGrid and presents it as a smart part with a title
' and a description. Almost every property passes straight through to the hosted grid, so this
' control keeps no copy of the paging settings or data-provider parameters set through it. The
' load handler, when it runs outside the designer, fills the grid once if FillAtStartup is True;
' otherwise a caller fills it later through Fill. CurrentDataRow takes the grid's current row
' index, looks it up in the grid's DataView and returns the underlying DataRow.
Imports System.ComponentModel
Imports Microsoft.Practices.CompositeUI.WinForms
Imports Microsoft.Practices.CompositeUI.Utility
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports System.Drawing
Imports System.Windows.Forms
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports DeKlarit.Win.Helper


Namespace SmartParts
Partial Public Class sCheckedOutUserDataGrid
    Inherits System.Windows.Forms.UserControl
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo

#Region "Members"
    ''' <summary>
    ''' Read only by the load handler. When False, the grid stays empty until Fill is called.
    ''' </summary>
    Dim m_FillAtStartup As Boolean = True
    ''' <summary>
    ''' This value and the title below are what the ISmartPartInfo properties return until a caller
    ''' replaces them.
    ''' </summary>
    Dim m_Description As String = "Work with sCheckedOut"
    Dim m_Title As String = "Work with sCheckedOut"
#End Region

#Region "Declarations"

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Every forwarding property below reads and writes through this property, so assigning a new
    ''' grid redirects all of them to the new instance.
    ''' </summary>
    <Browsable(False)> Public Overridable Property DataGrid() As NetAdvantage.Controls.sCheckedOutDataGrid
        Get
            Return userControlDataGridsCheckedOut
        End Get
        Set(ByVal value As NetAdvantage.Controls.sCheckedOutDataGrid)
            userControlDataGridsCheckedOut = value
        End Set
    End Property

    <Category("Deklarit Work With "), _
    DefaultValue(True), _
    System.ComponentModel.Description("True= Fill at Startup. False= Not Fill")> _
    Public Overridable Property FillAtStartup() As Boolean
        Get
            Return m_FillAtStartup
        End Get
        Set(ByVal Value As Boolean)
            m_FillAtStartup = Value
        End Set
    End Property

    <Browsable(False), _
    Category("Deklarit Work With ")> _
    Public Overridable ReadOnly Property DataView() As System.Data.DataView
        Get
            ' This control holds no view of its own. CurrentDataRow indexes this same view with
            ' the grid's CurrentRowIndex.
            DataView = DataGrid.DataView
        End Get
    End Property

    <Category("Deklarit Work With "), _
    DefaultValue(True)> _
    Public Overridable Property FillByPage() As Boolean
        Get
            ' The value lives on the grid. The DefaultValue attribute only tells the designer
            ' which value to leave out of serialized code; it does not set the grid's value.
            FillByPage = DataGrid.FillByPage
        End Get

        Set(ByVal Value As Boolean)
            DataGrid.FillByPage = Value
        End Set
    End Property

    <DefaultValue(60), _
    Category("Deklarit Work With ")> _
    Public Overridable Property PageSize() As Integer
        Get
            ' Also stored only on the grid, so reading it returns whatever the grid currently
            ' holds.
            PageSize = DataGrid.PageSize
        End Get
        Set(ByVal Value As Integer)
            DataGrid.PageSize = Value
        End Set
    End Property

#Region "DA Im nested Classes parametere"

    'eaLocation nested parameters 
    <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterstrLocationName() As System.String
        Get
            ' Each Parameter property is a pure pass-through to the grid property of the same
            ' name. Nothing is cached here, so a read always reflects the grid's current value.
            ParameterstrLocationName = DataGrid.ParameterstrLocationName
        End Get
        Set(ByVal Value As System.String)
            DataGrid.ParameterstrLocationName = Value
        End Set
    End Property
    'eaSite nested parameters 
    <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterstrSiteName() As System.String
        Get
            ParameterstrSiteName = DataGrid.ParameterstrSiteName
        End Get
        Set(ByVal Value As System.String)
            DataGrid.ParameterstrSiteName = Value
        End Set
    End Property
    'eaAsset nested parameters 
    <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterstrSerialNo() As System.String
        Get
            ParameterstrSerialNo = DataGrid.ParameterstrSerialNo
        End Get
        Set(ByVal Value As System.String)
            DataGrid.ParameterstrSerialNo = Value
        End Set
    End Property
    'eaDepartment nested parameters 
    <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterstrDepartmentName() As System.String
        Get
            ParameterstrDepartmentName = DataGrid.ParameterstrDepartmentName
        End Get
        Set(ByVal Value As System.String)
            DataGrid.ParameterstrDepartmentName = Value
        End Set
    End Property
    'eaAssetCategory nested parameters 
    <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterstrCategoryDescription() As System.String
        Get
            ParameterstrCategoryDescription = DataGrid.ParameterstrCategoryDescription
        End Get
        Set(ByVal Value As System.String)
            DataGrid.ParameterstrCategoryDescription = Value
        End Set
    End Property
    'eaAsset nested parameters 
    <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterstrAssetNo() As System.String
        Get
            ParameterstrAssetNo = DataGrid.ParameterstrAssetNo
        End Get
        Set(ByVal Value As System.String)
            DataGrid.ParameterstrAssetNo = Value
        End Set
    End Property
    'eaAssetType nested parameters 
    <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterstrAssetTypeDescription() As System.String
        Get
            ParameterstrAssetTypeDescription = DataGrid.ParameterstrAssetTypeDescription
        End Get
        Set(ByVal Value As System.String)
            DataGrid.ParameterstrAssetTypeDescription = Value
        End Set
    End Property
    ' column parameters
    <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterboolIsCheckedOut() As System.Boolean
        Get
            ' This is the same pass-through pattern, applied to the single Boolean column
            ' parameter.
            ParameterboolIsCheckedOut = DataGrid.ParameterboolIsCheckedOut
        End Get
        Set(ByVal Value As System.Boolean)
            DataGrid.ParameterboolIsCheckedOut = Value
        End Set
    End Property

#End Region

#End Region


#Region "User Control Events"

    Private Sub sCheckedOutUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        ' The DesignMode guard keeps the grid from filling while the control sits on a designer
        ' surface.
        If Not Me.DesignMode Then
            ' With the default True, the grid fills here once. Setting it to False defers loading
            ' until Fill is called explicitly.
            If FillAtStartup = True Then
                DataGrid.Fill()
            End If
        End If

    End Sub

    ' Filling User Control for Control with a delay after the LoadForm Event 
    Public Sub Fill()

        ' This call fills unconditionally and ignores both FillAtStartup and DesignMode. Calling
        ' it after a startup fill runs the fill a second time.
        DataGrid.Fill()

    End Sub

    Private Sub sCheckedOutUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

    End Sub

#End Region


#Region "Private Properties"

    Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
        Get
            ' A value of -1 means the grid has no current row. Returning Nothing here spares
            ' callers an indexing error, since DataView.Item(-1) would throw.
            If DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                ' For example, a CurrentRowIndex of 3 gives DataView.Item(3).Row. That is the
                ' table row behind the fourth row in the view's own sorted and filtered order,
                ' which is not necessarily the fourth row of the table.
                CurrentDataRow = DataView.Item(DataGrid.CurrentRowIndex).Row
            End If

        End Get
    End Property

#End Region


#Region "SmarPart info Implementation"

    ''' <summary>
    ''' The setter only stores the text in the field; it raises no event and notifies no one of the
    ''' change.
    ''' </summary>
    Public Property Description() As String Implements ISmartPartInfo.Description
        Get
            Return m_Description
        End Get
        Set(ByVal Value As String)
            m_Description = Value
        End Set
    End Property

    Public Property Title() As String Implements ISmartPartInfo.Title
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
