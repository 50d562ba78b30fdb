' A user control that wraps an eaMobileNewLocationsDataGrid and exposes it as a smart part with a
' title and a description. Most of its fill settings (paging, page size, fill method and the
' SiteID filter) are pass-through properties that read and write the inner grid directly, so the
' grid holds the state rather than this class. FillAtStartup, Description and Title are the only
' values stored in this class's own fields. Loading the control fills the grid once, unless
' FillAtStartup is False or the control is being shown in the designer.
Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports DeklaritLibrary.ExceptionHelper
Imports NetAdvantage.Factories
Imports DeKlarit.Win.UI
Imports NetAdvantage.Controls

Namespace SmartParts

	Partial Public Class eaMobileNewLocationsUserDataGrid

		Public Sub New()
			InitializeComponent()
		End Sub

		''' <summary>
		''' At run time, fills the grid on load only when FillAtStartup is True. The DesignMode
		''' check keeps the designer from running a data fetch while the control is being laid out.
		''' </summary>
		Private Sub eaMobileNewLocationsUserDataGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
			If Not Me.DesignMode Then
				If FillAtStartup Then
					Me.DataGrid.Fill()
				End If
			End If
		End Sub

		''' <summary>
		''' This Method Fill the DataGrid 
		''' </summary>
		''' <remarks></remarks>
		Public Sub Fill()
			Me.DataGrid.Fill()
		End Sub

		''' <summary>
		''' The current data row of the grid
		''' </summary>
		''' <value></value>
		''' <remarks></remarks>
		Private ReadOnly Property CurrentDataRow() As DataRow
			Get
				' A CurrentRowIndex of -1 means the grid has no current row, so callers get
				' Nothing instead of an out-of-range DataView lookup. Any other index is used as a
				' position in the DataView, so the row returned follows the view's current sort
				' and filter.
				If Me.DataGrid.CurrentRowIndex = -1 Then
					Return Nothing
				Else
					Return (Me.DataView(Me.DataGrid.CurrentRowIndex).Row)
				End If
			End Get
		End Property

#Region " Attributes "

		Private m_FillAtStartup As Boolean = True
		Private m_Description As String = "Work with eaMobileNewLocations"
		Private m_Title As String = "Work with eaMobileNewLocations"
#End Region

#Region " Properties and Methods ISmartPartInfo"
		''' <summary>
		''' Hidden from the property browser. Assigning a new grid replaces the designer-created
		''' field, and every pass-through property below then acts on the new grid.
		''' </summary>
		<Browsable(False)> _
		Public Overridable Property DataGrid() As eaMobileNewLocationsDataGrid
			Get
				Return userControlDataGrideaMobileNewLocations
			End Get
			Set(ByVal Value As eaMobileNewLocationsDataGrid)
				userControlDataGrideaMobileNewLocations = Value
			End Set
		End Property

		<DefaultValue(True), _
		Category("Deklarit Work With "), _
		Description("True= Fill at Startup. False= Not Fill")> _
		Public Overridable Property FillAtStartup() As Boolean
			Get
				Return m_FillAtStartup
			End Get
			Set(ByVal Value As Boolean)
				m_FillAtStartup = Value
			End Set
		End Property


		''' <summary>
		''' Pass-through to the inner grid. No value is cached here, so a change made directly on
		''' the grid shows up through this property too.
		''' </summary>
		<DefaultValue(True), _
		Category("Deklarit Work With ")> _
		Public Overridable Property FillByPage() As Boolean
			Get
				Return Me.DataGrid.FillByPage
			End Get
			Set(ByVal Value As Boolean)
				Me.DataGrid.FillByPage = Value
			End Set
		End Property

		<DefaultValue(60), _
		Category("Deklarit Work With ")> _
		Public Overridable Property PageSize() As Integer
			Get
				Return Me.DataGrid.PageSize
			End Get
			Set(ByVal Value As Integer)
				Me.DataGrid.PageSize = Value
			End Set
		End Property

		''' <summary>
		''' The TypeConverter supplies the list of fill method names offered in the property
		''' browser. The value chosen is stored on the grid and decides which fill runs on the next
		''' Fill call.
		''' </summary>
		<DefaultValue("Fill"), _
		Category("Deklarit Work With "), TypeConverter(GetType(Deklarit.Controls.DeklaritDataGrid.FillMethodsConverter))> _
		Public Overridable Property FillMethod() As String
			Get
				Return Me.DataGrid.FillMethod
			End Get
			Set(ByVal Value As String)
				Me.DataGrid.FillMethod = Value
			End Set
		End Property

		''' <summary>
		''' SiteID argument used by the grid when FillMethod is "FillBySiteID". It must be set
		''' before Fill for the filter to apply.
		''' </summary>
		<Category("Deklarit Work With ")> _
		Public Overridable Property FillBySiteIDSiteID() As Long
			Get
				Return Me.DataGrid.FillBySiteIDSiteID
			End Get
			Set(ByVal Value As Long)
				Me.DataGrid.FillBySiteIDSiteID = Value
			End Set
		End Property

		<Browsable(False), _
		Category("Deklarit Work With ")> _
		Public Overridable ReadOnly Property DataView() As DataView
			Get
				Return Me.DataGrid.DataView
			End Get
		End Property



		''' <summary>
		''' ISmartPartInfo members. Description and Title start as the defaults in the fields above
		''' until a host or caller assigns them.
		''' </summary>
		Public Property Description() As [String] Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Description
			Get
				Return m_Description
			End Get
			Set(ByVal Value As [String])
				m_Description = Value
			End Set
		End Property

		Public Property Title() As [String] Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Title
			Get
				Return m_Title
			End Get
			Set(ByVal Value As [String])
				m_Title = Value
			End Set
		End Property


#End Region

#Region " Code Added on UserControl eaMobileNewLocationsUserDataGrid):"


#End Region 'Code Added on UserControl eaMobileNewLocationsUserDataGrid):
		Private Sub eaMobileNewLocationsUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

		End Sub

	End Class


End Namespace 'NetAdvantage.SmartParts
