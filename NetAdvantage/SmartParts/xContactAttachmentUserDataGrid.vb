' A user control wraps an xContactAttachmentDataGrid and exposes its fill and paging settings as
' designer properties. Most of these properties forward each get and set straight to the inner
' grid. Its load handler fills the grid once outside design mode if FillAtStartup is true, and a
' host can refill later through Fill. It implements ISmartPartInfo so a CompositeUI workspace can
' read its title and description. The private CurrentDataRow maps the grid's current row index to
' the underlying DataRow through the grid's DataView.
Option Strict On
Option Explicit On 

Imports DeKlarit.Win.Helper
Imports DeKlarit.Resources.Helper
Imports DeKlarit.Controls.DeklaritDataGrid
Imports DeKlaritLibrary
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports NetAdvantage.Controls

Namespace SmartParts
Public Class xContactAttachmentUserDataGrid
    Implements ISmartPartInfo

#Region " Declarations "
    ''' <summary>
    ''' Defaults to True, matching the DefaultValue attribute on FillAtStartup, so the grid fills on
    ''' load unless a designer or caller turns this off first.
    ''' </summary>
    Private m_FillAtStartup As Boolean = True
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

#Region " Properties "
    ''' <summary>
    ''' Hidden from the property grid; the setter swaps the inner grid, and every forwarding
    ''' property below then reads and writes the new instance.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Overridable Property DataGrid() As xContactAttachmentDataGrid
        Get
            Return Me.userControlDataGridxContactAttachment
        End Get
        Set(ByVal Value As xContactAttachmentDataGrid)
            Me.userControlDataGridxContactAttachment = Value
        End Set
    End Property
    <System.ComponentModel.DefaultValue(True)> _
    <System.ComponentModel.Category("Deklarit Work With ")> _
    <System.ComponentModel.Description("True= Fill at Startup. False= Not Fill")> _
    Public Overridable Property FillAtStartup() As Boolean
        Get
            Return m_FillAtStartup
        End Get
        Set(ByVal Value As Boolean)
            m_FillAtStartup = Value
        End Set
    End Property
    ''' <summary>
    ''' Read-only pass-through to the grid's view; CurrentDataRow indexes it with the grid's current
    ''' row index.
    ''' </summary>
    <System.ComponentModel.Category("Deklarit Work With ")> _
    <System.ComponentModel.Browsable(False)> _
    Public Overridable ReadOnly Property DataView() As System.Data.DataView
        Get
            Return DataGrid.DataView
        End Get
    End Property
    <System.ComponentModel.Category("Deklarit Work With ")> _
    <System.ComponentModel.DefaultValue(True)> _
    Public Overridable Property FillByPage() As Boolean
        Get
            Return DataGrid.FillByPage
        End Get
        Set(ByVal Value As Boolean)
            DataGrid.FillByPage = Value
        End Set
    End Property

    ''' <summary>
    ''' The value is stored on the inner grid, not in this control, so replacing DataGrid drops it
    ''' unless it is set again.
    ''' </summary>
    <System.ComponentModel.Category("Deklarit Work With ")> _
    <System.ComponentModel.DefaultValue(60)> _
    Public Overridable Property PageSize() As Integer
        Get
            Return DataGrid.PageSize
        End Get
        Set(ByVal Value As Integer)
            DataGrid.PageSize = Value
        End Set
    End Property
    ''' <summary>
    ''' The converter supplies the method names offered in the designer; the chosen string is passed
    ''' unchanged to the grid.
    ''' </summary>
    <System.ComponentModel.TypeConverterAttribute(GetType(Deklarit.Controls.DeklaritDataGrid.FillMethodsConverter))> _
    <System.ComponentModel.DefaultValue("Fill")> _
      <System.ComponentModel.Category("Deklarit Work With ")> _
   Public Overridable Property FillMethod() As String
        Get
            Return (DataGrid.FillMethod)
        End Get
        Set(ByVal Value As String)
            DataGrid.FillMethod = Value
        End Set
    End Property

    ''' <summary>
    ''' Filter key held by the inner grid, like the other forwarded settings, and read back from it
    ''' on every get.
    ''' </summary>
    <System.ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable Property FillByContactIDContactID() As Long
        Get
            Return DataGrid.FillByContactIDContactID
        End Get
        Set(ByVal Value As Long)
            DataGrid.FillByContactIDContactID = Value
        End Set
    End Property

    <System.ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable Property FillByAttachmentTypeIDAttachmentTypeID() As Long
        Get
            Return DataGrid.FillByAttachmentTypeIDAttachmentTypeID
        End Get
        Set(ByVal Value As Long)
            DataGrid.FillByAttachmentTypeIDAttachmentTypeID = Value
        End Set
    End Property

#End Region

#Region " Event Handlers "
    ''' <summary>
    ''' The DesignMode check stops a fill while the control is hosted in a designer; at run time the
    ''' fill happens only when FillAtStartup is true.
    ''' </summary>
    Private Sub xContactAttachmentUserDataGrid_Load(ByVal sender As Object, ByVal e As EventArgs)
        If Not DesignMode Then
            If FillAtStartup Then
                DataGrid.Fill()
            End If
        End If
    End Sub



    ''' <summary>
    ''' Lets a host fill on demand, for example after setting FillByContactIDContactID on a control
    ''' whose FillAtStartup is False.
    ''' </summary>
    Public Sub Fill()
        DataGrid.Fill()
    End Sub
#End Region


    Private Sub xContactAttachmentUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

    End Sub

    ''' <summary>
    ''' Returns Nothing when the grid reports index -1, meaning no current row; otherwise index 3,
    ''' for example, yields DataView.Item(3).Row, the source row behind the grid's fourth row.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
        Get
            If DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return DataView.Item(DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property

#Region "ISmartPartInfo"
    ''' <summary>
    ''' Both defaults hold the same text, and a workspace reading ISmartPartInfo shows it until a
    ''' caller sets Title or Description.
    ''' </summary>
    Private m_Description As String = "Work with xContactAttachment"
    Private m_Title As String = "Work with xContactAttachment"
    Public Property Description() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Description
        Get
            Return Me.m_Description
        End Get
        Set(ByVal Value As String)
            Me.m_Description = Value
        End Set
    End Property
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
