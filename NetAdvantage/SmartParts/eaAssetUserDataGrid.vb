Imports DeKlarit.Resources

Namespace SmartParts
Partial Public Class eaAssetUserDataGrid
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "aditional properties"
    ' Determines if the grid will be filled when the program starts.
    ' Set m_FillAtStartup to false if you do not want the DataGrid filled at startup.
    Private m_FillAtStartup As Boolean = True
    ''' <summary>
    ''' This value lives in this control only and is not passed to the inner grid.
    ''' </summary>
    <System.ComponentModel.Category("Deklarit Work With "), System.ComponentModel.DefaultValue(True), System.ComponentModel.Description("True= Fill at Startup. False= Not Fill")> _
    Public Overridable Property FillAtStartup() As Boolean
        Get
            Return m_FillAtStartup
        End Get
        Set(ByVal Value As Boolean)
            m_FillAtStartup = Value
        End Set
    End Property
#End Region
#Region "Exposed DataGrid Properties"
    ' Add in this region the DataGrid properties that you want to expose from the contained DataGrid.

    ' Add user code after this point
    <System.ComponentModel.Browsable(False)> _
    Public Overridable Property DataGrid() As NetAdvantage.Controls.eaAssetDataGrid
        Get
            Return userControlDataGrideaAsset
        End Get
        Set(ByVal Value As NetAdvantage.Controls.eaAssetDataGrid)
            userControlDataGrideaAsset = Value
        End Set
    End Property


    <System.ComponentModel.Browsable(False), System.ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable ReadOnly Property DataView() As System.Data.DataView
        Get
            Return DataGrid.DataView
        End Get
    End Property

  <System.ComponentModel.Category("Deklarit Work With "), System.ComponentModel.DefaultValue(True)> _
   Public Overridable Property FillByPage() As Boolean
    Get
        ' This and the properties below keep no state of their own and read or write the inner
        ' grid.
        Return DataGrid.FillByPage
    End Get
    Set(ByVal Value As Boolean)
        DataGrid.FillByPage = Value
    End Set
  End Property
  <System.ComponentModel.Category("Deklarit Work With "), System.ComponentModel.DefaultValue(60)> _
   Public Overridable Property PageSize() As Integer
    Get
      Return DataGrid.PageSize
    End Get
    Set(ByVal Value As Integer)
      DataGrid.PageSize = Value
    End Set
  End Property

  <System.ComponentModel.Category("Deklarit Work With "), System.ComponentModel.DefaultValue("Fill"), System.ComponentModel.TypeConverter(GetType(Deklarit.Controls.DeklaritDataGrid.FillMethodsConverter))> _
   Public Overridable Property FillMethod() As String
    Get
      Return DataGrid.FillMethod
    End Get
    Set(ByVal Value As String)
      DataGrid.FillMethod = Value
    End Set
  End Property

''' <summary>
''' Forwarded to the inner grid. Its use depends on the grid's FillMethod.
''' </summary>
<System.ComponentModel.Category("Deklarit Work With ")> _
   Public Overridable Property FillByLocationIDLocationID() As Long
    Get
        Return DataGrid.FillByLocationIDLocationID
    End Get
    Set(ByVal Value As Long)
        DataGrid.FillByLocationIDLocationID = Value
    End Set
End Property
<System.ComponentModel.Category("Deklarit Work With ")> _
   Public Overridable Property FillByDepartmentIDDepartmentID() As Long
    Get
        Return DataGrid.FillByDepartmentIDDepartmentID
    End Get
    Set(ByVal Value As Long)
        DataGrid.FillByDepartmentIDDepartmentID = Value
    End Set
End Property
<System.ComponentModel.Category("Deklarit Work With ")> _
   Public Overridable Property FillByConditionIDConditionID() As Long
    Get
        Return DataGrid.FillByConditionIDConditionID
    End Get
    Set(ByVal Value As Long)
        DataGrid.FillByConditionIDConditionID = Value
    End Set
End Property
<System.ComponentModel.Category("Deklarit Work With ")> _
   Public Overridable Property FillByMaintenanceIDMaintenanceID() As Long
    Get
        Return DataGrid.FillByMaintenanceIDMaintenanceID
    End Get
    Set(ByVal Value As Long)
        DataGrid.FillByMaintenanceIDMaintenanceID = Value
    End Set
End Property
<System.ComponentModel.Category("Deklarit Work With ")> _
   Public Overridable Property FillByAssetTypeIDAssetTypeID() As Long
    Get
        Return DataGrid.FillByAssetTypeIDAssetTypeID
    End Get
    Set(ByVal Value As Long)
        DataGrid.FillByAssetTypeIDAssetTypeID = Value
    End Set
End Property
#End Region
 
#Region "user functions"


  Public Sub Fill()

    ' Passes False where Load passes True, so a later refill is told not to set column widths
    ' again.
    SetComboBoxColumnProperties(False)
    DataGrid.Fill()

  End Sub
  Private Sub SetComboBoxColumnProperties(ByVal setColumnsWidth As Boolean)
    ' Add code here if you want to parameterize your columns List according to your needs.
  End Sub

  Private Shared Sub CreateValueList(ByVal dataGrid1 As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal valueListName As String, ByVal dataList As DataView, ByVal Id As String, ByVal Name As String)
    ' Add all values to a ValueList object.
    ' Every time this function is called a new ValueList object will be created if it doesn't exist.
    ' The ValueList items will be recreated also every time the function is called

    Dim valueList1 As Infragistics.Win.ValueList = Nothing

    ' Delete the ValueList if it exists and its items count is different than the items count of 
    ' the dataList object (foreign table)
    If dataGrid1.DisplayLayout.ValueLists.Exists(valueListName) AndAlso dataGrid1.DisplayLayout.ValueLists.Item(valueListName).ValueListItems.Count <> dataList.Count Then
      ' A list whose item count differs from the source view's is dropped and rebuilt. A list with
      ' the same count is left as it is, even if its values changed. For example, 5 items against
      ' 7 source rows gives a rebuilt list of 7.
      dataGrid1.DisplayLayout.ValueLists.Remove(valueListName)
      valueList1 = dataGrid1.DisplayLayout.ValueLists.Add(valueListName)
    End If

    ' Add the valuelist if it doesn't exist
    If Not (dataGrid1.DisplayLayout.ValueLists.Exists(valueListName)) Then
      ' Only reached for a name not yet present, because a list rebuilt above already exists again
      ' here.
      valueList1 = dataGrid1.DisplayLayout.ValueLists.Add(valueListName)
    End If

    ' If the valuelist exists, Add the items to it
    If Not (valueList1 Is Nothing) Then
      ' valueList1 is still Nothing when the existing list was kept, so items are added only to a
      ' list just created. An empty source view yields an empty list.
      For Each dataRowView1 As DataRowView In dataList
        Dim row1 As Data.DataRow = dataRowView1.Row
        Dim newValueListItem As New Infragistics.Win.ValueListItem
        ' Id and Name must be column names in the source rows. The grid stores the Id value and
        ' shows the Name text.
        newValueListItem.DataValue = row1.Item(Id)
        newValueListItem.DisplayText = row1.Item(Name).ToString()
        valueList1.ValueListItems.Add(newValueListItem)
      Next

      'Set Tag so it the list is not filled again
      valueList1.Tag = dataList
    End If
  End Sub

#End Region
#Region "Delete, Update & Insert Stored-Procedure functions based on Master-Detail Relationshipts"


#End Region
#Region "In Place Edit Dropdowns Reference Tables Helper Methods"
  Private ReadOnly Property CurrentDataRow() As DataRow
    Get
      ' -1 means the grid has no current row, so callers must handle Nothing.
      If (DataGrid.CurrentRowIndex = -1) Then
        Return Nothing
      End If
      ' The grid's current row index is used directly as a position in DataView, so both must list
      ' rows in the same order.
      Return DataView(DataGrid.CurrentRowIndex).Row
    End Get
  End Property
#End Region
#Region "methods, events and properties for SmartPartInfo"
  ' Returns the text to be shown in the panel description as long as this user control is active.
  Private m_Description As String = "Work with eaAsset"
  ''' <summary>
  ''' Read by the shell for the panel description; defaults to "Work with eaAsset".
  ''' </summary>
  Public Property Description() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Description
    Get
      Return m_Description
    End Get
    Set(ByVal Value As String)
      m_Description = Value
    End Set
  End Property

  ' Returns the text to be shown as a tooltip for the tab associated with this user control.
  Private m_Title As String = "Work with eaAsset"
  ''' <summary>
  ''' Read by the shell for the tab tooltip; defaults to "Work with eaAsset".
  ''' </summary>
  Public Property Title() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Title
    Get
      Return m_Title
    End Get
    Set(ByVal Value As String)
      m_Title = Value
    End Set
  End Property


#End Region
#Region " customDataGrid control event handlers "
  Private Sub eaAssetUserDataGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
    ' Skipped in the designer, so opening the control there never fills the grid.
    If Not Me.DesignMode Then

      SetComboBoxColumnProperties(True)

      ' The designer sets the inner grid's own FillAtStartup to False. This control's property
      ' alone decides the startup fill, and it defaults to True.
      If (Me.FillAtStartup) Then
        Me.DataGrid.Fill()
      End If

    End If

  End Sub
#End Region

  Private Sub eaAssetUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

  End Sub
End Class

End Namespace
