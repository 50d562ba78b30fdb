' Wraps a vwLocation data grid as a composite UI smart part, passing its paging, page size and
' data-provider parameters straight through to the inner grid and exposing that grid's DataView.
' On load the grid is filled unless FillAtStartup is False or the control is in the designer, and
' callers can refill it through Fill. Title and Description come from two fields that start with
' the same text.
#Region " Imports directives "
Imports System.ComponentModel
#End Region

Namespace SmartParts
Public Class vwLocationUserDataGrid
	Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo

	Private m_FillAtStartup As Boolean = True
	Private m_Description As String = "Work with vwLocation"
	Private m_Title As String = "Work with vwLocation"

	Sub New()

	  ' This call is required by the Windows Form Designer.
		InitializeComponent()

	End Sub

  ''' <summary>
  ''' Every other grid-backed member reads through this property, so assigning a different grid
  ''' redirects paging, parameters, DataView and filling to the new instance.
  ''' </summary>
  <Browsable(False)> Public Overridable Property DataGrid() As NetAdvantage.Controls.vwLocationDataGrid
    Get
      Return userControlDataGridvwLocation
    End Get
    Set(ByVal Value As NetAdvantage.Controls.vwLocationDataGrid)
      userControlDataGridvwLocation = Value
    End Set
  End Property

  <Category("Deklarit Work With ")> _
  <DefaultValue(True)> _
  <System.ComponentModel.Description("True= Fill at Startup. False= Not Fill")> _
  Public Overridable Property FillAtStartup() As Boolean
    Get
      Return Me.m_FillAtStartup
    End Get
    Set(ByVal Value As Boolean)
      Me.m_FillAtStartup = Value
    End Set
  End Property

  <Category("Deklarit Work With "), Browsable(False)> Public Overridable ReadOnly Property DataView() As System.Data.DataView
    Get
      Return DataGrid.DataView
    End Get
  End Property

  <Category("Deklarit Work With "), DefaultValue(True)>  Public Overridable Property FillByPage() As Boolean
    Get
      Return DataGrid.FillByPage
    End Get
    Set(ByVal Value As Boolean)
      DataGrid.FillByPage = Value
    End Set
  End Property

  <Category("Deklarit Work With "), DefaultValue(60)> Public Overridable Property PageSize() As Integer
    Get
      Return DataGrid.PageSize
    End Get
    Set(ByVal Value As Integer)
      DataGrid.PageSize = Value
    End Set
  End Property


  ''' <summary>
  ''' Both data-provider parameters are held only by the inner grid; this control keeps no copy, so
  ''' replacing DataGrid discards values already set.
  ''' </summary>
  <Category("DeKlarit Data Provider Parameters")> _
  Public Overridable Property ParameterintSiteID() As Integer
    Get
      Return DataGrid.ParameterintSiteID
    End Get
    Set(ByVal Value As Integer)
      DataGrid.ParameterintSiteID = Value
    End Set
  End Property


  <Category("DeKlarit Data Provider Parameters")> _
  Public Overridable Property ParameterstrLocationName() As String
    Get
      Return DataGrid.ParameterstrLocationName
    End Get
    Set(ByVal Value As String)
      DataGrid.ParameterstrLocationName = Value
    End Set
  End Property


    Private Sub vwLocationUserDataGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
      ' The DesignMode check keeps the designer from running a data fill while the control is
      ' placed on a form.
      If Not Me.DesignMode Then
        If Me.FillAtStartup Then
          DataGrid.Fill()
        End If
      End If
    End Sub

    Public Sub Fill()
      DataGrid.Fill()
    End Sub

    Private Sub vwLocationUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
    End Sub

		Private ReadOnly Property CurrentDataRow() As DataRow
			Get
				' An index of -1 means no current row. Otherwise the index is read from the
				' DataView, so index 2 returns the third row in view order, which can differ from
				' the table's third row when the view sorts or filters.
				If DataGrid.CurrentRowIndex = - 1 Then
					Return Nothing
				Else
					Return DataView.Item(DataGrid.CurrentRowIndex).Row
				End If
			End Get
		End Property


	Public Property Description() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Description
		Get
			Return m_Description
		End Get
		Set (ByVal Value As String)
			m_Description = Value
		End Set
	End Property

	Public Property Title() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Title
		Get
			Return m_Title
		End Get
		Set (ByVal Value As String)
			m_Title = Value
		End Set
	End Property

End Class
End Namespace
