' A Windows Forms user control that wraps a vwMobileMoveDataGrid and presents it to the Composite
' UI host as a smart part. Paging, page size, the asset number parameter and the data view are all
' forwarded to the inner grid, so the grid must be assigned before any of them is used. When the
' load handler runs outside design mode, the grid is filled if FillAtStartup is true, and Fill
' lets callers fill it again later. Title and Description give the host the smart part's display
' text.
Imports Composite = Microsoft.Practices.CompositeUI

Namespace SmartParts
Public Class vwMobileMoveUserDataGrid
    Inherits System.Windows.Forms.UserControl
    Implements Composite.SmartParts.ISmartPartInfo

    ''' <summary>
    ''' The load handler reads this flag. It defaults to True, so the grid fills when the control
    ''' loads unless the flag is cleared first.
    ''' </summary>
    Private m_FillAtStartup As Boolean = True

    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' This is hidden from the property grid. Assigning a new grid sends every forwarding property
    ''' below to that grid.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Overridable Property DataGrid() As Global.NetAdvantage.Controls.vwMobileMoveDataGrid
        Get
            Return Me.userControlDataGridvwMobileMove
        End Get
        Set(ByVal Value As Global.NetAdvantage.Controls.vwMobileMoveDataGrid)
            Me.userControlDataGridvwMobileMove = Value
        End Set
    End Property

    <System.ComponentModel.Description("True= Fill at Startup. False= Not Fill"), _
     System.ComponentModel.DefaultValue(True), _
     System.ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable Property FillAtStartup() As Boolean
        Get
            Return Me.m_FillAtStartup
        End Get
        Set(ByVal Value As Boolean)
            Me.m_FillAtStartup = Value
        End Set
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable ReadOnly Property DataView() As System.Data.DataView
        Get
            ' This reads straight from the inner grid and returns whatever view that grid holds
            ' now.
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

    <System.ComponentModel.DefaultValue(60), _
     System.ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable Property PageSize() As Integer
        Get
            Return DataGrid.PageSize
        End Get
        Set(ByVal Value As Integer)
            DataGrid.PageSize = Value
        End Set
    End Property

    ''' <summary>
    ''' The value lives on the inner grid and not in this control.
    ''' </summary>
    <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterstrAssetNo() As String
        Get
            Return DataGrid.ParameterstrAssetNo
        End Get
        Set(ByVal Value As String)
            DataGrid.ParameterstrAssetNo = Value
        End Set
    End Property

#Region " ISmartPartInfo interface "


    Private Sub vwMobileMoveUserDataGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The DesignMode check stops a data fill from running while the control is shown in the
        ' designer.
        If Not Me.DesignMode Then
            If Me.FillAtStartup Then
                Me.DataGrid.Fill()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Call this to fill the grid on demand, for example when FillAtStartup was False.
    ''' </summary>
    Public Sub Fill()
        Me.DataGrid.Fill()
    End Sub

    Private Sub vwMobileMoveUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
    End Sub

    ''' <summary>
    ''' This indexes DataView with the grid's current row index, so both must use the same row
    ''' order. An index of -1 means there is no current row and gives Nothing; an index of 3 gives
    ''' DataView(3).Row.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            If Me.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return Me.DataView(Me.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property

    ''' <summary>
    ''' This is the default text the host shows until Description is set.
    ''' </summary>
    Private m_Description As String = "Work with vwMobileMove"
    Public Property Description() As String Implements Composite.SmartParts.ISmartPartInfo.Description
        Get
            Return m_Description
        End Get
        Set(ByVal Value As String)
            m_Description = Value
        End Set
    End Property

    Private m_Title As String = "Work with vwMobileMove"
    Public Property Title() As String Implements Composite.SmartParts.ISmartPartInfo.Title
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
