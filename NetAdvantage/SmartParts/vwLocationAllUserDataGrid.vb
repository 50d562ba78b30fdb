' Wraps a vwLocationAllDataGrid in a user control and exposes it as a CompositeUI smart part with
' its own Title and Description. Paging, page size and the location-name parameter are passed
' straight through to the inner grid, so that grid is the only place they are stored. On load,
' outside the designer, the grid fills itself if FillAtStartup is set. The current grid row is
' turned into a DataRow through the grid's DataView.
Imports Microsoft.Practices.CompositeUI.SmartParts


Imports Deklarit.Resources
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports System.ComponentModel


Namespace SmartParts

Partial Public Class vwLocationAllUserDataGrid
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo

#Region "Constructores"

    Public Sub New()
        MyBase.New()
        'Llamada requerida por el Diseñador de Windows Forms.
        InitializeComponent()
        'Agregue cualquier inicialización después de la llamada a InitializeComponent()
    End Sub

#End Region

#Region "Public DataGrid"


    ''' <summary>
    ''' Every forwarding property below reads and writes through this property, so assigning Nothing
    ''' here makes them throw until a grid is set again.
    ''' </summary>
    <Browsable(False)> Public Overridable Property DataGrid() As NetAdvantage.Controls.vwLocationAllDataGrid
        Get
            Return Me.userControlDataGridvwLocationAll
        End Get
        Set(ByVal Value As NetAdvantage.Controls.vwLocationAllDataGrid)
            Me.userControlDataGridvwLocationAll = Value
        End Set
    End Property
#End Region

#Region "Public properties"


    ''' <summary>
    ''' Defaults to True, so the grid loads its data on Load unless a host turns this off before the
    ''' control loads.
    ''' </summary>
    Private m_FillAtStartup As Boolean = True
    <DefaultValue(True), _
    Category("Deklarit Work With "), _
    Description("True= Fill at Startup. False= Not Fill")> _
    Public Overridable Property FillAtStartup() As Boolean
        Get
            Return Me.m_FillAtStartup
        End Get
        Set(ByVal Value As Boolean)
            Me.m_FillAtStartup = Value
        End Set
    End Property


#End Region

#Region "Data Providers"
    <Category("Deklarit Work With "), _
     Browsable(False)> _
     Public Overridable ReadOnly Property DataView() As System.Data.DataView
        Get
            ' Reads the view from the inner grid each time, so it follows whatever grid DataGrid
            ' currently points to.
            Return Me.DataGrid.DataView
        End Get
    End Property


#End Region

#Region "FillByPage"
    <DefaultValue(True), Category("Deklarit Work With ")> _
    Public Overridable Property FillByPage() As Boolean
        Get
            Return Me.DataGrid.FillByPage
        End Get
        Set(ByVal Value As Boolean)
            Me.DataGrid.FillByPage = Value
        End Set
    End Property
#End Region

#Region "PageSize"
    <DefaultValue(60), Category("Deklarit Work With ")> _
       Public Overridable Property PageSize() As Integer
        Get
            Return Me.DataGrid.PageSize
        End Get
        Set(ByVal Value As Integer)
            Me.DataGrid.PageSize = Value
        End Set
    End Property
#End Region

#Region "Parámetros para DataProviders"

    ''' <summary>
    ''' Passes the location-name filter to the inner grid, which presumably uses it on its next
    ''' Fill.
    ''' </summary>
    <Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterstrLocationName() As String
        Get
            Return Me.DataGrid.ParameterstrLocationName
        End Get
        Set(ByVal Value As String)
            Me.DataGrid.ParameterstrLocationName = Value
        End Set
    End Property

#End Region


#Region "UserControl events Handlers"


    ''' <summary>
    ''' Skips filling in design mode so the designer does not load data.
    ''' </summary>
    Private Sub vwLocationAllUserDataGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not Me.DesignMode Then
            If Me.FillAtStartup Then
                Me.DataGrid.Fill()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Lets a host refill on demand, for example after FillAtStartup was False or the parameter
    ''' changed.
    ''' </summary>
    Public Sub Fill()
        Me.DataGrid.Fill()
    End Sub


    Private Sub vwLocationAllUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
    End Sub


#End Region

#Region "Selection Support"

    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            ' A CurrentRowIndex of -1 means no row is current, so Nothing is returned instead of
            ' indexing the view.
            If Me.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                ' Takes the row at the grid's current index in the DataView, so it relies on the
                ' grid and the view listing rows in the same order.
                Return Me.DataView(Me.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property

#End Region

#Region "Implementation of ISmartPartInfo"

    ''' <summary>
    ''' Default text for ISmartPartInfo, shown by the host until a caller sets another value.
    ''' </summary>
    Private m_Description As String = "Work with vwLocationAll"
    Public Property Description() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Description
        Get
            Return Me.m_Description
        End Get
        Set(ByVal Value As String)
            Me.m_Description = Value
        End Set
    End Property

    Private m_Title As String = "Work with vwLocationAll"
    Public Property Title() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Title
        Get
            Return Me.m_Title
        End Get
        Set(ByVal Value As String)
            Me.m_Title = Value
        End Set
    End Property

#End Region

End Class
End Namespace
