' A user control that wraps a vwAssetTypeMobileDataGrid and supplies a title and description to a
' Composite UI smart part host. Its paging, data view and data provider parameter properties keep
' no state of their own: each read and write goes straight to the wrapped grid. When the control
' loads at runtime, it fills the grid if FillAtStartup is True. Fill can also be called directly
' at any time.
Namespace SmartParts
Partial Public Class vwAssetTypeMobileUserDataGrid
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo

    ''' <summary>
    ''' Read only by the load handler. Its initial True matches the DefaultValue attribute on
    ''' FillAtStartup, so the designer writes the setting out only when it is False.
    ''' </summary>
    Private m_FillAtStartup As Boolean = True
    Private m_Description As String = "Work with vwAssetTypeMobile"
    Private m_Title As String = "Work with vwAssetTypeMobile"

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Every forwarding property below goes through this accessor, so assigning another grid points
    ''' all of them at that grid.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Overridable Property DataGrid() As NetAdvantage.Controls.vwAssetTypeMobileDataGrid
        Get
            DataGrid = userControlDataGridvwAssetTypeMobile
        End Get
        Set(ByVal Value As NetAdvantage.Controls.vwAssetTypeMobileDataGrid)
            userControlDataGridvwAssetTypeMobile = Value
        End Set
    End Property

    <System.ComponentModel.Category("Deklarit Work With "), _
    System.ComponentModel.DefaultValue(True), _
    System.ComponentModel.Description("True= Fill at Startup. False= Not Fill")> _
    Public Overridable Property FillAtStartup() As Boolean
        Get
            FillAtStartup = m_FillAtStartup
        End Get
        Set(ByVal Value As Boolean)
            m_FillAtStartup = Value
        End Set
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable ReadOnly Property [DataView]() As System.Data.DataView
        Get
            [DataView] = DataGrid.DataView
        End Get
    End Property

    ''' <summary>
    ''' The DefaultValue attributes here and on PageSize only guide designer serialization; the
    ''' value actually in effect is whatever the wrapped grid holds.
    ''' </summary>
    <System.ComponentModel.DefaultValue(True), _
    System.ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable Property [FillByPage]() As Boolean
        Get
            [FillByPage] = DataGrid.FillByPage
        End Get
        Set(ByVal Value As Boolean)
            DataGrid.FillByPage = Value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(60), _
    System.ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable Property [PageSize]() As Integer
        Get
            [PageSize] = DataGrid.PageSize
        End Get
        Set(ByVal Value As Integer)
            DataGrid.PageSize = Value
        End Set
    End Property

    <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property [ParameterstrAssetTypeName]() As String
        Get
            [ParameterstrAssetTypeName] = DataGrid.ParameterstrAssetTypeName
        End Get
        Set(ByVal Value As String)
            DataGrid.ParameterstrAssetTypeName = Value
        End Set
    End Property

    <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property [ParameterstrAssetTypeDescription]() As String
        Get
            [ParameterstrAssetTypeDescription] = DataGrid.ParameterstrAssetTypeDescription
        End Get
        Set(ByVal Value As String)
            DataGrid.ParameterstrAssetTypeDescription = Value
        End Set
    End Property

    Private Sub vwAssetTypeMobileUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        ' The DesignMode test keeps the designer from running a data fill when the form is opened
        ' for editing.
        If Not Me.DesignMode AndAlso Me.FillAtStartup = True Then
            Me.DataGrid.Fill()
        End If

    End Sub

    Public Sub Fill()
        Me.DataGrid.Fill()
    End Sub

    Private Sub vwAssetTypeMobileUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

    End Sub


    ''' <summary>
    ''' Returns Nothing when the grid reports index -1. Otherwise the index is applied to the
    ''' DataView, so it follows the view's sorted and filtered order: an index of 2 yields the third
    ''' row shown, not the third row of the table.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
        Get
            If Me.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return Me.DataView.Item(Me.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property

    ''' <summary>
    ''' Description and Title are kept locally and returned to the smart part host.
    ''' </summary>
    Public Property [Description]() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Description
        Get
            [Description] = m_Description
        End Get
        Set(ByVal Value As String)
            m_Description = Value
        End Set
    End Property

    Public Property [Title]() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Title
        Get
            [Title] = m_Title
        End Get
        Set(ByVal Value As String)
            m_Title = Value
        End Set
    End Property

End Class
End Namespace
