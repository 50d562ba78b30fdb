' A Windows Forms user control that hosts an xErrorLoggingDataGrid and presents it as a smart part
' with a title and description. Apart from FillAtStartup, each fill setting (paging, page size,
' fill method, user ID) is passed straight through to the hosted grid and is not stored here, so
' the grid must be in place before those properties are used. When the load handler runs outside
' design mode, it prepares combo columns and fills the grid only if FillAtStartup is set.
' CurrentDataRow turns the grid's current row index into a row of the grid's data view.
Option Explicit On 

Imports Microsoft.VisualBasic
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms
Imports NetAdvantage.Controls

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinMaskedEdit
Imports Infragistics.Win.Misc

Imports System.Resources
Imports DeKlarit.Resources
Imports DeKlarit.Resources.Validator

Imports Microsoft.Practices.CompositeUI.SmartParts

Namespace SmartParts

	''' -----------------------------------------------------------------------------
	''' <summary>
	''' xErrorLoggingUserDataGrid UserControl.
	''' </summary>
	''' -----------------------------------------------------------------------------

	Partial Public Class xErrorLoggingUserDataGrid : Inherits System.Windows.Forms.UserControl
		Implements ISmartPartInfo

		Public Sub New()
			MyBase.New()

			'This call is required by the Windows Form Designer.
			InitializeComponent()

		End Sub

#Region " Members "

		Private m_FillAtStartup As Boolean = True
		Private m_Description As String = "Work with xErrorLogging"
		Private m_Title As String = "Work with xErrorLogging"

#End Region

#Region " Public Properties "

		''' <summary>
		''' The setter swaps the hosted grid, and every forwarding property below reads whichever
		''' grid is set at that moment.
		''' </summary>
		<Browsable(False)> _
		Public Overridable Property DataGrid() As xErrorLoggingDataGrid
			Get
				Return Me.userControlDataGridxErrorLogging
			End Get
			Set(ByVal value As xErrorLoggingDataGrid)
				Me.userControlDataGridxErrorLogging = value
			End Set
		End Property

		''' <summary>
		''' Stored only here and read by the load handler, so changing it after load has no effect
		''' until the control loads again.
		''' </summary>
		<Category("Deklarit Work With "), Description("True= Fill at Startup. False= Not Fill"), _
		DefaultValue(True)> _
		Public Overridable Property FillAtStartup() As Boolean
			Get
				Return m_FillAtStartup
			End Get
			Set(ByVal Value As Boolean)
				m_FillAtStartup = Value
			End Set
		End Property

		''' <summary>
		''' Taken from the hosted grid on each read, so CurrentDataRow always indexes the grid's
		''' current view.
		''' </summary>
		<Category("Deklarit Work With "), Browsable(False)> Public Overridable ReadOnly Property DataView() As DataView
			Get
				Return Me.DataGrid.DataView
			End Get
		End Property

		<Category("Deklarit Work With "), DefaultValue(True)> _
		Public Overridable Property FillByPage() As Boolean
			Get
				Return Me.DataGrid.FillByPage
			End Get
			Set(ByVal Value As Boolean)
				Me.DataGrid.FillByPage = Value
			End Set
		End Property

		<Category("Deklarit Work With "), DefaultValue(60)> _
		Public Overridable Property PageSize() As Integer
			Get
				Return Me.DataGrid.PageSize
			End Get
			Set(ByVal Value As Integer)
				Me.DataGrid.PageSize = Value
			End Set
		End Property

		<Category("Deklarit Work With "), DefaultValue("Fill"), TypeConverter(GetType(Deklarit.Controls.DeklaritDataGrid.FillMethodsConverter))> _
		Public Overridable Property FillMethod() As String
			Get
				Return Me.DataGrid.FillMethod
			End Get
			Set(ByVal Value As String)
				Me.DataGrid.FillMethod = Value
			End Set
		End Property

		<Category("Deklarit Work With ")> _
		Public Overridable Property FillByUserIDUserID() As Long
			Get
				Return Me.DataGrid.FillByUserIDUserID
			End Get
			Set(ByVal Value As Long)
				Me.DataGrid.FillByUserIDUserID = Value
			End Set
		End Property

#End Region

#Region " Public Event Handlers "

		Private Sub xErrorLoggingUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)
			' Skipping this work in design mode keeps the designer from filling the grid.
			If Not Me.DesignMode Then
				Me.SetComboBoxColumnProperties(True)
				If Me.FillAtStartup Then
					Me.DataGrid.Fill()
				End If
			End If
		End Sub

		''' <summary>
		''' False is passed so a refresh leaves any column widths set at load time in place.
		''' </summary>
		Public Sub Fill()
			'Can be used to Refresh for example when workspace is activated
			Me.SetComboBoxColumnProperties(False)
			Me.DataGrid.Fill()
		End Sub

#End Region

#Region " Private Procedures and Functions "

		Private Sub SetComboBoxColumnProperties(ByVal setColumnsWidth As Boolean)


		End Sub

		''' <summary>
		''' Builds or reuses a value list with this name on the grid's layout, mapping each row's Id
		''' value to its Name text.
		''' </summary>
		Private Shared Sub CreateValueList(ByVal dataGrid1 As UltraWinGrid.UltraGrid, ByVal valueListName As String, ByVal dataList As DataView, ByVal Id As String, ByVal Name As String)
			Dim gridValueList As ValueList = Nothing

			' The list is rebuilt only when its item count differs from the view's row count. A
			' list with the same count but different rows keeps its old items, and gridValueList stays
			' Nothing, so nothing is added and Tag is not updated.
			If dataGrid1.DisplayLayout.ValueLists.Exists(valueListName) AndAlso dataGrid1.DisplayLayout.ValueLists(valueListName).ValueListItems.Count <> dataList.Count Then
				dataGrid1.DisplayLayout.ValueLists.Remove(valueListName)
				gridValueList = dataGrid1.DisplayLayout.ValueLists.Add(valueListName)
			End If

			' This runs when the list was never created; after the remove-and-add above the list
			' exists, so it is not added twice.
			If Not dataGrid1.DisplayLayout.ValueLists.Exists(valueListName) Then
				gridValueList = dataGrid1.DisplayLayout.ValueLists.Add(valueListName)
			End If
			If Not gridValueList Is Nothing Then
				For Each dv As DataRowView In dataList
					Dim dr As DataRow = dv.Row
					Dim vli As New ValueListItem()

					' DataValue keeps the raw Id value so that it matches the cell values, while
					' the display text is always a string.
					vli.DataValue = dr(Id)
					vli.DisplayText = dr(Name).ToString()

					gridValueList.ValueListItems.Add(vli)
				Next

				' The source view is kept in Tag only when the list was filled on this call.
				gridValueList.Tag = dataList
			End If
		End Sub

#End Region

#Region " Private Event Handlers "

		Private Sub xErrorLoggingUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As UltraWinGrid.InitializeRowEventArgs)
		End Sub

#End Region

#Region " Private Properties "

		Private ReadOnly Property CurrentDataRow() As DataRow
			Get
				' An index of -1 means the grid has no current row, so callers must handle a
				' Nothing result.
				If Me.DataGrid.CurrentRowIndex = -1 Then
					Return Nothing
				Else
					' The index is taken in the view's order, so index 2 yields the third row as
					' the view sorts and filters it.
					Return Me.DataView(Me.DataGrid.CurrentRowIndex).Row
				End If
			End Get
		End Property

#End Region

#Region "ISmartPartInfo Members"

		''' <summary>
		''' Description and Title start with the same text, and the smart part host reads them
		''' through ISmartPartInfo.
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
