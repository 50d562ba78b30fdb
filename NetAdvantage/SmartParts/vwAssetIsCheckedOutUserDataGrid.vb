' Wraps an inner asset check-out grid control in a user control and exposes that grid as a smart
' part, with a title and description, to the composite UI framework. Nearly every public property
' forwards straight to the inner grid, so the paging settings and the data provider parameters are
' stored there and not here. Set the parameters before calling Fill, because Fill and the startup
' load both query through the inner grid using whatever values it holds at that moment.
Option Strict Off
Option Explicit On 

Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports NetAdvantage.Controls

Namespace SmartParts
Partial Public Class vwAssetIsCheckedOutUserDataGrid : Inherits System.Windows.Forms.UserControl
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo


#Region "EndRegion"


    Public Sub New()
        ' The base constructor runs first, then InitializeComponent builds the child controls; the
        ' forwarding properties are only usable after that, since each one reads through DataGrid.
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Hidden from the designer property grid. Assigning a new control here redirects every
    ''' forwarding property and the Fill call to that instance.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> Public Overridable Property DataGrid() As NetAdvantage.Controls.vwAssetIsCheckedOutDataGrid
        Get
            Return userControlDataGridvwAssetIsCheckedOut
        End Get
        Set(ByVal Value As NetAdvantage.Controls.vwAssetIsCheckedOutDataGrid)
            userControlDataGridvwAssetIsCheckedOut = Value
        End Set
    End Property

    <CategoryAttribute("Deklarit Work With "), _
  DescriptionAttribute("True= Fill at Startup. False= Not Fill"), _
  DefaultValue(True)> Public Overridable Property FillAtStartup() As Boolean
        Get
            Return m_FillAtStartup
        End Get
        Set(ByVal Value As Boolean)
            m_FillAtStartup = Value
        End Set
    End Property
    ''' <summary>
    ''' Starts as True to match the DefaultValue attribute, so the designer only serializes the
    ''' property when it is set to False.
    ''' </summary>
    Private m_FillAtStartup As Boolean = True

    <CategoryAttribute("Deklarit Work With "), _
               Browsable(False)> Public Overridable ReadOnly Property DataView() As System.Data.DataView
        Get
            ' Returns the inner grid's view rather than a copy, so sorting or filtering applied to
            ' it changes which row an index points to.
            Return DataGrid.DataView
        End Get
    End Property

    <CategoryAttribute("Deklarit Work With "), _
               DefaultValue(True)> Public Overridable Property FillByPage() As Boolean
        Get
            ' The DefaultValue attributes on this property and on PageSize only guide designer
            ' serialization; the real starting values come from the inner grid.
            Return DataGrid.FillByPage
        End Get
        Set(ByVal Value As Boolean)
            DataGrid.FillByPage = Value
        End Set
    End Property

    <CategoryAttribute("Deklarit Work With "), _
               DefaultValue(60)> Public Overridable Property PageSize() As Integer
        Get
            Return DataGrid.PageSize
        End Get
        Set(ByVal Value As Integer)
            DataGrid.PageSize = Value
        End Set
    End Property

    <CategoryAttribute("DeKlarit Data Provider Parameters")> Public Overridable Property ParameterboolIsCheckedOut() As Boolean
        Get
            ' The parameter properties hold no local state; a value written before Fill is what
            ' the inner grid uses when it queries.
            Return DataGrid.ParameterboolIsCheckedOut
        End Get
        Set(ByVal Value As Boolean)
            DataGrid.ParameterboolIsCheckedOut = Value
        End Set
    End Property

    <CategoryAttribute("DeKlarit Data Provider Parameters")> Public Overridable Property ParameterstrAssetNo() As String
        Get
            Return DataGrid.ParameterstrAssetNo
        End Get
        Set(ByVal Value As String)
            DataGrid.ParameterstrAssetNo = Value
        End Set
    End Property

    <CategoryAttribute("DeKlarit Data Provider Parameters")> Public Overridable Property ParameterstrLocationName() As String
        Get
            Return DataGrid.ParameterstrLocationName
        End Get
        Set(ByVal Value As String)
            DataGrid.ParameterstrLocationName = Value
        End Set
    End Property

    <CategoryAttribute("DeKlarit Data Provider Parameters")> Public Overridable Property ParameterstrSiteName() As String
        Get
            Return DataGrid.ParameterstrSiteName
        End Get
        Set(ByVal Value As String)
            DataGrid.ParameterstrSiteName = Value
        End Set
    End Property

    <CategoryAttribute("DeKlarit Data Provider Parameters")> Public Overridable Property ParameterstrConditionDescription() As String
        Get
            Return DataGrid.ParameterstrConditionDescription
        End Get
        Set(ByVal Value As String)
            DataGrid.ParameterstrConditionDescription = Value
        End Set
    End Property

    <CategoryAttribute("DeKlarit Data Provider Parameters")> Public Overridable Property ParameterstrSerialNo() As String
        Get
            Return DataGrid.ParameterstrSerialNo
        End Get
        Set(ByVal Value As String)
            DataGrid.ParameterstrSerialNo = Value
        End Set
    End Property

    <CategoryAttribute("DeKlarit Data Provider Parameters")> Public Overridable Property ParameterstrDepartmentName() As String
        Get
            Return DataGrid.ParameterstrDepartmentName
        End Get
        Set(ByVal Value As String)
            DataGrid.ParameterstrDepartmentName = Value
        End Set
    End Property

    <CategoryAttribute("DeKlarit Data Provider Parameters")> Public Overridable Property ParameterstrCategoryDescription() As String
        Get
            Return DataGrid.ParameterstrCategoryDescription
        End Get
        Set(ByVal Value As String)
            DataGrid.ParameterstrCategoryDescription = Value
        End Set
    End Property

    <CategoryAttribute("DeKlarit Data Provider Parameters")> Public Overridable Property ParameterboolIsDisposed() As Boolean
        Get
            Return DataGrid.ParameterboolIsDisposed
        End Get
        Set(ByVal Value As Boolean)
            DataGrid.ParameterboolIsDisposed = Value
        End Set
    End Property

#End Region

#Region "Form events"
    Private Sub vwAssetIsCheckedOutUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The DesignMode check stops the designer from running a database query while the form is
        ' edited. When FillAtStartup is False, the grid stays empty until Fill is called.
        If Not Me.DesignMode AndAlso FillAtStartup Then
            DataGrid.Fill()
        End If
    End Sub

#End Region

#Region "Standard methods for user control"

    Public Sub Fill()
        ' Lets a host reload the grid on demand, for example after changing the Parameter
        ' properties.
        DataGrid.Fill()
    End Sub

    Private Sub vwAssetIsCheckedOutUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
    End Sub
#End Region

#Region "Properties"

    'Current DataRow (When in One To Many Relationship)
    Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
        Get
            ' An index of -1 means the grid has no current row, so callers get Nothing and must
            ' check for it.
            If DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                ' The index counts rows in the view's current order. For example, index 2 gives
                ' the third row as the view is sorted and filtered, which need not be the third
                ' row of the underlying table.
                Return DataView.Item(DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property

#End Region

#Region "ISmartPartInfo Interface"
    ''' <summary>
    ''' Part of the ISmartPartInfo contract, which a workspace can read when it shows this control.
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

    ''' <summary>
    ''' The description and title start with the same text; either one can be set on its own later.
    ''' </summary>
    Private m_Description As String = "Work with vwAssetIsCheckedOut"
    Private m_Title As String = "Work with vwAssetIsCheckedOut"
#End Region


End Class
End Namespace
