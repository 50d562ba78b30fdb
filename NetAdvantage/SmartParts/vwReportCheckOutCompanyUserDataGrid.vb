' A user control that wraps a data grid showing vwReportCheckOutCompany rows and gives title and
' description text to the composite UI shell through ISmartPartInfo. Its paging, page size,
' parameter and DataView members all forward to the inner grid reached through the DataGrid
' property, so replacing that grid redirects all of them. Outside design mode, the Load handler
' prepares the combo columns and, when FillAtStartup is set, fills the grid once. The public Fill
' method resets the combo value lists before refilling. CreateValueList builds or rebuilds a named
' UltraGrid value list from a DataView, and CurrentDataRow maps the grid's current index to a row
' of the view.
Imports System.ComponentModel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Namespace SmartParts
    Partial Public Class vwReportCheckOutCompanyUserDataGrid
        Inherits System.Windows.Forms.UserControl
        Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo

#Region " Members "

        ''' <summary>
        ''' This is read only by the Load handler, so changing it after the control has loaded has
        ''' no effect on the first fill.
        ''' </summary>
        Private m_FillAtStartup As Boolean = True
        ''' <summary>
        ''' The description and title start with the same text and are returned unchanged through
        ''' the ISmartPartInfo members at the end of the class.
        ''' </summary>
        Private m_Description As String = "Work with vwReportCheckOutCompany"
        Private m_Title As String = "Work with vwReportCheckOutCompany"

#End Region

#Region " Constructor "

        Public Sub New()
            MyBase.New()
            'This call is required by the Windows Form Designer.
            InitializeComponent()
            'Add any initialization after the InitializeComponent() call
        End Sub

#End Region

#Region " Public Properties and Functions "

        ''' <summary>
        ''' DataGrid property. To use if you can declare the datagrid property on the control
        ''' </summary>
        <Browsable(False)> _
        Public Overridable Property DataGrid() As NetAdvantage.Controls.vwReportCheckOutCompanyDataGrid
            Get
                ' The field is created in the designer partial, and DataView, FillByPage, PageSize
                ' and ParameterstrName all reach the grid through this property.
                Return userControlDataGridvwReportCheckOutCompany
            End Get
            Set(ByVal Value As NetAdvantage.Controls.vwReportCheckOutCompanyDataGrid)
                userControlDataGridvwReportCheckOutCompany = Value
            End Set
        End Property

        ''' <summary>
        ''' Fill at startup
        ''' </summary>
        <System.ComponentModel.Description("True= Fill at Startup. False= Not Fill"), Category("Deklarit Work With "), DefaultValue(True)> _
        Public Overridable Property FillAtStartup() As Boolean
            Get
                Return m_FillAtStartup
            End Get
            Set(ByVal Value As Boolean)
                m_FillAtStartup = Value
            End Set
        End Property

        ''' <summary>
        ''' DataView property. Use this to get the datatable or the dataset of 
        ''' </summary>
        <Browsable(False), Category("Deklarit Work With ")> _
        Public Overridable ReadOnly Property DataView() As System.Data.DataView
            Get
                ' This forwards to the inner grid, so reading it while DataGrid is Nothing raises
                ' a NullReferenceException.
                Return Me.DataGrid.DataView
            End Get
        End Property

        ''' <summary>
        ''' If the control must do paging. 
        ''' </summary>
        <Category("Deklarit Work With "), DefaultValue(True)> _
        Public Overridable Property FillByPage() As Boolean
            Get
                Return Me.DataGrid.FillByPage
            End Get
            Set(ByVal Value As Boolean)
                Me.DataGrid.FillByPage = Value
            End Set
        End Property

        ''' <summary>
        ''' DefaultValue(60) only affects whether the designer serializes the value; the page size
        ''' in force is whatever the inner grid holds.
        ''' </summary>
        <Category("Deklarit Work With "), DefaultValue(60)> _
        Public Overridable Property PageSize() As Integer
            Get
                Return Me.DataGrid.PageSize
            End Get
            Set(ByVal Value As Integer)
                Me.DataGrid.PageSize = Value
            End Set
        End Property

        ''' <summary>
        ''' The value lives on the inner grid, so assigning a new DataGrid makes this property
        ''' report that grid's value.
        ''' </summary>
        <Category("DeKlarit Data Provider Parameters")> _
        Public Overridable Property ParameterstrName() As String
            Get
                Return Me.DataGrid.ParameterstrName
            End Get
            Set(ByVal Value As String)
                Me.DataGrid.ParameterstrName = Value
            End Set
        End Property

#End Region

#Region " Load "

        ''' <summary>
        ''' The DesignMode check keeps the designer from filling the grid. True is passed so column
        ''' widths may be set on this first setup only, while Fill passes False.
        ''' </summary>
        Private Sub vwReportCheckOutCompanyUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)
            If Not Me.DesignMode Then
                SetComboBoxColumnProperties(True)
                If FillAtStartup Then
                    Me.DataGrid.Fill()
                End If
            End If
        End Sub

#End Region

#Region " Public Fill "

        ''' <summary>
        ''' This is the public refill entry point. Value lists are reset first so that combo columns
        ''' match the data that the new fill brings.
        ''' </summary>
        Public Sub Fill()
            ' Important. Reset value lists for combos
            SetComboBoxColumnProperties(False)
            Me.DataGrid.Fill()
        End Sub

#End Region

#Region " Set Combo Box Properties "

        Private Sub SetComboBoxColumnProperties(ByVal setColumnsWidth As Boolean)

        End Sub

        ''' <summary>
        ''' Nothing rebuilds an existing list unless its item count differs from dataList.Count. For
        ''' example, 5 items against 7 view rows gives a new 7-item list, while 7 against 7 leaves
        ''' the list untouched even if the contents differ.
        ''' </summary>
        Private Shared Sub CreateValueList(ByVal dataGrid1 As UltraGrid, ByVal valueListName As String, _
            ByVal dataList As System.Data.DataView, ByVal Id As String, ByVal Name As String)

            Dim myValueList As ValueList = Nothing

            ' On a count mismatch the old list is removed and a fresh empty one is added, so the
            ' items are not appended twice.
            If (dataGrid1.DisplayLayout.ValueLists.Exists(valueListName) AndAlso _
                    dataGrid1.DisplayLayout.ValueLists(valueListName).ValueListItems.Count <> dataList.Count) Then
                dataGrid1.DisplayLayout.ValueLists.Remove(valueListName)
                myValueList = dataGrid1.DisplayLayout.ValueLists.Add(valueListName)
            End If

            ' After the remove and re-add above, Exists is True, so this branch only creates lists
            ' that were never there.
            If (Not dataGrid1.DisplayLayout.ValueLists.Exists(valueListName)) Then
                myValueList = dataGrid1.DisplayLayout.ValueLists.Add(valueListName)
            End If

            ' myValueList stays Nothing only when an existing list already had the matching count,
            ' which skips the fill.
            If (Not myValueList Is Nothing) Then
                Dim objDataRowView As DataRowView
                Dim objDataRow As DataRow
                Dim objValueListItem As ValueListItem
                For Each objDataRowView In dataList
                    objDataRow = objDataRowView.Row
                    objValueListItem = New ValueListItem
                    ' Id and Name are column names in dataList. The raw Id value becomes the
                    ' stored value and the Name value's string form becomes the shown text.
                    objValueListItem.DataValue = objDataRow(Id)
                    objValueListItem.DisplayText = objDataRow(Name).ToString()
                    myValueList.ValueListItems.Add(objValueListItem)
                Next
                'Store Datasource
                myValueList.Tag = dataList
            End If

        End Sub

#End Region

#Region " Grid Callback "

        Private Sub vwReportCheckOutCompanyUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

        End Sub

#End Region

#Region " CurrentDataRow "

        ''' <summary>
        ''' A CurrentRowIndex of -1 means no row is current. Any other index is applied to DataView,
        ''' so it counts rows in the view's sorted and filtered order.
        ''' </summary>
        Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
            Get
                If Me.DataGrid.CurrentRowIndex = -1 Then
                    Return Nothing
                Else
                    Return Me.DataView(Me.DataGrid.CurrentRowIndex).Row
                End If
            End Get
        End Property

#End Region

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
