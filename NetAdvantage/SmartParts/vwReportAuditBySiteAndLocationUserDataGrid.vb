' Hosts a vwReportAuditBySiteAndLocation grid control as a composite UI smart part. Its paging and
' data provider parameter properties are not stored here; each one is passed straight through to
' the inner grid. The grid is filled either by the load handler, when it runs outside design mode
' and FillAtStartup is true, or later through the public Fill method. Set the site and location
' name parameters before either fill so they are already in place on the inner grid. Title and
' Description supply the text shown by the ISmartPartInfo host.
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports ZenlaRixBusinessFramework
Imports ZenlaRixBusinessFramework.BusinessLayer
Imports Deklarit.Resources
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace SmartParts
Public Class vwReportAuditBySiteAndLocationUserDataGrid
    Inherits System.Windows.Forms.UserControl
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo

#Region "Constructors"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub
#End Region

#Region "Methods"

    <Browsable(False), _
    CategoryAttribute("Deklarit Work With ")> _
    Public Overridable ReadOnly Property DataView() As System.Data.DataView
        Get
            ' The view comes from the inner grid, so it holds whatever rows the last fill loaded.
            ' CurrentDataRow indexes into this view.
            Return DataGrid.DataView
        End Get
    End Property

#End Region

#Region "Variables"


    ''' <summary>
    ''' Starts at True, matching the DefaultValue attribute on FillAtStartup.
    ''' </summary>
    Private m_FillAtStartup As Boolean = True

    Private m_Description As String = "Work with vwReportAuditBySiteAndLocation"
    Private m_Title As String = "Work with vwReportAuditBySiteAndLocation"

#End Region

#Region "Properties"


    <Browsable(False)> _
    Public Overridable Property DataGrid() As NetAdvantage.Controls.vwReportAuditBySiteAndLocationDataGrid
		Get
			' The paging and parameter properties below all read and write this instance, so
			' replacing it leaves any values set on the previous grid behind.
			Return userControlDataGridvwReportAuditBySiteAndLocation
		End Get
		Set(ByVal Value As NetAdvantage.Controls.vwReportAuditBySiteAndLocationDataGrid)
			userControlDataGridvwReportAuditBySiteAndLocation = Value
		End Set
	End Property


    <DefaultValue(True)> _
    <CategoryAttribute("Deklarit Work With ")> _
    <DescriptionAttribute("True= Fill at Startup. False= Not Fill")> _
    Public Overridable Property FillAtStartup() As Boolean
        Get
            Return m_FillAtStartup
        End Get
        Set(ByVal Value As Boolean)
            m_FillAtStartup = Value
        End Set
    End Property

    <CategoryAttribute("Deklarit Work With "), _
    DefaultValueAttribute(True)> _
    Public Overridable Property FillByPage() As Boolean
        Get
            ' There is no local copy; the value lives only on the inner grid.
            Return DataGrid.FillByPage
        End Get
        Set(ByVal Value As Boolean)
            DataGrid.FillByPage = Value
        End Set
    End Property

    <CategoryAttribute("Deklarit Work With "), _
    DefaultValueAttribute(60)> _
    Public Overridable Property PageSize() As Integer
        Get
            Return DataGrid.PageSize
        End Get
        Set(ByVal Value As Integer)
            DataGrid.PageSize = Value
        End Set
    End Property

    <CategoryAttribute("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterstrLocationName() As String
        Get
            ' The site and location name parameters are kept on the inner grid, which performs the
            ' fill.
            Return DataGrid.ParameterstrLocationName
        End Get
        Set(ByVal Value As String)
                DataGrid.ParameterstrLocationName = Value
        End Set
    End Property

    <CategoryAttribute("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterstrSiteName() As String
        Get
            Return DataGrid.ParameterstrSiteName
        End Get
        Set(ByVal Value As String)
                DataGrid.ParameterstrSiteName = Value
        End Set
    End Property


#End Region

#Region "Events"

    Private Sub vwReportAuditBySiteAndLocationUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)


		' Skips column setup and filling in the designer, so designing a form does not pull data.
		If Not Me.DesignMode Then

            ' The load path passes True, while Fill passes False for the same setup step.
            SetComboBoxColumnProperties(True)

            ' With FillAtStartup set to False, nothing loads until the public Fill is called.
            If FillAtStartup Then DataGrid.Fill()

		End If

	End Sub

	''' <summary>
	''' Refills on demand, whatever the FillAtStartup setting.
	''' </summary>
	Public Sub Fill()

		SetComboBoxColumnProperties(False)
		DataGrid.Fill()

	End Sub

	Private Sub SetComboBoxColumnProperties(ByVal setColumnsWidth As Boolean)

	End Sub

	''' <summary>
	''' Builds a named value list on the grid layout from dataList, pairing the Id column value with
	''' the Name column text in each row. It only adds items when it has just created the list.
	''' </summary>
	Private Shared Sub CreateValueList(ByVal dataGrid1 As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal valueListName As String, ByVal dataList As System.Data.DataView, ByVal Id As String, ByVal Name As String)

		Dim vl As Infragistics.Win.ValueList = Nothing
		Dim dataRowView As DataRowView
		Dim dataRow As DataRow
		Dim vli As Infragistics.Win.ValueListItem

		' For example, a stored list with 5 items and a dataList with 7 rows is removed and
		' recreated empty, then gets 7 items. When the counts match, vl stays Nothing and the
		' existing items are kept as they are.
		If dataGrid1.DisplayLayout.ValueLists.Exists(valueListName) AndAlso _
		 dataGrid1.DisplayLayout.ValueLists(valueListName).ValueListItems.Count <> dataList.Count Then
			' Need to recreate values list
			dataGrid1.DisplayLayout.ValueLists.Remove(valueListName)
			vl = dataGrid1.DisplayLayout.ValueLists.Add(valueListName)
		End If

		' After a recreate the list already exists, so this second Add is skipped.
		If (Not dataGrid1.DisplayLayout.ValueLists.Exists(valueListName)) Then
			vl = dataGrid1.DisplayLayout.ValueLists.Add(valueListName)
		End If

		If Not (vl Is Nothing) Then

			For Each dataRowView In dataList
				dataRow = dataRowView.Row
				vli = New Infragistics.Win.ValueListItem
				' DataValue holds the key stored in the cell, and DisplayText holds the text the
				' cell shows for it.
				vli.DataValue = dataRow(Id)
				vli.DisplayText = dataRow(Name).ToString()
				vl.ValueListItems.Add(vli)
			Next
			' Put a reference to the table used
			vl.Tag = dataList
		End If

	End Sub

	Private Sub vwReportAuditBySiteAndLocationUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
		
	End Sub

	Private ReadOnly Property CurrentDataRow() As DataRow
		Get
			' -1 means there is no current row, so this returns Nothing instead of indexing out of
			' range.
			If DataGrid.CurrentRowIndex = -1 Then
				Return Nothing
			Else
				Return Me.DataView(DataGrid.CurrentRowIndex).Row
			End If
		End Get
	End Property

#End Region

#Region "ISmartPartInfo Members"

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
