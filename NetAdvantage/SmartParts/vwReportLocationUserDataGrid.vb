Option Strict Off
Option Explicit On

Imports System.Data
Imports ZenlaRixBusinessFramework
Imports NetAdvantage.Controls

Namespace SmartParts
'************************************************************************************
''' <summary>
''' Class vwReportLocationUserDataGrid inherits UserControl and implements
''' ISmartPartInfo interface.
''' This class provides users the ability to work with a smart part containing
''' a DataGrid.
''' </summary>
''' <remarks>
''' This class inherits from the System.Windows.Forms.UserControl class.
''' </remarks>
'************************************************************************************
Partial Public Class vwReportLocationUserDataGrid
    Inherits System.Windows.Forms.UserControl 'This class is a DataGrid UserControl.
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo  ' This interface needed to run Composite UI.

#Region " Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
        InitializeComponent()
	End Sub

#End Region

#Region "Properties"
    ' Use this property to get access to the default vwReportLocationDataGrid
    ' which resides on this UserControl.  Use this in another form if you want
    ' to interact with the DataGrid or its data directly.
    <System.ComponentModel.Browsable(False)> _
    Public Overridable Property DataGrid() As vwReportLocationDataGrid
        Get
            Return Me.userControlDataGridvwReportLocation
        End Get
        Set(ByVal Value As vwReportLocationDataGrid)
            ' Assigning here only swaps the reference these members use. The control already
            ' placed in Controls, and its InitializeRow handler, stay with the first instance.
            Me.userControlDataGridvwReportLocation = Value
        End Set
    End Property

    ' Property settings for Deklarit Work With options
    <System.ComponentModel.DefaultValue(True), _
     System.ComponentModel.Category("Deklarit Work With "), _
     System.ComponentModel.Description("True= Fill at Startup. False= Not Fill")> _
Public Overridable Property FillAtStartup() As Boolean
        Get
            ' This field is separate from DataGrid.FillAtStartup. Setting it has no effect once
            ' Load has already run.
            Return m_FillAtStartup
        End Get
        Set(ByVal Value As Boolean)
            m_FillAtStartup = Value
        End Set
    End Property

    <System.ComponentModel.Category("Deklarit Work With "), _
    System.ComponentModel.Browsable(False)> _
  Public Overridable ReadOnly Property DataView() As DataView
        Get
            Return DataGrid.DataView
        End Get
    End Property

    ''' <summary>
    ''' DefaultValue only tells the designer which value to leave out of serialized code. It does
    ''' not set FillByPage; the grid holds the real value.
    ''' </summary>
    <System.ComponentModel.DefaultValue(True), _
        System.ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable Property FillByPage() As Boolean
        Get
            Return Me.DataGrid.FillByPage
        End Get
        Set(ByVal Value As Boolean)
            Me.DataGrid.FillByPage = Value
        End Set
    End Property

    ''' <summary>
    ''' As with FillByPage, 60 here does not initialise the grid's PageSize. It only marks the value
    ''' the designer treats as default.
    ''' </summary>
    <System.ComponentModel.DefaultValue(60), _
    System.ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable Property PageSize() As Integer
        Get
            Return Me.DataGrid.PageSize
        End Get
        Set(ByVal Value As Integer)
            Me.DataGrid.PageSize = Value
        End Set
    End Property

    ' Properties for DeKlarit Data Provider Parameters
    <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterstrSiteDescription() As String 'Location  parameter
        Get
            Return Me.DataGrid.ParameterstrSiteDescription
        End Get
        Set(ByVal Value As String)
            Me.DataGrid.ParameterstrSiteDescription = Value
        End Set
    End Property


#End Region ' Properties

#Region " Private members"
    ' This is True by default.  Set to False to require filling of the DataGrid 
    ' manually instead of automatically.
    Private m_FillAtStartup As Boolean = True
#End Region ' Private members


    ' Handle first opening of this smart part when application starts...
    Private Sub vwReportLocationUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Fill Grid
        If Not Me.DesignMode Then
            ' Only this flag decides whether rows load on opening. The designer turns the grid's
            ' own FillAtStartup off, so this is the one that is read here, and only outside design
            ' mode.
            If FillAtStartup Then
                Me.DataGrid.Fill()
            End If
        End If
    End Sub

    ' Provide a Fill method to trigger reloading of the DataGrid from the database
    ' according to the current settings.
    ' Note that the DataGrid can also be retrieved and the Fill() method accessed directly as well.
    Public Sub Fill()
        Me.DataGrid.Fill()
    End Sub

    Private Sub vwReportLocationUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
    End Sub

#Region " Miscellaneous helper methods and properties"
    Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
        Get
            ' A CurrentRowIndex of -1 means no row is current, so callers get Nothing and must
            ' check for it.
            If DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            End If
            ' The index is read against DataView, so it is a position in the view's current sort
            ' and filter order, not in the table.
            Return DataView.Item(DataGrid.CurrentRowIndex).Row
        End Get
    End Property
#End Region ' Miscellaneous helper methods and properties

#Region " Infrastructure related "

#Region "ISmartPartInfo members - Description and Title allow you to dynamically change the window where this control is loaded into"
    ' ISmartPartInfo properties.  These are used by the Windows Framework.

    ' *********************************************************************************
    ' * ISmartPartInfo.Description: Set Get
    ' * This string is displayed in the Header area of the SmartPart
    ' *********************************************************************************
    Public Property Description() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Description
        Get
            Return m_Description
        End Get
        Set(ByVal Value As String)
            m_Description = Value
        End Set
    End Property
    ''' <summary>
    ''' This text is shown by the shell until a caller assigns a new Description.
    ''' </summary>
    Private m_Description As String = "Work with vwReportLocation"

    ' *********************************************************************************
    ' * ISmartPartInfo.Title: Set Get
    ' * This string is displayed in the Header area of the SmartPart
    ' *********************************************************************************
    Public Property Title() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Title

        Get
            Return m_Title
        End Get
        Set(ByVal Value As String)
            m_Title = Value
        End Set
    End Property
    ''' <summary>
    ''' This text is shown by the shell until a caller assigns a new Title.
    ''' </summary>
    Private m_Title As String = "Work with vwReportLocation"
#End Region ' ISmartPartInfo members

#End Region

End Class

End Namespace
