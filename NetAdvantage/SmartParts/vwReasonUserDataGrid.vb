' A Windows Forms user control that wraps a vwReasonDataGrid so it can be shown as a smart part in
' a CompositeUI workspace, with its title and description served through ISmartPartInfo. Filling,
' paging and the reason-description filter parameter are not stored here but forwarded to the
' inner grid. On load at run time, the grid fills itself unless FillAtStartup has been turned off.
Option Explicit On 
Option Strict On

Imports DeKlarit.Win.Helper
Imports NetAdvantage.Controls
Imports NetAdvantage.StringResources

Namespace SmartParts

Partial Public Class vwReasonUserDataGrid
    Inherits System.Windows.Forms.UserControl
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo

    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call

    End Sub

	<System.ComponentModel.Browsable(False)> Public Overridable Property DataGrid() As NetAdvantage.Controls.vwReasonDataGrid
		Get
			Return userControlDataGridvwReason
		End Get
		Set(ByVal Value As NetAdvantage.Controls.vwReasonDataGrid)
			userControlDataGridvwReason = Value
		End Set
    End Property

    ''' <summary>
    ''' Starts as True, so a newly placed control loads its data on startup unless a caller turns
    ''' this off.
    ''' </summary>
    Private m_FillAtStartup As Boolean = True

    <System.ComponentModel.DefaultValue(True), System.ComponentModel.Description("True= Fill at Startup. False= Not Fill"), System.ComponentModel.Category("Deklarit Work With ")> Public Overridable Property FillAtStartup() As Boolean
        Get
            Return m_FillAtStartup
        End Get
        Set(ByVal Value As Boolean)
            m_FillAtStartup = Value
        End Set
    End Property


	''' <summary>
	''' The DesignMode check keeps the designer from querying data while the form is edited; with
	''' FillAtStartup False, nothing loads until Fill is called.
	''' </summary>
	Private Sub vwReasonUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)
		If Not DesignMode Then
			If FillAtStartup Then
				DataGrid.Fill()
			End If
		End If
	End Sub

	''' <summary>
	''' Read from the grid on every access, so it always reflects the grid's current view.
	''' </summary>
	<System.ComponentModel.Browsable(False), System.ComponentModel.Category("Deklarit Work With ")> Public Overridable ReadOnly Property DataView() As System.Data.DataView
		Get
			Return DataGrid.DataView
		End Get
	End Property

    Public Sub Fill()
		DataGrid.Fill()
	End Sub

	''' <summary>
	''' These properties keep no state of their own and read or write the inner grid directly, so
	''' DataGrid must be set before they are used.
	''' </summary>
	<System.ComponentModel.DefaultValue(True), System.ComponentModel.Category("Deklarit Work With ")> Public Overridable Property FillByPage() As Boolean
		Get
			Return DataGrid.FillByPage
		End Get
		Set(ByVal Value As Boolean)
			DataGrid.FillByPage = Value
		End Set
	End Property
	<System.ComponentModel.DefaultValue(60), System.ComponentModel.Category("Deklarit Work With ")> Public Overridable Property PageSize() As Integer
		Get
			Return DataGrid.PageSize
		End Get
		Set(ByVal Value As Integer)
			DataGrid.PageSize = Value
		End Set
	End Property

	<System.ComponentModel.Category("DeKlarit Data Provider Parameters")> Public Overridable Property ParameterstrReasonDescription() As String
		Get
			Return DataGrid.ParameterstrReasonDescription
		End Get
		Set(ByVal Value As String)
			DataGrid.ParameterstrReasonDescription = Value
		End Set
	End Property


	Private Sub vwReasonUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

	End Sub

	''' <summary>
	''' A CurrentRowIndex of -1 means no row is current and yields Nothing; otherwise the index is
	''' used as a position in DataView, so index 3 returns the row behind the fourth view item.
	''' </summary>
	Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
		Get
			If DataGrid.CurrentRowIndex = -1 Then
				Return Nothing
			Else
				Return DataView.Item(DataGrid.CurrentRowIndex).Row
			End If
		End Get
	End Property


    ''' <summary>
    ''' Both start with the same text and are what the workspace reads through ISmartPartInfo.
    ''' </summary>
    Private m_Description As String = "Work with vwReason"
    Private m_Title As String = "Work with vwReason"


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
