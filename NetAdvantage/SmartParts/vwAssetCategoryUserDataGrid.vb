' Wraps a vwAssetCategory data grid in a user control that a CompositeUI workspace can host as a
' smart part. Paging settings, the data view and the two data provider filter parameters are all
' forwarded to the inner grid held by the DataGrid property, so that grid must be assigned before
' any of them is read or set. Data is loaded through the inner grid's Fill, either on demand or
' from the load handler when FillAtStartup is true outside the designer. Title and description are
' kept locally and exposed through ISmartPartInfo.
Imports NetAdvantage.SmartParts
Imports NetAdvantage.Controls
Imports DeKlarit.Win.Helper
Imports System.ComponentModel
Imports System.Drawing
Imports DeKlarit.Resources


Namespace SmartParts
Partial Public Class vwAssetCategoryUserDataGrid
    Inherits System.Windows.Forms.UserControl
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo

#Region " Private fields "
    ''' <summary>
    ''' The load handler reads this flag, and it defaults to True, so the handler fills the grid
    ''' unless the flag is cleared before it runs.
    ''' </summary>
    Private m_FillAtStartup As Boolean = True
    Private m_Description As String = "Work with vwAssetCategory"
    Private m_Title As String = "Work with vwAssetCategory"

#End Region

#Region "DeKlarit Public properties"

    ''' <summary>
    ''' Hidden from the property browser. Every forwarding property below reads through this one,
    ''' and because Visual Basic names are case-insensitive, Datagrid in this file is this same
    ''' property.
    ''' </summary>
    <Browsable(False)> _
    Public overridable Property DataGrid() as NetAdvantage.Controls.vwAssetCategoryDataGrid
        Get
            Return userControlDataGridvwAssetCategory
        End Get
        Set(ByVal Value as NetAdvantage.Controls.vwAssetCategoryDataGrid)
            userControlDataGridvwAssetCategory = Value
        End Set
    End Property
    
    <Category("Deklarit Work With "), _
    DefaultValue(true), _
    Description("True= Fill at Startup. False= Not Fill")> _
    Public Overridable Property FillAtStartup() As Boolean
        Get
            Return m_FillAtStartup
        End Get
        Set(ByVal Value As Boolean)
            m_FillAtStartup = Value
        End Set
    End Property

    <Category("Deklarit Work With "), _
     Browsable(False)> _
    Public Overridable ReadOnly Property DataView() As DataView
        Get
            Return Datagrid.DataView
        End Get
    End Property


    <Category("Deklarit Work With "), _
     DefaultValue(True)> _
    Public Overridable Property FillByPage As Boolean
        Get
            Return Datagrid.FillByPage
        End Get
        Set(ByVal value As Boolean)
            Datagrid.FillByPage = value
        End Set
    End Property

    ''' <summary>
    ''' DefaultValue only guides designer serialization and reset. The effective page size is
    ''' whatever the inner grid holds.
    ''' </summary>
    <Category("Deklarit Work With "), _
     DefaultValue(60)> _
    Public Overridable Property PageSize() As Integer
        Get
            Return Datagrid.PageSize
        End Get
        Set(ByVal value As Integer)
            Datagrid.PageSize = value
        End Set
    End Property


#End Region
#Region "public DataProviderParameters"
    ''' <summary>
    ''' When the Data Provider is invoked, this property contains a Name to be used in the
    ''' Data Provider select statement to filter the collection returned.
    ''' </summary>
    <Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterstrAssetCategoryDescription() As String
        Get
            ' This property has no local field, like the flag below, so setting it here is the
            ' same as setting it on the inner grid.
            Return DataGrid.ParameterstrAssetCategoryDescription
        End Get
        Set(ByVal Value As String)
            DataGrid.ParameterstrAssetCategoryDescription = Value
        End Set
    End Property

    ''' <summary>
    ''' When the Data Provider is invoked, this property contains a flag to be used in the
    ''' Data Provider select statement to filter the collection returned.
    ''' </summary>
    <Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterboolIsActive() As Boolean
        Get
            Return DataGrid.ParameterboolIsActive
        End Get
        Set(ByVal Value As Boolean)
            DataGrid.ParameterboolIsActive = Value
        End Set
    End Property
#End Region

#Region "DeKlarit Private fields and properties UI components"

    Private Sub vwAssetCategoryUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)
         ' The DesignMode check keeps the designer from running a data fill while the control is
         ' being edited.
         If Not (Me.DesignMode) Then
            If FillAtStartup Then
                Datagrid.Fill()
            End If
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Loads data on demand, for example when FillAtStartup is False and the startup fill was
    ''' skipped.
    ''' </summary>
    Public Sub Fill()
        DataGrid.Fill()
    End Sub

#Region "DeKlarit functions to customize the datagrid"

    Private Sub vwAssetCategoryUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

    End Sub
    ''' <summary>
    ''' This property returns the CurrentDataRow inside the current DataView of the current Grid.
    ''' </summary>
    ''' <value>The current DataView inside the current Grid</value>
    ''' <remarks></remarks>
    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
           ' A row index of -1 means the grid has no current row, so Nothing is returned instead
           ' of indexing the view.
           If Datagrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                ' This relies on the grid's row index matching the row's position in its DataView.
                ' For example, index 2 yields the underlying DataRow of the third DataRowView.
                Return DataView(Datagrid.CurrentRowIndex).Row
            End If
        End Get
    End Property

#End Region


#Region "ISmartPartInfo Members"

    ''' <summary>
    ''' Title and description are plain stored strings that a hosting workspace reads through
    ''' ISmartPartInfo. Both start with the same text.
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
