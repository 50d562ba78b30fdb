' A user control that hosts a vwAssetAttachmentDataGrid and offers it to a CompositeUI workspace
' as a smart part with a title and a description. Most of its properties pass straight through to
' the hosted grid: paging, page size, the asset id parameter and the data view. For that reason
' the grid reference must be set before any of them is used. Outside design mode, its load handler
' fills the grid when FillAtStartup is true; otherwise hosts call Fill. CurrentDataRow maps the
' grid's current row index back into the data view.
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports NetAdvantage.Controls


Namespace SmartParts

     Public Class vwAssetAttachmentUserDataGrid
         Inherits System.Windows.Forms.UserControl
         Implements ISmartPartInfo

#Region " Constructors & Destructors "

         Public Sub New()
             '
             ' Required for Windows Form Designer support
             '
             InitializeComponent()

         End Sub

#End Region

#Region "Control and Members Declarations"
    ''' <summary>
    ''' Defaults to True, so the grid fills on load unless a host turns this off before the load
    ''' handler runs.
    ''' </summary>
    Private m_FillAtStartup As Boolean = True
    ''' <summary>
    ''' Title and description start with the same text until a host changes them through
    ''' ISmartPartInfo.
    ''' </summary>
    Private m_Description As String = "Work with vwAssetAttachment"
    Private m_Title As String = "Work with vwAssetAttachment"
#End Region

#Region " Component Designer members exposure "
         ''' <summary>
         ''' Replacing the grid here redirects every forwarding property below to the new grid.
         ''' Browsable(False) hides it from the property window.
         ''' </summary>
         <System.ComponentModel.Browsable(False)> _
         Public Overridable Property DataGrid() As vwAssetAttachmentDataGrid
             Get
                 Return userControlDataGridvwAssetAttachment
             End Get
             Set(ByVal Value As vwAssetAttachmentDataGrid)
                 userControlDataGridvwAssetAttachment = Value
             End Set
         End Property

         <System.ComponentModel.Description("True= Fill at Startup. False= Not Fill"), _
            System.ComponentModel.DefaultValue(True), _
            System.ComponentModel.Category("Deklarit Work With ")> _
         Public Overridable Property FillAtStartup() As Boolean
             Get
                 Return m_FillAtStartup
             End Get
             Set(ByVal Value As Boolean)
                 m_FillAtStartup = Value
             End Set
         End Property

         ''' <summary>
         ''' Passes through the grid's view. CurrentDataRow indexes into this view with the grid's
         ''' row index, so the two must refer to the same ordering.
         ''' </summary>
         <System.ComponentModel.Browsable(False),
         System.ComponentModel.Category("Deklarit Work With ")> _
         Public Overridable ReadOnly Property DataView() As System.Data.DataView
             Get
                 Return Me.DataGrid.DataView
             End Get
         End Property

         <System.ComponentModel.DefaultValue(True),
         System.ComponentModel.Category("Deklarit Work With ")> _
         Public Overridable Property FillByPage() As Boolean
             Get
                 Return Me.DataGrid.FillByPage
             End Get
             Set(ByVal Value As Boolean)
                 Me.DataGrid.FillByPage = Value
             End Set
         End Property

         ''' <summary>
         ''' DefaultValue(60) only affects the designer's reset and serialization. The real value is
         ''' kept by the grid, not by this control.
         ''' </summary>
         <System.ComponentModel.DefaultValue(60), _
         System.ComponentModel.Category("Deklarit Work With ")> _
         Public Overridable Property PageSize() As Integer
             Get
                 Return Me.DataGrid.PageSize()
             End Get
             Set(ByVal Value As Integer)
                 Me.DataGrid.PageSize() = value
             End Set
         End Property

				''' <summary>
				''' The asset id is stored on the grid, not in a field of this control, so replacing
				''' DataGrid drops the value set here.
				''' </summary>
				<System.ComponentModel.Category("DeKlarit Data Provider Parameters")> Public Overridable Property ParameterintAssetID() As Integer
                                 Get
                                     Return Me.DataGrid.ParameterintAssetID
                                 End Get
                                 Set(ByVal Value As Integer)
                                     Me.DataGrid.ParameterintAssetID = value
                                 End Set
                             End Property

#End Region

#Region " Event handlers for Controls "
         Private Sub vwAssetAttachmentUserDataGrid_Load(ByVal sender As Object, ByVal e As EventArgs)
             ' The DesignMode check stops the designer from loading data when the control is
             ' dropped on a form.
             If Not Me.DesignMode Then
                 If FillAtStartup Then
                     Me.DataGrid.Fill()
                 End If
             End If
         End Sub

         ''' <summary>
         ''' The entry point for hosts that set FillAtStartup to False or want to reload the grid on
         ''' demand.
         ''' </summary>
         Public Sub Fill()
             Me.DataGrid.Fill()
         End Sub

         Private Sub vwAssetAttachmentUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
             '
             ' This event is raised when a data row is bound to a row of the grid,
             ' whether from a scroll action, the addition of a new row or an initial
             ' binding of the grid to its data source. 
             '
         End Sub
#End Region

#Region " Properties "

         Private ReadOnly Property CurrentDataRow() As DataRow
             Get
                 ' -1 means the grid has no current row, so Nothing is returned instead of
                 ' indexing the view. For example, index 3 returns the DataRow behind view row 3.
                 ' Under sorting or filtering, that can be a different row from table row 3.
                 If DataGrid.CurrentRowIndex = -1 Then
                     Return Nothing
                 Else
                     Return Me.DataView(Me.DataGrid.CurrentRowIndex).Row
                 End If
             End Get
         End Property

#End Region

#Region " ISmartPartInfo methods "

         ''' <summary>
         ''' Description and Title only store strings for the CompositeUI workspace to read when it
         ''' shows the part.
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
