' A work-with panel that hosts an asset type data grid and passes its data settings through its
' own properties, so they can be set from the designer or by the hosting shell. Data is loaded by
' the grid's Fill, either on demand or from the load handler when FillAtStartup is True and the
' control is not in design mode. The current row is found by reading the grid's current index
' against its DataView. Title and Description are plain stored strings given to the composite UI
' through ISmartPartInfo.
Imports System.ComponentModel
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

Namespace SmartParts
#Region "sAssetTypeUserDataGrid"
Public Class sAssetTypeUserDataGrid
    Implements ISmartPartInfo

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Backs FillAtStartup. It starts True to match that property's DefaultValue, so the designer
    ''' writes it out only when it is turned off.
    ''' </summary>
    Dim m_FillAtStartup As Boolean = True

    Private Sub sAssetTypeUserDataGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Skipping the fill in design mode keeps the designer surface from running a data load.
        If Not Me.DesignMode Then
            If FillAtStartup Then
                DataGrid.Fill()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lets callers load data later when FillAtStartup is False.
    ''' </summary>
    Public Sub Fill()
        DataGrid.Fill()
    End Sub

    ''' <summary>
    ''' Hidden from the property grid because the hosted grid is assigned in code, not edited as a
    ''' value.
    ''' </summary>
    <Browsable(False)> _
    Public Overridable Property DataGrid() As NetAdvantage.Controls.sAssetTypeDataGrid
        Get
            Return userControlDataGridsAssetType
        End Get
        Set(ByVal Value As NetAdvantage.Controls.sAssetTypeDataGrid)
            userControlDataGridsAssetType = Value
        End Set
    End Property

    <Description("True= Fill at Startup. False= Not Fill"), Category("Deklarit Work With "), DefaultValue(True)> _
    Public Overridable Property FillAtStartup() As Boolean
        Get
            Return m_FillAtStartup
        End Get
        Set(ByVal Value As Boolean)
            m_FillAtStartup = Value
        End Set
    End Property

#Region "Override this events to do something before exec"
    Private Sub sAssetTypeUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

    End Sub
#End Region

    Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
        Get
            ' -1 means there is no current row, so Nothing is returned instead of indexing the
            ' view.
            If DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            End If
            ' The grid index is used as a DataView position, so index 2 returns the third row of
            ' the view in its current sort and filter order.
            Return DataView(DataGrid.CurrentRowIndex).Row
        End Get
    End Property

#Region "DataGrid Properties"

    <Category("Deklarit Work With "), Browsable(False)> _
    Public Overridable ReadOnly Property DataView() As System.Data.DataView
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

    ''' <summary>
    ''' DefaultValue only tells the designer which value counts as the default. The actual starting
    ''' size comes from the hosted grid.
    ''' </summary>
    <Category("Deklarit Work With "), DefaultValue(60)> _
    Public Overridable Property PageSize() As Integer
        Get
            Return Me.DataGrid.PageSize
        End Get
        Set(ByVal Value As Integer)
            Me.DataGrid.PageSize = Value
        End Set
    End Property

    ''' <summary>
    ''' These parameter properties store nothing locally. Each one reads and writes the matching
    ''' property on the hosted grid.
    ''' </summary>
    <Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterstrSupplierName() As String
        Get
            Return DataGrid.ParameterstrSupplierName
        End Get
        Set(ByVal Value As String)
            DataGrid.ParameterstrSupplierName = Value
        End Set
    End Property

    <Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterstrCategoryDescription() As String
        Get
            Return DataGrid.ParameterstrCategoryDescription
        End Get
        Set(ByVal Value As String)
            DataGrid.ParameterstrCategoryDescription = Value
        End Set
    End Property

    <Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterstrTypeName() As String
        Get
            Return DataGrid.ParameterstrTypeName
        End Get
        Set(ByVal Value As String)
            DataGrid.ParameterstrTypeName = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Both strings start with the same prefix and are returned unchanged unless the host assigns
    ''' new ones.
    ''' </summary>
    Private m_Description As String = "Work with "
    Private m_Title As String = "Work with "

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


End Class

#End Region

End Namespace
