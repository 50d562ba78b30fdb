' Wraps a missing-stock-by-location grid control as a Composite UI smart part. Its paging, page
' size and location parameter properties keep no state of their own; each reads and writes
' straight through to the inner grid. Data is loaded through the grid's Fill. That happens on
' demand via Fill, or once during load when FillAtStartup is true and the control is not in design
' mode. Title and Description hold the text that ISmartPartInfo requires.
Namespace SmartParts
Partial Public Class vwMissingStockByLocationUserDataGrid
  Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

  ''' <summary>
  ''' Defaults to True, so the grid loads itself during load unless a host clears this first.
  ''' Changing it after load has no effect.
  ''' </summary>
  Private m_FillAtStartup As Boolean = True

  <System.ComponentModel.Browsable(False)> _
  Public Overridable Property DataGrid() As NetAdvantage.Controls.vwMissingStockByLocationDataGrid
    Get
      Return userControlDataGridvwMissingStockByLocation
    End Get
    Set(ByVal Value As NetAdvantage.Controls.vwMissingStockByLocationDataGrid)
      ' DataView, FillByPage, PageSize and ParameterintLocationID all forward to this grid, so
      ' assigning a different grid redirects every one of them.
      userControlDataGridvwMissingStockByLocation = Value
    End Set
  End Property

  <System.ComponentModel.DefaultValue(True), _
   System.ComponentModel.Description("True= Fill at Startup. False= Not Fill"), _
   System.ComponentModel.Category("Deklarit Work With ")> _
  Public Overridable Property FillAtStartup() As Boolean
    Get
      Return m_FillAtStartup
    End Get
    Set(ByVal Value As Boolean)
      m_FillAtStartup = Value
    End Set
  End Property

  <System.ComponentModel.Browsable(False), _
   System.ComponentModel.Category("Deklarit Work With ")> _
  Public Overridable ReadOnly Property DataView() As System.Data.DataView
    Get
      Return DataGrid.DataView
    End Get
  End Property

  <System.ComponentModel.DefaultValue(True), _
   System.ComponentModel.Category("Deklarit Work With ")> _
  Public Overridable Property FillByPage() As Boolean
    Get
      Return DataGrid.FillByPage
    End Get
    Set(ByVal Value As Boolean)
      DataGrid.FillByPage = Value
    End Set
  End Property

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

  <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
  Public Overridable Property ParameterintLocationID() As Integer
    Get
      Return DataGrid.ParameterintLocationID
    End Get
    Set(ByVal Value As Integer)
      ' The value is held by the grid, not here, and this setter does not call Fill.
      DataGrid.ParameterintLocationID = Value
    End Set
  End Property

  Private Sub vwMissingStockByLocationUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)
    ' Skipping the fill in design mode keeps the designer from running the data load while the
    ' form is being edited.
    If Not Me.DesignMode Then
      If FillAtStartup Then
        DataGrid.Fill()
      End If
    End If
  End Sub

  Public Sub Fill()
    DataGrid.Fill()
  End Sub

  Private Sub vwMissingStockByLocationUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

  End Sub

  Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
    Get
      ' -1 means there is no current row. Any other index addresses DataView, so the row follows
      ' the view's sort order, not the table's order.
      If DataGrid.CurrentRowIndex = -1 Then
        Return Nothing
      Else
        Return DataView(DataGrid.CurrentRowIndex).Row
      End If
    End Get
  End Property


  'Generador 1 :Propiedades que genera la interface ISmartPartInfo para Composite UI (CAB Microsoft)
  Private m_Description As String = "Work with vwMissingStockByLocation"
  ''' <summary>
  ''' Both strings start out equal but can be changed separately through the properties below.
  ''' </summary>
  Private m_Title As String = "Work with vwMissingStockByLocation"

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
