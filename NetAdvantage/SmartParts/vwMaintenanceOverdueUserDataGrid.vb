Option Strict On
Option Explicit On 

Imports DeKlarit.Win
Imports DeKlarit.Win.Utilities
Imports DeKlarit.Win.Controls
Imports DeKlarit.Win.Helper
Imports DeKlarit.Resources
Imports NetAdvantage.Controls
Imports System.Windows.Forms
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

#Region " Imports statements "

#End Region

#Region " Namespace and class definition "

Namespace SmartParts
    Partial Public Class vwMaintenanceOverdueUserDataGrid
        Inherits System.Windows.Forms.UserControl
        Implements ISmartPartInfo

#End Region

#Region " Class public Variables and private Variables "
        ''' <summary>
        ''' Defaults to True, so a newly created control loads its rows on Load unless a caller
        ''' turns this off first.
        ''' </summary>
        Private m_FillAtStartup As Boolean = True
        Private m_Description As String = "Work with vwMaintenanceOverdue"
        ''' <summary>
        ''' Returned to the Composite UI shell through ISmartPartInfo as the panel caption.
        ''' </summary>
        Private m_Title As String = "Work with vwMaintenanceOverdue"
#End Region

#Region " Public constructors, Properties and Methods "

        ' Constructor
        Public Sub New()

            ' This call is required by the Win Form Designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call
        End Sub

        ''' <summary>
        ''' The datagrid contained in this usercontrol
        ''' </summary>
        ''' <remarks></remarks>
        <System.ComponentModel.Browsable(False)> _
        Public Overridable Property DataGrid() As NetAdvantage.Controls.vwMaintenanceOverdueDataGrid
            Get
                Return Me.userControlDataGridvwMaintenanceOverdue
            End Get
            Set(ByVal Value As NetAdvantage.Controls.vwMaintenanceOverdueDataGrid)
                ' Only the field is replaced. The new grid is not added to Controls and gets no
                ' InitializeRow handler from this class.
                Me.userControlDataGridvwMaintenanceOverdue = Value
            End Set
        End Property

        ''' <summary>
        ''' If true the grid is filled at startup. If false the grid is not filled at startup.
        ''' </summary>
        ''' <value></value>
        ''' <remarks></remarks>
        <System.ComponentModel.Category("Deklarit Work With ")> _
        <System.ComponentModel.Description("True= Fill at Startup. False= Not Fill")> _
        <System.ComponentModel.DefaultValue(True)> _
        Public Overridable Property FillAtStartup() As Boolean
            Get
                Return m_FillAtStartup
            End Get
            Set(ByVal Value As Boolean)
                m_FillAtStartup = Value
            End Set
        End Property
        ''' <summary>
        ''' Gets the datagrid datasource 
        ''' </summary>
        ''' <value></value>
        ''' <remarks></remarks>
        <System.ComponentModel.Browsable(False)> _
        <System.ComponentModel.Category("Deklarit Work With ")> _
        Public Overridable ReadOnly Property DataView() As System.Data.DataView
            Get
                Return Me.DataGrid.DataView
            End Get
        End Property

        ''' <summary>
        ''' PassOn the FillByPage Property to the Grid
        ''' </summary>
        ''' <value></value>
        ''' <remarks></remarks>
        <System.ComponentModel.Category("Deklarit Work With ")> _
        <System.ComponentModel.DefaultValue(True)> _
        Public Overridable Property FillByPage() As Boolean
            Get
                ' Reads and writes go straight to the current DataGrid, so its value follows
                ' whichever grid is assigned.
                Return Me.DataGrid.FillByPage
            End Get
            Set(ByVal Value As Boolean)
                Me.DataGrid.FillByPage = Value
            End Set
        End Property

        ''' <summary>
        ''' PassOn the PageSize Property to the Grid
        ''' </summary>
        ''' <value></value>
        ''' <remarks></remarks>
        <System.ComponentModel.Category("Deklarit Work With ")> _
        <System.ComponentModel.DefaultValue(60)> _
        Public Overridable Property PageSize() As Integer
            Get
                ' Nothing is stored locally. DefaultValue(60) only guides designer serialization
                ' and does not set the grid's page size.
                Return Me.DataGrid.PageSize
            End Get
            Set(ByVal Value As Integer)
                Me.DataGrid.PageSize = Value
            End Set
        End Property


#End Region

#Region "Private Methods"
        ''' <summary>
        ''' Load Event
        ''' </summary>
        ''' <param name="sender"></param>
        ''' <param name="e"></param>
        ''' <remarks></remarks>
        Private Sub vwMaintenanceOverdueUserDataGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
            ' Skips data loading inside the designer.
            If Not Me.DesignMode Then
                Me.SetComboBoxColumnProperties(True)
                ' This control's own flag decides the startup fill. The designer sets the inner
                ' grid's FillAtStartup to False, so the inner grid does not also load on its own.
                If Me.FillAtStartup Then
                    Me.DataGrid.Fill()
                End If
            End If
        End Sub

        ''' <summary>
        ''' Refills the grid
        ''' </summary>
        ''' <remarks>This a public entry point. It can be called by the container of the user control to refresh the grid</remarks>
        Public Sub Fill()
            Me.SetComboBoxColumnProperties(False)
            ' Refills whether or not FillAtStartup is set; the Load handler passes True here while
            ' this passes False.
            Me.DataGrid.Fill()
        End Sub

        ''' <summary>
        ''' Set the DataSource for the Combobox columns
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub SetComboBoxColumnProperties(ByVal setColumnsWidth As Boolean)
        End Sub

        ''' <summary>
        ''' Rebuilds the named list only when it is missing or its item count differs from
        ''' dataList.Count. A list with the same count keeps its old items, even if the values
        ''' behind them changed.
        ''' </summary>
        Private Shared Sub CreateValueList(ByVal dataGrid1 As Infragistics.Win.UltraWinGrid.UltraGrid, _
            ByVal valueListName As String, _
            ByVal dataList As DataView, _
            ByVal Id As String, _
            ByVal Name As String)

            Dim vListSource As Infragistics.Win.ValueList = Nothing
            'Clear the existing ValueList if its Count of Items is different from the list
            If dataGrid1.DisplayLayout.ValueLists.Exists(valueListName) AndAlso _
                dataGrid1.DisplayLayout.ValueLists(valueListName).ValueListItems.Count <> dataList.Count Then

                ' The old list is removed before a new one of the same name is added, so only one
                ' list exists per name.
                dataGrid1.DisplayLayout.ValueLists.Remove(valueListName)
                'Creates an empty ValueList
                vListSource = dataGrid1.DisplayLayout.ValueLists.Add(valueListName)
            End If

            'Creates an empty ValueList
            If Not dataGrid1.DisplayLayout.ValueLists.Exists(valueListName) Then
                vListSource = dataGrid1.DisplayLayout.ValueLists.Add(valueListName)
            End If

            ' Still Nothing when a list of matching count already exists, so nothing is added and
            ' the Tag is not replaced.
            If Not vListSource Is Nothing Then
                For Each dataItem As DataRowView In dataList
                    Dim dataRow As DataRow = dataItem.Row
                    'Add the items
                    Dim vlistItem As New Infragistics.Win.ValueListItem
                    ' Id and Name must be column names in dataList's table; a missing column makes
                    ' the row indexer throw partway through filling the list.
                    vlistItem.DataValue = dataRow(Id)
                    vlistItem.DisplayText = dataRow(Name).ToString

                    vListSource.ValueListItems.Add(vlistItem)
                Next
                'Attach the list to the tag so we can verify if the content changed on subsequent fill operations
                vListSource.Tag = dataList
            End If
        End Sub

        ''' <summary>
        ''' Handles the InitializeRow event of the DataGrid.
        ''' </summary>
        ''' <param name="sender"></param>
        ''' <param name="e"></param>
        ''' <remarks></remarks>
        Private Sub vwMaintenanceOverdueUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
        End Sub
#End Region

#Region "Private Properties"
        ''' <summary>
        ''' Returns CurrentDataRow
        ''' </summary>
        ''' <value></value>
        ''' <remarks></remarks>
        Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
            Get
                ' A CurrentRowIndex of -1 means no current row, and callers get Nothing.
                If Me.DataGrid.CurrentRowIndex = -1 Then
                    Return Nothing
                Else
                    ' Assumes the grid's row index lines up with the order of the DataView.
                    Return Me.DataView(Me.DataGrid.CurrentRowIndex).Row
                End If
            End Get
        End Property

#End Region


#Region "ISmartPartInfo implementation"

#Region " Public Interface"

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

#End Region


    End Class
End Namespace
