' Wraps a sAttachmentDataGrid in a user control and forwards its fill, paging and data-view
' members to it, while also carrying an editable title and description for the smart part
' framework. On load outside the designer it fills the inner grid unless FillAtStartup was set
' False beforehand, and Fill lets a host refill on demand. DataView, FillByPage and PageSize read
' and write the inner grid directly, so replacing DataGrid changes what they act on.
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports System.ComponentModel

Namespace SmartParts
    Partial Public Class sAttachmentUserDataGrid
        Inherits System.Windows.Forms.UserControl
        Implements ISmartPartInfo

#Region " Variables Privadas del Control "

        ''' <summary>
        ''' Defaults to True, so the grid fills on load unless a host sets it to False before Load
        ''' runs.
        ''' </summary>
        Private m_FillAtStartup As Boolean = True

#End Region

        Public Sub New()
            MyBase.New()

            'This call is required by the Windows Form Designer.
            InitializeComponent()

            'Add any initialization after the InitializeComponent() call.

        End Sub

#Region " Propiedades Públicas del Control "

        ''' <summary>
        ''' Hidden from the property browser; setting it swaps the field that every forwarding
        ''' member below reads, so assigning Nothing makes those members throw when used.
        ''' </summary>
        <Browsable(False)> _
        Public Overridable Property DataGrid() As NetAdvantage.Controls.sAttachmentDataGrid
            Get
                Return userControlDataGridsAttachment
            End Get
            Set(ByVal Value As NetAdvantage.Controls.sAttachmentDataGrid)
                userControlDataGridsAttachment = Value
            End Set
        End Property

#Region "Properties forwarded to Datagrid"

        <DefaultValue(True), Description("True= Fill at Startup. False= Not Fill"), Category("Deklarit Work With ")> _
        Public Overridable Property FillAtStartup() As Boolean
            Get
                Return m_FillAtStartup
            End Get
            Set(ByVal Value As Boolean)
                m_FillAtStartup = Value
            End Set
        End Property
        <Browsable(False), Category("Deklarit Work With ")> _
        Public Overridable ReadOnly Property DataView() As System.Data.DataView
            Get
                Return DataGrid.DataView
            End Get
        End Property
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
        ''' DefaultValue 60 only tells the designer which value to leave out of serialization; the
        ''' value actually in use is whatever the inner grid holds.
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

#End Region

#End Region

#Region " Metodos SmartPartInfo "

        ''' <summary>
        ''' Both start with the same fixed text and this class never changes them itself; hosts may
        ''' overwrite them through the properties.
        ''' </summary>
        Private m_Description As String = "Work with sAttachment"
        Private m_Title As String = "Work with sAttachment"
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

#Region " Metodos del Control "

        Private Sub sAttachmentUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)
            'To avoid errors we must check that when the User Control is showing at the Form Designer doesn't Fill the Data Grid
            'We put this at the beginnig in order to do not compute the rest of the code in the designer
            If Not Me.DesignMode Then
                If FillAtStartup Then
                    DataGrid.Fill()
                End If
            End If

        End Sub

#End Region

#Region "Methods Forwarded to Datagrid"
        'When this method is called DataGrid.Fill is called
        Public Sub Fill()
            DataGrid.Fill()
        End Sub

#End Region

        Private Sub sAttachmentUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
        End Sub

        ''' <summary>
        ''' Returns Nothing when the grid reports index -1, meaning no current row; otherwise the
        ''' index is applied to the data view rather than the underlying table.
        ''' </summary>
        Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
            Get
                If DataGrid.CurrentRowIndex = -1 Then
                    Return Nothing
                Else
                    Return DataView(DataGrid.CurrentRowIndex).Row
                End If
            End Get
        End Property

    End Class

End Namespace
