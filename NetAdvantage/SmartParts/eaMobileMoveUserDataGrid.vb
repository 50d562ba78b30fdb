' Wraps an eaMobileMove grid in a user control that CompositeUI can host as a smart part. The
' control keeps no paging or fill settings of its own: FillByPage, PageSize, FillMethod and
' DataView all read and write the inner grid. On Load, outside the designer, it fills the grid
' only when FillAtStartup is True. Title and Description give the host its caption text.
Imports Deklarit.Controls.DeklaritDataGrid

Namespace SmartParts
Partial Public Class eaMobileMoveUserDataGrid
		Inherits System.Windows.Forms.UserControl
		Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo

		Public Sub New()
			InitializeComponent()
		End Sub

#Region "Properties components binding"

		''' <summary>
		''' Every forwarding property below reads through this getter. Replacing the grid with the
		''' setter therefore changes where paging, fill method and DataView come from.
		''' </summary>
		<System.ComponentModel.Browsable(False)> _
				Public Overridable Property DataGrid() As NetAdvantage.Controls.eaMobileMoveDataGrid
			Get
				Return userControlDataGrideaMobileMove
			End Get
			Set(ByVal Value As NetAdvantage.Controls.eaMobileMoveDataGrid)
				userControlDataGrideaMobileMove = Value
			End Set
		End Property


		''' <summary>
		''' Only the Load handler reads this flag, so changing it after the control has loaded has
		''' no effect.
		''' </summary>
		Private m_FillAtStartup As Boolean = True
		<System.ComponentModel.Category("Deklarit Work With "), _
		 System.ComponentModel.Description("True= Fill at Startup. False= Not Fill"), _
		 System.ComponentModel.DefaultValue(True)> _
		Public Overridable Property FillAtStartup() As Boolean
			Get
				Return m_FillAtStartup
			End Get
			Set(ByVal Value As Boolean)
				m_FillAtStartup = Value
			End Set
		End Property

		<System.ComponentModel.Browsable(False), _
		System.ComponentModel.Category("Deklarit Work With ")> _
		Public Overridable ReadOnly Property DataView() As System.Data.DataView
			Get
				Return DataGrid.DataView
			End Get
		End Property


		''' <summary>
		''' There is no backing field; the value lives on the grid. DefaultValue only tells the
		''' designer which value to leave out of serialization, it does not set the value.
		''' </summary>
		<System.ComponentModel.Category("Deklarit Work With "), _
		 System.ComponentModel.DefaultValue(True)> _
		Public Overridable Property FillByPage() As Boolean
			Get
				Return DataGrid.FillByPage
			End Get
			Set(ByVal Value As Boolean)
				DataGrid.FillByPage() = Value
			End Set
		End Property

		<System.ComponentModel.Category("Deklarit Work With "), _
		 System.ComponentModel.DefaultValue(60)> _
		Public Overridable Property PageSize() As Integer
			Get
				Return DataGrid.PageSize
			End Get
			Set(ByVal Value As Integer)
				DataGrid.PageSize = Value
			End Set
		End Property

		''' <summary>
		''' The string goes to the grid unchanged. The type converter only shapes how the designer
		''' offers the choice.
		''' </summary>
		<System.ComponentModel.Category("Deklarit Work With "), _
		 System.ComponentModel.DefaultValue("Fill"), _
		 System.ComponentModel.TypeConverter(GetType(FillMethodsConverter))> _
		Public Overridable Property FillMethod() As String
			Get
				Return DataGrid.FillMethod
			End Get
			Set(ByVal Value As String)
				DataGrid.FillMethod() = Value
			End Set
		End Property

#End Region

#Region "Events WorkWith"


		Private Sub eaMobileMoveUserDataGrid_Load(ByVal sender As Object, ByVal e As EventArgs)
			' Keeps the designer from running a data fill while the control sits on a design
			' surface.
			If Not DesignMode Then
				If FillAtStartup Then
					DataGrid.Fill()
				End If
			End If
		End Sub

		''' <summary>
		''' Fills the grid without regard to FillAtStartup, so callers use it to load or reload on
		''' demand.
		''' </summary>
		Public Sub Fill()
			DataGrid.Fill()
		End Sub


#End Region

#Region "Events Grid"

		Private Sub eaMobileMoveUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
		End Sub

#End Region

#Region "Methods Not Implemented Yet"

        Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
            Get
                ' A CurrentRowIndex of -1 means the grid has no current row, so Nothing is
                ' returned instead of indexing the view.
                If DataGrid.CurrentRowIndex = -1 Then
                    Return Nothing
                Else
                    ' The index is applied to the DataView, so it follows the view's current
                    ' order. For example, index 2 gives the third row as the view shows it.
                    Return DataView(DataGrid.CurrentRowIndex).Row
                End If
            End Get
        End Property


#End Region

#Region "ISmartPartInfo properties"

        ''' <summary>
        ''' These defaults serve as the smart-part caption until a host assigns new values.
        ''' </summary>
        Private m_Description As String = "Work with eaMobileMove"
        Private m_Title As String = "Work with eaMobileMove"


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

	End Class
End Namespace
