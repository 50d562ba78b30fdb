' Wraps a vwReportMaintenaceByAssetDataGrid control and passes its paging, page size, asset-number
' parameter and data view through as this class's own properties, so callers and the designer
' configure the inner grid through this wrapper. Data is loaded by Fill, or by the Load handler
' when FillAtStartup is true and the control is not in design mode. It also implements
' ISmartPartInfo with a title and description that can be set.
Option Strict Off

Imports System
Imports System.Data
Imports System.ComponentModel
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports NetAdvantage.Controls
Imports DeKlarit.Win
Imports Infragistics.Win

Namespace SmartParts


    Partial Public Class vwReportMaintenaceByAssetUserDataGrid
        Implements ISmartPartInfo

        Public Sub New()
            MyBase.New()

            'This call is required by the Windows Form Designer.
            InitializeComponent()

            'Add any initialization after the InitializeComponent() call

        End Sub

		''' <summary>
		''' At run time this fills the inner grid only when FillAtStartup is true. In the designer
		''' it never queries data.
		''' </summary>
		Private Sub vwReportMaintenaceByAssetUserDataGrid_Load(ByVal sender As Object, ByVal e As EventArgs)
			If Not Me.DesignMode Then
				If Me.FillAtStartup Then
					Me.DataGrid.Fill()
				End If
			End If
		End Sub

		Public Sub Fill()
			Me.DataGrid.Fill()
		End Sub


		Private Sub vwReportMaintenaceByAssetUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
		End Sub


#Region " PROPERTIES"

		''' <summary>
		''' Every pass-through property below dereferences this control, so it must not be Nothing
		''' when they are read or set.
		''' </summary>
		<Browsable(False)> Public Overridable Property DataGrid() As NetAdvantage.Controls.vwReportMaintenaceByAssetDataGrid
			Get
				Return Me.userControlDataGridvwReportMaintenaceByAsset
			End Get
			Set(ByVal myvwReportMaintenaceByAssetDataGrid As NetAdvantage.Controls.vwReportMaintenaceByAssetDataGrid)
				Me.userControlDataGridvwReportMaintenaceByAsset = myvwReportMaintenaceByAssetDataGrid
			End Set
		End Property

		''' <summary>
		''' The getter and setter only store the flag. It has an effect only when the Load handler
		''' runs.
		''' </summary>
		<Category("Deklarit Work With "), DefaultValue(True), Description("True= Fill at Startup. False= Not Fill")> Public Overridable Property FillAtStartup() As Boolean
			Get
				Return m_FillAtStartup
			End Get
			Set(ByVal Value As Boolean)
				m_FillAtStartup = Value
			End Set
		End Property
		''' <summary>
		''' Starts True to match DefaultValue(True), so the designer treats an unchanged value as
		''' the default and does not serialize it.
		''' </summary>
		Private m_FillAtStartup As Boolean = True

		<Browsable(False), Category("Deklarit Work With ")> Public Overridable ReadOnly Property DataView() As System.Data.DataView
			Get
				Return Me.DataGrid.DataView
			End Get
		End Property

		''' <summary>
		''' DefaultValue only drives designer serialization and reset. The real value always comes
		''' from the inner grid.
		''' </summary>
		<Category("Deklarit Work With "), DefaultValue(True)> Public Overridable Property FillByPage() As Boolean
			Get
				Return Me.DataGrid.FillByPage
			End Get
			Set(ByVal Value As Boolean)
				Me.DataGrid.FillByPage = Value
			End Set
		End Property

		''' <summary>
		''' As with FillByPage, the 60 here is a designer default only. The effective page size is
		''' whatever the inner grid holds.
		''' </summary>
		<Category("Deklarit Work With "), DefaultValue(60)> Public Overridable Property PageSize() As Integer
			Get
				Return Me.DataGrid.PageSize
			End Get
			Set(ByVal Value As Integer)
				Me.DataGrid.PageSize = Value
			End Set
		End Property

#Region " PROPERTIES "

        <Category("DeKlarit Data Provider Parameters")> _
        Public Overridable Property ParameterstrAssetNo() As String
            Get
                Return Me.DataGrid.ParameterstrAssetNo
            End Get
            Set(ByVal Value As String)
                Me.DataGrid.ParameterstrAssetNo = Value
            End Set
        End Property

#End Region

#End Region
#Region " SMARTPART INTERFACE "

        ''' <summary>
        ''' Title and description start identical, and each can then be changed on its own through
        ''' its setter.
        ''' </summary>
        Private m_Description As String = "Work with vwReportMaintenaceByAsset"
        Private m_Title As String = "Work with vwReportMaintenaceByAsset"

        Public Property Description() As String Implements ISmartPartInfo.Description
            Get
                Return m_Description
            End Get
            Set(ByVal Value As String)
                m_Description = Value
            End Set
        End Property
        Public Property Title() As String Implements ISmartPartInfo.Title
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
