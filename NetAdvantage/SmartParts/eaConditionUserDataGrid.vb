Option Strict Off
Imports System.Windows.Forms
Imports Microsoft.Practices.CompositeUI

Namespace SmartParts
''' <summary>
''' Wraps the eaCondition grid for the Work With screen. Every property except FillAtStartup,
''' Description and Title reads or writes the inner DataGrid directly, so the grid must exist before
''' any of them is used.
''' </summary>
Public Class eaConditionUserDataGrid
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo

#Region "Constructor"
  Public Sub New()
    InitializeComponent()
  End Sub

#End Region

#Region " Public Properties "

  ''' <summary>
  ''' The setter only swaps the field. The old grid stays in Controls and keeps its InitializeRow
  ''' handler, and the new grid gets neither.
  ''' </summary>
  <System.ComponentModel.Browsable(False)> Public Overridable Property DataGrid() As NetAdvantage.Controls.eaConditionDataGrid
    Get
      Return Me.userControlDataGrideaCondition
    End Get
    Set(ByVal Value As NetAdvantage.Controls.eaConditionDataGrid)
      Me.userControlDataGrideaCondition = Value
    End Set
  End Property

  <System.ComponentModel.DefaultValue(true), System.ComponentModel.Description("True= Fill at Startup. False= Not Fill"), System.ComponentModel.Category("Deklarit Work With ")> Public Overridable Property FillAtStartup() As Boolean
    Get
      Return m_FillAtStartup
    End Get
    Set(ByVal Value As Boolean)
      m_FillAtStartup = value
    End Set
  End Property
  ''' <summary>
  ''' The Work With screen sets this to False. Its own FillData then fills the grid once, after it
  ''' has chosen the fill method.
  ''' </summary>
  Private m_FillAtStartup As boolean = true

  <System.ComponentModel.Category("Deklarit Work With "),System.ComponentModel.Browsable(False)> Public Overridable ReadOnly Property DataView() As System.Data.DataView
    Get
      Return Me.DataGrid.DataView
    End Get
  End Property

  <System.ComponentModel.DefaultValue(true), System.ComponentModel.Category("Deklarit Work With ")> Public Overridable Property FillByPage() As Boolean
    Get
      Return Me.DataGrid.FillByPage
    End Get
    Set(ByVal Value As Boolean)
      Me.DataGrid.FillByPage = Value
    End Set
  End Property
  
  <System.ComponentModel.DefaultValue(60), System.ComponentModel.Category("Deklarit Work With ")> Public Overridable Property PageSize() As Integer
    Get
      Return Me.DataGrid.PageSize
    End Get
    Set(ByVal Value As Integer)
      Me.DataGrid.PageSize = Value
    End Set
  End Property
  
  <System.ComponentModel.DefaultValue("Fill"), System.ComponentModel.TypeConverter(GetType(Deklarit.Controls.DeklaritDataGrid.FillMethodsConverter)), System.ComponentModel.Category("Deklarit Work With ")> Public Overridable Property FillMethod() As String
    Get
      Return Me.DataGrid.FillMethod
    End Get
    Set(ByVal Value As String)      
      Me.DataGrid.FillMethod = Value
    End Set
  End Property
  


#End Region

#Region " Public Methods "

'----------------------------------------------------------------------
' Name: eaConditionUserDataGrid_Load
'
' Abstract: The Load event for The eaCondition's User Data Grid
'  
' Inputs: sender,e -> Standard Windows form Load events
'
' Returns: None
'----------------------------------------------------------------------
  Private Sub eaConditionUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)
    ' Skipped in the designer so that opening the form does not try to load data.
    If Not MyBase.DesignMode Then
      If FillAtStartup Then DataGrid.Fill()
    End If
  End Sub

'----------------------------------------------------------------------
' Name: Fill
'
' Abstract:Fill eaCondition's Data by calling the DataGrid's Fill Method
'  
' Inputs: None
'
' Returns: None
'
'----------------------------------------------------------------------

  Public Sub Fill()
    Me.DataGrid.Fill()
  End Sub

'----------------------------------------------------------------------
' Name: eaConditionUserDataGrid_InitializeRow
'
' Abstract: Place Your initializations for the row here
'
' Inputs: sender and RowEvent arguments
'
' Returns: None
'----------------------------------------------------------------------

  Private Sub eaConditionUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

  End Sub

#End Region
 
#Region "Private Properties"

  Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
    Get
      ' -1 means no current row. Callers get Nothing instead of an out-of-range DataView index.
      If Me.DataGrid.CurrentRowIndex = -1 Then
        Return Nothing
      Else
        Return Me.DataView(Me.DataGrid.CurrentRowIndex).Row
      End If
    End Get
  End Property

#End Region

#Region " Property Interfaces "

  Public Property Description() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Description
    Get
      Return m_Description
    End Get
    Set(ByVal Value As String)
      m_Description = Value
    End Set
  End Property
  Private m_Description As String = "Work with eaCondition"

  Public Property Title() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Title
    Get
      Return m_Title
    End Get
    Set(ByVal Value As String)
      m_Title = Value
    End Set
  End Property
  Private m_Title As String = "Work with eaCondition"
#End Region

End Class
End Namespace
