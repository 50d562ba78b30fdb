' Wraps a vwReportsEmployeeDataGrid in a user control that can be hosted as a CompositeUI smart
' part. Its paging, view and department-code parameter properties pass straight through to the
' inner grid, so the grid holds that state and this control holds none of it. On load, outside the
' designer, the grid is filled if FillAtStartup allows it; otherwise callers use Fill. Title and
' Description are kept here and reported through ISmartPartInfo.
Imports DeKlarit.Data.SmartParts
Imports DeKlarit.Data
Imports DeKlarit.Data.SqlClient
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.CompositeUI
Imports DeKlarit.Win.Helper
Imports Infragistics.Win.UltraWinGrid
Imports NetAdvantage.Controls
Imports NetAdvantage.Objects

Namespace SmartParts
Partial Public Class vwReportsEmployeeUserDataGrid
    Implements ISmartPartInfo

    ''' <summary>
    ''' Read only by the load handler, so changing it after the control has loaded has no effect
    ''' until Fill is called.
    ''' </summary>
    Private m_FillAtStartup As Boolean = True
    Private m_Description As String = "Work with vwReportsEmployee"
    Private m_Title As String = "Work with vwReportsEmployee"

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Every forwarding property below goes through this one, so assigning a different grid
    ''' redirects all of them; Browsable(False) hides it from the designer's property grid.
    ''' </summary>
    <Browsable(False)> Public Overridable Property DataGrid() As vwReportsEmployeeDataGrid
        Get
            Return userControlDataGridvwReportsEmployee
        End Get
        Set(ByVal Value As vwReportsEmployeeDataGrid)
            userControlDataGridvwReportsEmployee = Value
        End Set
    End Property
    <System.ComponentModel.DefaultValue(True), Category("Deklarit Work With "), _
    System.ComponentModel.Description("True= Fill at Startup. False= Not Fill")> Public Overridable Property FillAtStartup() As Boolean
        Get
            Return m_FillAtStartup
        End Get
        Set(ByVal Value As Boolean)
            m_FillAtStartup = Value
        End Set
    End Property
    ''' <summary>
    ''' Read on each access from the inner grid, so it reflects whatever that grid holds at the
    ''' time.
    ''' </summary>
    <Browsable(False), Category("Deklarit Work With ")> Public Overridable ReadOnly Property DataView() As System.Data.DataView
        Get
            Return DataGrid.DataView
        End Get
    End Property
    <System.ComponentModel.DefaultValue(True), Category("Deklarit Work With ")> Public Overridable Property FillByPage() As Boolean
        Get
            Return DataGrid.FillByPage
        End Get
        Set(ByVal Value As Boolean)
            DataGrid.FillByPage = Value
        End Set
    End Property
    <System.ComponentModel.DefaultValue(60), Category("Deklarit Work With ")> Public Overridable Property PageSize() As Integer
        Get
            Return DataGrid.PageSize
        End Get
        Set(ByVal Value As Integer)
            DataGrid.PageSize = Value
        End Set
    End Property
    ''' <summary>
    ''' The value is stored on the inner grid; how and when it is applied depends on that grid's
    ''' Fill.
    ''' </summary>
    <Category("DeKlarit Data Provider Parameters")> Public Overridable Property ParameterstrDepartmentCode() As String
        Get
            Return DataGrid.ParameterstrDepartmentCode
        End Get
        Set(ByVal Value As String)
            DataGrid.ParameterstrDepartmentCode = Value
        End Set
    End Property

    Private Sub vwReportsEmployeeUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Skipping the fill in design mode keeps opening the control in the Windows Forms designer
        ' from loading data.
        If Me.DesignMode = False Then
            If FillAtStartup Then
                DataGrid.Fill()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Reloads on demand, for example when FillAtStartup is False or after
    ''' ParameterstrDepartmentCode changes.
    ''' </summary>
    Public Sub Fill()
        DataGrid.Fill()
    End Sub

 
    Private Sub vwReportsEmployeeUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

    End Sub

    ''' <summary>
    ''' Returns Nothing when no row is current (index -1); otherwise the index is used as a position
    ''' in DataView, so index 2 gives the third row of the view.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
        Get
            If DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            End If
            Return DataView(DataGrid.CurrentRowIndex).Row
        End Get
    End Property
#Region "Implementation of ISmartPartInfo"

    ''' <summary>
    ''' Description and Title start as "Work with vwReportsEmployee" and are plain stored values
    ''' that CompositeUI reads through ISmartPartInfo.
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

#End Region

End Class
End Namespace
