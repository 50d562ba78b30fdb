' Wraps an eaSite data grid in a user control that can be hosted as a smart part, passing its
' paging and fill settings straight through to the inner grid and filling it once on load unless
' that is turned off. The DataGrid property is the single access point that every grid-backed
' property, Fill and the current-row lookup go through, so replacing it redirects all of them.
' Title and Description are plain stored strings that satisfy the smart-part info contract.
Imports ZenlaRix
Imports NetAdvantage.XMLFactory


Namespace SmartParts
''' <summary>
''' Summary description for eaSiteUserControlDataGrid.
''' </summary>
Public Class eaSiteUserDataGrid
  Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo

  Public Sub New()
    MyBase.New()

    'This call is required by the Windows.Forms Form Designer.
    InitializeComponent()
  End Sub

#Region "Public Interface"

  ''' <summary>
  ''' Read by the load handler; it defaults to True, so the grid fills as soon as the control loads
  ''' at run time.
  ''' </summary>
  Private m_FillAtStartup As Boolean = True
  ''' <summary>
  ''' These are the values Description and Title return until a host sets them; changing one does
  ''' not change the other.
  ''' </summary>
  Private m_Description As String = "Work with eaSite"
  Private m_Title As String = "Work with eaSite"

#Region "Custom Properties"

  ''' <summary>
  ''' Hidden from the designer's property list; setting it swaps the grid that FillByPage, PageSize,
  ''' FillMethod, DataView and Fill all act on.
  ''' </summary>
  <System.ComponentModel.Browsable(False)> _
    Public Overridable Property DataGrid() As NetAdvantage.Controls.eaSiteDataGrid
        Get
            Return userControlDataGrideaSite
        End Get
        Set(ByVal Value As NetAdvantage.Controls.eaSiteDataGrid)
            userControlDataGrideaSite = Value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(True), System.ComponentModel.Category("Deklarit Work With "), System.ComponentModel.Description("True= Fill at Startup. False= Not Fill")> _
    Public Overridable Property FillAtStartup() As Boolean
        Get
            Return m_FillAtStartup
        End Get
        Set(ByVal Value As Boolean)
            m_FillAtStartup = Value
        End Set
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable ReadOnly Property DataView() As DataView
        Get
            Return DataGrid.DataView
        End Get
    End Property
#End Region

#Region "Grid Properties"
    ''' <summary>
    ''' No state is kept here: each get and set reads or writes the inner grid, so the DefaultValue
    ''' attributes only tell the designer which value counts as the default.
    ''' </summary>
    <System.ComponentModel.Category("Deklarit Work With "), System.ComponentModel.DefaultValue(True)> _
    Public Overridable Property FillByPage() As Boolean
        Get
            Return DataGrid.FillByPage
        End Get
        Set(ByVal Value As Boolean)
            DataGrid.FillByPage = Value
        End Set
    End Property

    <System.ComponentModel.Category("Deklarit Work With "), System.ComponentModel.DefaultValue(60)> _
    Public Overridable Property PageSize() As Integer
        Get
            Return DataGrid.PageSize
        End Get
        Set(ByVal Value As Integer)
            DataGrid.PageSize = Value
        End Set
    End Property

    <System.ComponentModel.Category("Deklarit Work With "), System.ComponentModel.DefaultValue("Fill"), System.ComponentModel.TypeConverter(GetType(Deklarit.Controls.DeklaritDataGrid.FillMethodsConverter))> _
    Public Overridable Property FillMethod() As String
        Get
            Return DataGrid.FillMethod
        End Get
        Set(ByVal Value As String)
            DataGrid.FillMethod = Value
        End Set
    End Property

#End Region

  ''' <summary>
  ''' Skips filling while in design mode; at run time it fills only when FillAtStartup is True.
  ''' </summary>
  Private Sub eaSiteUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)
    If Not Me.DesignMode Then
      If Me.FillAtStartup Then DataGrid.Fill()
    End If
  End Sub

  Sub Fill()
    DataGrid.Fill()
  End Sub

  Private Sub eaSiteUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
  End Sub

#End Region

#Region "Private Properties"

  ''' <summary>
  ''' CurrentRowIndex is a position in the view, so it is looked up through DataView to reach the
  ''' underlying DataRow; -1 means no current row and yields Nothing.
  ''' </summary>
  Private ReadOnly Property CurrentDataRow() As DataRow
    Get
      If DataGrid.CurrentRowIndex = -1 Then Return Nothing
      Return DataView.Item(DataGrid.CurrentRowIndex).Row
    End Get
  End Property

#End Region


#Region "Handle ISmartPartInfo Implementation Requirements"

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
