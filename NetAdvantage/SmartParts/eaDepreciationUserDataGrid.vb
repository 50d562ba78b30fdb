' A user control that wraps an eaDepreciationDataGrid and exposes it as a CompositeUI smart part
' with a title and description. Its fill settings (paging, fill method, filter IDs) are stored on
' the inner grid, not in this class, so they only take effect through DataGrid. On load outside
' the designer it fills the grid when FillAtStartup is True. Callers can also refill it at any
' time through Fill.
Option Explicit On 

Imports System.ComponentModel

Namespace SmartParts

	Partial Public Class eaDepreciationUserDataGrid
		Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo

		Public Sub New()
			InitializeComponent()
		End Sub

#Region " Declaracion "
		''' <summary>
		''' Read only by the Load handler, so changing it after load has no effect until the control
		''' loads again.
		''' </summary>
		Private m_FillAtStartup As Boolean = True
		''' <summary>
		''' Backing fields for the ISmartPartInfo members; both start with the same text.
		''' </summary>
		Private m_Description As String = "Work with eaDepreciation"
		Private m_Title As String = "Work with eaDepreciation"
#End Region

#Region "Properties casteadas"
		''' <summary>
		''' Every forwarding property below reads and writes through this grid, so assigning a
		''' different grid redirects all of them.
		''' </summary>
		<Browsable(False)> _
		Public Overridable Property DataGrid() As Controls.eaDepreciationDataGrid
      Get
          Return Me.userControlDataGrideaDepreciation
      End Get
      Set(ByVal Value As Controls.eaDepreciationDataGrid)
        Me.userControlDataGrideaDepreciation = Value
      End Set
    End Property

		<DefaultValue(True), Category("Deklarit Work With "), System.ComponentModel.Description("True= Fill at Startup. False= Not Fill")> _
		Public Overridable Property FillAtStartup() As Boolean
      Get
          Return m_FillAtStartup
      End Get
      Set(ByVal Value As Boolean)
        m_FillAtStartup = Value
      End Set
    End Property

		<Browsable(False), Category("Deklarit Work With ")> _
		Public Overridable ReadOnly Property DataView() As DataView
      Get
          ' CurrentDataRow indexes into this view by the grid's current row index.
          Return DataGrid.DataView
      End Get
    End Property

    <DefaultValue(True), Category("Deklarit Work With ")> _
    Public Overridable Property FillByPage() As Boolean
      Get
        Return DataGrid.FillByPage
      End Get
      Set(ByVal Value As Boolean)
        DataGrid.FillByPage = Value
      End Set
    End Property

    ''' <summary>
    ''' DefaultValue here only guides the designer; the actual value always comes from the inner
    ''' grid.
    ''' </summary>
    <DefaultValue(60), Category("Deklarit Work With ")> _
    Public Overridable Property PageSize() As Integer
        Get
          Return DataGrid.PageSize
      End Get
      Set(ByVal Value As Integer)
        DataGrid.PageSize = Value
      End Set
    End Property

    ''' <summary>
    ''' The type converter supplies the choice of fill method names in the property grid.
    ''' </summary>
    <DefaultValue("Fill"), Category("Deklarit Work With "), TypeConverter(GetType(Deklarit.Controls.DeklaritDataGrid.FillMethodsConverter))> _
    Public Overridable Property FillMethod() As String
      Get
        Return DataGrid.FillMethod
      End Get
      Set(ByVal Value As String)
        DataGrid.FillMethod = Value
      End Set
    End Property

		''' <summary>
		''' Parameter for the fill-by-asset method, stored on the inner grid.
		''' </summary>
		<Category("Deklarit Work With ")> _
		Public Overridable Property FillByAssetIDAssetID() As Long
      Get
        Return DataGrid.FillByAssetIDAssetID
      End Get
      Set(ByVal Value As Long)
        DataGrid.FillByAssetIDAssetID = Value
      End Set
    End Property

		<Category("Deklarit Work With ")> _
		Public Overridable Property FillByDepreciationClassIDDepreciationClassID() As Long
      Get
        Return DataGrid.FillByDepreciationClassIDDepreciationClassID
      End Get
      Set(ByVal Value As Long)
        DataGrid.FillByDepreciationClassIDDepreciationClassID = Value
      End Set
    End Property

#End Region

    ''' <summary>
    ''' If FillAtStartup ocurre un fill del datagrid
    ''' </summary>
    Private Sub eaDepreciationUserDataGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
      ' The guard keeps the designer from querying data while the form is being edited.
      If Not Me.DesignMode Then
        Me.SetComboBoxColumnProperties(True)
        If FillAtStartup Then
          DataGrid.Fill()
        End If
      End If
    End Sub

    Public Sub Fill()
      ' Passes False for setColumnsWidth, whereas the Load handler passes True.
      Me.SetComboBoxColumnProperties(False)
      DataGrid.Fill()
    End Sub

    Private Sub SetComboBoxColumnProperties(ByVal setColumnsWidth As [Boolean])
    End Sub

    ''' <summary>
    ''' Builds or rebuilds a named Infragistics value list from a view, mapping the Id column to a
    ''' data value and the Name column to display text.
    ''' </summary>
    Private Shared Sub CreateValueList(ByVal dataGrid1 As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal valueListName As String, ByVal dataList As DataView, ByVal Id As String, ByVal Name As String)

      Dim vl As Infragistics.Win.ValueList = Nothing

      ' A list is rebuilt only when its item count differs from the view. For example, 5 items
      ' against 7 rows gives a new list of 7, but 7 against 7 keeps the old items even if their
      ' values changed.
      If dataGrid1.DisplayLayout.ValueLists.Exists(valueListName) AndAlso _
          dataGrid1.DisplayLayout.ValueLists(valueListName).ValueListItems.Count <> dataList.Count Then
        dataGrid1.DisplayLayout.ValueLists.Remove(valueListName)
        vl = dataGrid1.DisplayLayout.ValueLists.Add(valueListName)
      End If

      If Not dataGrid1.DisplayLayout.ValueLists.Exists(valueListName) Then
        vl = dataGrid1.DisplayLayout.ValueLists.Add(valueListName)
      End If

      ' vl is set only when a list was just created, so an existing list whose count matches is
      ' left untouched.
      If Not vl Is Nothing Then
        Dim drv As DataRowView
        For Each drv In dataList
          Dim row As DataRow = drv.Row
          Dim vli As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
          vli.DataValue = row(Id)
          vli.DisplayText = row(Name).ToString()
          vl.ValueListItems.Add(vli)
        Next
        ' Keeps the source view on the list for later lookups.
        vl.Tag = dataList
      End If
    End Sub

    ''' <summary>
    ''' metodos del dataGrid ******************************************************
    ''' </summary>
    Private Sub eaDepreciationUserDataGrid_InitializeRow(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

    End Sub

#Region " Properties "
    Private ReadOnly Property CurrentDataRow() As DataRow
      Get
        ' An index of -1 means the grid has no current row.
        If DataGrid.CurrentRowIndex = -1 Then Return Nothing
        Return DataView(DataGrid.CurrentRowIndex).Row
      End Get
    End Property
#End Region

#Region " Iimplementacion "
		''' <summary>
		''' Title and Description are returned unchanged to the smart part host.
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
