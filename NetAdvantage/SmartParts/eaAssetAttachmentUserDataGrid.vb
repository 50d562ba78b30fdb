' A user control that hosts an eaAssetAttachmentDataGrid and presents it as a composite UI smart
' part with a title and description. Its fill settings (paging, page size, fill method and two ID
' parameters) hold no state of their own and read and write straight through to the hosted grid.
' When the load routine runs outside the designer with FillAtStartup set, the grid fills itself,
' and callers can also trigger a fill through Fill.
Imports System.ComponentModel
Imports DeKlarit.Win.Helper
Imports DeKlaritLibrary.Helper
Imports Deklarit.Practices.CompositeUI
Imports DeKlaritLibrary.Constants
Imports WinGeneratorInfragistics1Module.Reports
Imports Weldenex.Constants



Namespace SmartParts
    Partial Public Class eaAssetAttachmentUserDataGrid
        Inherits System.Windows.Forms.UserControl
        Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo

        ''' <summary>
        ''' Starts True to match the DefaultValue(True) on FillAtStartup, so the designer treats
        ''' True as the unchanged setting.
        ''' </summary>
        Private m_FillAtStartup As Boolean = True
        ''' <summary>
        ''' Description and Title start with the same text but are stored and changed independently
        ''' through ISmartPartInfo.
        ''' </summary>
        Private m_Description As String = "Work with eaAssetAttachment"
        Private m_Title As String = "Work with eaAssetAttachment"

        Public Sub New()
            MyBase.New()
            InitializeComponent()
        End Sub

        ''' <summary>
        ''' Every forwarding property below goes through this getter, so assigning a different grid
        ''' here changes which control they read and write.
        ''' </summary>
        <Browsable(False)> _
        Public Overridable Property DataGrid() As NetAdvantage.Controls.eaAssetAttachmentDataGrid
            Get
                Return Me.userControlDataGrideaAssetAttachment
            End Get
            Set(ByVal Value As NetAdvantage.Controls.eaAssetAttachmentDataGrid)
                Me.userControlDataGrideaAssetAttachment = Value
            End Set
        End Property

        <DefaultValue(True), _
          Description("True= Fill at Startup. False= Not Fill"), _
          Category("Deklarit Work With ")> _
        Public Overridable Property FillAtStartup() As Boolean
            Get
                Return Me.m_FillAtStartup
            End Get
            Set(ByVal Value As Boolean)
                Me.m_FillAtStartup = Value
            End Set
        End Property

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

        ''' <summary>
        ''' The grid's view, not its underlying table, so row positions follow the view's current
        ''' sort and filter.
        ''' </summary>
        <Category("Deklarit Work With "), Browsable(False)> _
        Public Overridable ReadOnly Property DataView() As System.Data.DataView
            Get
                ' This should be as a property of UltraGridDataGrid
                Return DataGrid.DataView

            End Get
        End Property

#Region "Fill"
        ''' <summary>
        ''' Nothing is cached in this control; the value lives on the hosted grid.
        ''' </summary>
        <DefaultValue(True), Category("Deklarit Work With ")> _
        Public Overridable Property FillByPage() As Boolean
            Get
                Return DataGrid.FillByPage
            End Get
            Set(ByVal Value As Boolean)
                DataGrid.FillByPage = Value
            End Set
        End Property

        ''' <summary>
        ''' DefaultValue(60) only tells the designer which value counts as unchanged; the grid
        ''' itself holds the actual page size.
        ''' </summary>
        <DefaultValue(60), Category("Deklarit Work With ")> _
        Public Overridable Property PageSize() As Integer
            Get
                Return DataGrid.PageSize
            End Get
            Set(ByVal Value As Integer)
                DataGrid.PageSize = Value
            End Set
        End Property

        ''' <summary>
        ''' The type converter gives the designer a choice of fill method names instead of free
        ''' text.
        ''' </summary>
        <TypeConverterAttribute(GetType(Deklarit.Controls.DeklaritDataGrid.FillMethodsConverter)), DefaultValue("Fill"), Category("Deklarit Work With ")> _
        Public Overridable Property FillMethod() As String
            Get
                Return DataGrid.FillMethod
            End Get
            Set(ByVal Value As String)
                DataGrid.FillMethod = Value
            End Set
        End Property

        ''' <summary>
        ''' Forwarded to the grid like the other fill settings, so it is kept there rather than in
        ''' this control.
        ''' </summary>
        <Category("Deklarit Work With ")> _
        Public Overridable Property FillByAssetIDAssetID() As Int64
            Get
                Return DataGrid.FillByAssetIDAssetID
            End Get
            Set(ByVal Value As Int64)
                DataGrid.FillByAssetIDAssetID = Value
            End Set
        End Property

        <Category("Deklarit Work With ")> _
        Public Overridable Property FillByAttachmentTypeIDAttachmentTypeID() As Int64
            Get
                Return DataGrid.FillByAttachmentTypeIDAttachmentTypeID
            End Get
            Set(ByVal Value As Int64)
                DataGrid.FillByAttachmentTypeIDAttachmentTypeID = Value
            End Set
        End Property

#End Region

        ''' <summary>
        ''' The DesignMode check comes first so that no fill is attempted while the control is shown
        ''' in the designer.
        ''' </summary>
        Private Sub eaAssetAttachmentUserDataGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
            If Not Me.DesignMode Then
                If FillAtStartup Then
                    'Fill the datagrid with data if required
                    Me.DataGrid.Fill()
                End If
            End If
        End Sub
        ''' <summary>
        ''' Lets a caller that turned FillAtStartup off fill the grid later, for example after
        ''' setting the fill properties.
        ''' </summary>
        Public Sub Fill()
            Me.DataGrid.Fill()
        End Sub

        Private Sub eaAssetAttachmentUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
        End Sub
        ''' <summary>
        ''' Returns Nothing when the grid reports index -1 (no current row). Otherwise the index is
        ''' read against the view, so index 2 gives the third row in the view's current order.
        ''' </summary>
        Private ReadOnly Property CurrentDataRow() As DataRow
            Get
                If DataGrid.CurrentRowIndex = -1 Then
                    Return Nothing
                End If
                Return DataView(DataGrid.CurrentRowIndex).Row
            End Get
        End Property
    End Class
End Namespace
