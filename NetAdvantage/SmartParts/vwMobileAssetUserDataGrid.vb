' A user control that wraps a vwMobileAsset data grid and exposes the grid's paging, parameter and
' data view as its own properties. Each of those properties reads or writes the inner grid
' returned by DataGrid, so their values live on that grid and not in this control.
' vwMobileAssetUserDataGrid_Load fills the grid once when it runs outside the designer with
' FillAtStartup set, and Fill refills it on request. Title and Description hold the texts this
' control reports through ISmartPartInfo.
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid

Namespace SmartParts
Partial Public Class vwMobileAssetUserDataGrid
    Inherits System.Windows.Forms.UserControl
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo
#Region "User Control Data Grid Component"

#Region "User Control Data Grid Declarations"

    ''' <summary>
    ''' Starts True to match the DefaultValue(True) declared on FillAtStartup.
    ''' </summary>
    Private m_FillAtStartup As Boolean = True
    Private m_Description As String = "Work with vwMobileAsset"
    Private m_Title As String = "Work with vwMobileAsset"
#End Region
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region "User Control Data Grid Properties"
    ''' <summary>
    ''' The forwarding properties call DataGrid each time they run, so assigning a new grid here
    ''' makes all of them use the new grid.
    ''' </summary>
    <Browsable(False)> _
    Public Overridable Property DataGrid() As NetAdvantage.Controls.vwMobileAssetDataGrid
        Get
            Return userControlDataGridvwMobileAsset
        End Get
        Set(ByVal Value As NetAdvantage.Controls.vwMobileAssetDataGrid)
            userControlDataGridvwMobileAsset = Value
        End Set
    End Property
    <Category("Deklarit Work With "), DefaultValue(True), Description("True= Fill at Startup. False= Not Fill")> _
    Public Overridable Property FillAtStartup() As Boolean
        Get
            Return m_FillAtStartup
        End Get
        Set(ByVal Value As Boolean)
            m_FillAtStartup = Value
        End Set
    End Property
    ''' <summary>
    ''' Comes from the inner grid on every read, so the view always belongs to whichever grid
    ''' DataGrid currently returns.
    ''' </summary>
    <Category("Deklarit Work With "), Browsable(False)> _
    Public Overridable ReadOnly Property DataView() As DataView
        Get
            Return DataGrid.DataView
        End Get
    End Property

    <Category("Deklarit Work With "), DefaultValue(True)> _
    Public Overridable Property FillByPage() As Boolean
        Get
            Return DataGrid.FillByPage
        End Get
        Set(ByVal Value As Boolean)
            DataGrid.FillByPage = Value
        End Set
    End Property

    ''' <summary>
    ''' DefaultValue(60) is only designer metadata; the actual page size is whatever the inner grid
    ''' holds.
    ''' </summary>
    <Category("Deklarit Work With "), DefaultValue(60)> _
    Public Overridable Property PageSize() As Integer
        Get
            Return DataGrid.PageSize
        End Get
        Set(ByVal Value As Integer)
            DataGrid.PageSize = Value
        End Set
    End Property
#End Region
#Region "User Control Data Grid Private Properties"
    ''' <summary>
    ''' Uses the grid's current index as a position in the DataView, so index 2 gives the third row
    ''' in the view's order. An index of -1 means there is no current row, and the property returns
    ''' Nothing instead of indexing the view.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            If DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            End If
            Return DataView.Item(DataGrid.CurrentRowIndex).Row
        End Get
    End Property
#End Region
#Region "User Control Data Grid Events"

    <Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterstrAssetNo() As String
        Get
            Return DataGrid.ParameterstrAssetNo
        End Get
        Set(ByVal Value As String)
            DataGrid.ParameterstrAssetNo = Value
        End Set
    End Property

#End Region
#Region "Public Methods"
    Private Sub vwMobileAssetUserDataGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Skips filling at design time, so the designer surface never loads data.
        If Not DesignMode Then
            If FillAtStartup Then
                DataGrid.Fill()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the grid whatever the value of FillAtStartup.
    ''' </summary>
    Public Sub Fill()
        DataGrid.Fill()
    End Sub
#End Region

#End Region
   
    Private Sub vwMobileAssetUserDataGrid_InitializeRow(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

    End Sub

    ''' <summary>
    ''' The ISmartPartInfo text. It is kept in m_Description, which starts out holding the same text
    ''' as m_Title.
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

End Class
End Namespace
