' Wraps a vwCommsLocationDataGrid, fills it when the control loads unless FillAtStartup is False
' or it is in design mode, and forwards FillByPage, PageSize and DataView to the inner grid. Its
' own Title and Description are plain stored strings for ISmartPartInfo. The hosting control calls
' Fill and then reads DataView to reach the loaded table.
Option Explicit On 

Imports Infragistics.Win.UltraWinGrid
Imports System.Windows.Forms
Imports System.ComponentModel
Imports Deklarit.Win.WorkItemTypeExtender
Imports System.Data.Common

Namespace SmartParts

    Public Class vwCommsLocationUserDataGrid
        Inherits System.Windows.Forms.UserControl
        Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo

        ''' <summary>
        ''' Defaults to True, so data loads as soon as the control is shown.
        ''' </summary>
        Private m_FillAtStartup As Boolean = True
        Private m_Description As String = "Work with vwCommsLocation"
        Private m_Title As String = "Work with vwCommsLocation"

        Public Sub New()
            MyBase.New()
            InitializeComponent()
        End Sub

#Region "Properties"


		''' <summary>
		''' Setter replaces the inner grid field, so every forwarding property acts on whichever
		''' grid is currently assigned; it is hidden from the property browser.
		''' </summary>
		<Browsable(False)> Public Overridable Property DataGrid() As NetAdvantage.Controls.vwCommsLocationDataGrid
			Get
				Return userControlDataGridvwCommsLocation
			End Get
			Set(ByVal Value As NetAdvantage.Controls.vwCommsLocationDataGrid)
				userControlDataGridvwCommsLocation = Value
			End Set
		End Property


        <Category("Deklarit Work With "), Description("True= Fill at Startup. False= Not Fill"), DefaultValue(True)> Public Overridable Property FillAtStartup() As Boolean
            Get
                Return m_FillAtStartup
            End Get
            Set(ByVal Value As Boolean)
                m_FillAtStartup = Value
            End Set
        End Property
        <Category("Deklarit Work With "), Browsable(False)> Public Overridable ReadOnly Property DataView() As System.Data.DataView
            Get
                Return DataGrid.DataView
            End Get
        End Property

        ''' <summary>
        ''' No local state: the value lives in the inner grid, and DefaultValue only affects what
        ''' the designer serializes.
        ''' </summary>
        <Category("Deklarit Work With "), DefaultValue(True)> Public Overridable Property FillByPage() As Boolean
            Get
                Return DataGrid.FillByPage
            End Get
            Set(ByVal Value As Boolean)
                DataGrid.FillByPage = Value
            End Set
        End Property

        ''' <summary>
        ''' Forwarded to the inner grid; 60 is the designer default, not a value this class
        ''' enforces.
        ''' </summary>
        <Category("Deklarit Work With "), DefaultValue(60)> Public Overridable Property PageSize() As Integer
            Get
                Return DataGrid.PageSize
            End Get
            Set(ByVal Value As Integer)
                DataGrid.PageSize = Value
            End Set
        End Property

#End Region

        ''' <summary>
        ''' The DesignMode check keeps the designer from querying data.
        ''' </summary>
        Private Sub vwCommsLocationUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)
            If Not Me.DesignMode Then
                If Me.FillAtStartup Then
                    DataGrid.Fill()
                End If
            End If
        End Sub

        ''' <summary>
        ''' Fills unconditionally, ignoring FillAtStartup; used by the hosting control for every
        ''' reload.
        ''' </summary>
        Public Sub Fill()
            DataGrid.Fill()
        End Sub

        Private Sub vwCommsLocationUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

        End Sub

        ''' <summary>
        ''' Maps the grid's current index into the DataView; -1 means no current row and returns
        ''' Nothing.
        ''' </summary>
        Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
            Get
                If DataGrid.CurrentRowIndex = -1 Then
                    Return Nothing
                End If
                Return DataView(DataGrid.CurrentRowIndex).Row

            End Get
        End Property

        ''' <summary>
        ''' Title and Description both start as "Work with vwCommsLocation" and change only when
        ''' set.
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
