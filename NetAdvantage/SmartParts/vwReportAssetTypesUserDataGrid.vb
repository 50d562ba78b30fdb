' Wraps an asset-types data grid control in a user control that can be hosted as a smart part. Its
' designer properties for paging, page size and the supplier-name parameter read and write
' straight through to the inner grid. On load it fills the grid once, unless FillAtStartup is off
' or the control is in design mode, and Fill lets callers refill it later. Title and Description
' supply the ISmartPartInfo text and both start with the same caption.
Option Explicit On 

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Windows.Forms
Imports System.Drawing
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports DeKlarit.Win.Helper
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.CompositeUI

Namespace SmartParts

    Public Class vwReportAssetTypesUserDataGrid
        Implements ISmartPartInfo

        Public Sub New()
            MyBase.New()

            'This call is required by the Windows Form Designer.
            InitializeComponent()

            'Add any initialization after the InitializeComponent() call
        End Sub

#Region " Properties "

        ''' <summary>
        ''' Defaults to True, so data loads automatically. Set it to False before load to defer
        ''' filling until Fill is called.
        ''' </summary>
        Private m_FillAtStartup As Boolean = True

		<Browsable(False)> _
        Public Overridable Property DataGrid() As Controls.vwReportAssetTypesDataGrid
            Get
                ' Returns the designer-created inner grid. Every delegating member below goes
                ' through this property, so assigning a new grid redirects all of them.
                DataGrid = userControlDataGridvwReportAssetTypes
            End Get
            Set(ByVal Value As Controls.vwReportAssetTypesDataGrid)
                userControlDataGridvwReportAssetTypes = Value
            End Set
        End Property

		<Category("Deklarit Work With "), Description("True= Fill at Startup. False= Not Fill"), DefaultValue(True)> _
        Public Overridable Property FillAtStartup() As Boolean
            Get
                FillAtStartup = m_FillAtStartup
            End Get
            Set(ByVal Value As Boolean)
                m_FillAtStartup = Value
            End Set
        End Property

		<Browsable(False), Category("Deklarit Work With ")> _
        Public Overridable ReadOnly Property DataView() As DataView
            Get
                ' Read-only pass-through to the inner grid's view. CurrentDataRow indexes into
                ' this view.
                DataView = DataGrid.DataView
            End Get
        End Property

		<Category("Deklarit Work With "), DefaultValue(True)> _
        Public Overridable Property FillByPage() As Boolean
            Get
                FillByPage = DataGrid.FillByPage
            End Get
            Set(ByVal Value As Boolean)
                DataGrid.FillByPage = Value
            End Set
        End Property

		''' <summary>
		''' No local value is stored; the grid holds it, so the DefaultValue of 60 only guides
		''' designer serialization.
		''' </summary>
		<Category("Deklarit Work With "), DefaultValue(60)> _
        Public Overridable Property PageSize() As Integer
            Get
                PageSize = DataGrid.PageSize
            End Get
            Set(ByVal Value As Integer)
                DataGrid.PageSize = Value
            End Set
        End Property

		<Category("DeKlarit Data Provider Parameters")> _
		Public Overridable Property ParameterstrSupplierName() As String
            Get
				' Pass-through to the grid's supplier-name parameter; no local copy is kept.
				Return DataGrid.ParameterstrSupplierName
            End Get
            Set(ByVal Value As String)
				DataGrid.ParameterstrSupplierName = Value
            End Set
        End Property

#End Region

#Region " Methods / Events "

        Private Sub vwReportAssetTypesUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)
            ' The DesignMode check keeps the data fetch from running while the control is shown in
            ' the designer.
            If (Not Me.DesignMode) Then
                If FillAtStartup Then
                    DataGrid.Fill()
                End If
            End If
        End Sub

        Public Sub Fill()
            ' Refills on demand whatever FillAtStartup is set to.
            DataGrid.Fill()
        End Sub

        Private Sub vwReportAssetTypesUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

        End Sub

        Private ReadOnly Property CurrentDataRow() As DataRow
            Get
                ' A current index of -1 means no row is selected, so Nothing is returned instead
                ' of indexing the view. Otherwise, index 3 yields the DataRow behind the fourth
                ' view entry.
                If DataGrid.CurrentRowIndex = -1 Then
                    Return Nothing
                End If
                Return Me.DataView.Item(DataGrid.CurrentRowIndex).Row
            End Get
        End Property

#End Region

#Region " ISmartPartInfo Members "

        ''' <summary>
        ''' The backing fields for ISmartPartInfo both start with the same caption and can be
        ''' changed separately through Title and Description.
        ''' </summary>
        Dim m_Description As String = "Work with vwAssetTypes"

		<Category("Deklarit Work With ")> _
		Public Property Description() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Description
            Get
                Return m_Description
            End Get
            Set(ByVal Value As String)
                m_Description = Value
            End Set
        End Property

        Dim m_Title As String = "Work with vwAssetTypes"

		<Category("Deklarit Work With ")> _
		Public Property Title() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Title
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
