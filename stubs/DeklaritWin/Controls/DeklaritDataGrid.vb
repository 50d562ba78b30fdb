' Stand-in for the generator vendor's data grid (Deklarit.Controls.DeklaritDataGrid): the grid that
' the lists' own data grids are, on the Infragistics stand-in's UltraGrid, and the designer's list of
' fill methods for a grid's FillMethod property. Fill loads a new data set through the subclass (the
' list's own grid, which knows its adapter, fill methods and parameters) and shows its root table:
' all rows, or by page (PageSize rows, the next page once the last loaded row becomes active, up to
' the subclass's record count).
Imports System.ComponentModel

Namespace Deklarit.Controls

    Public Class DeklaritDataGrid
        Inherits Infragistics.Win.UltraWinGrid.UltraGrid

        Private m_FillMethod As String = "Fill"
        Private m_FillByPage As Boolean = True
        Private m_PageSize As Integer = 60
        Private m_FillAtStartup As Boolean = True
        Private m_GridLoading As Boolean
        Private m_DataSet As DataSet
        Private m_DataView As DataView
        Private m_Paged As Boolean
        Private m_RecordCount As Integer

        Public Sub New()
            MyBase.New()
            AddHandler AfterRowActivate, AddressOf LoadNextPageAtEnd
        End Sub

        ''' <summary>"Fill" (all rows) or the name of one of the subclass's fill methods.</summary>
        <DefaultValue("Fill"), TypeConverter(GetType(FillMethodsConverter))>
        Public Property FillMethod() As String
            Get
                Return m_FillMethod
            End Get
            Set(ByVal value As String)
                m_FillMethod = If(String.IsNullOrEmpty(value), "Fill", value)
            End Set
        End Property

        ''' <summary>True: Fill loads the rows a page at a time.</summary>
        <DefaultValue(True)>
        Public Property FillByPage() As Boolean
            Get
                Return m_FillByPage
            End Get
            Set(ByVal value As Boolean)
                m_FillByPage = value
            End Set
        End Property

        <DefaultValue(60)>
        Public Property PageSize() As Integer
            Get
                Return m_PageSize
            End Get
            Set(ByVal value As Integer)
                m_PageSize = value
            End Set
        End Property

        ''' <summary>True: the grid fills itself when it is first shown.</summary>
        <DefaultValue(True)>
        Public Property FillAtStartup() As Boolean
            Get
                Return m_FillAtStartup
            End Get
            Set(ByVal value As Boolean)
                m_FillAtStartup = value
            End Set
        End Property

        ''' <summary>True while Fill loads and binds the rows.</summary>
        <Browsable(False)>
        Public ReadOnly Property GridLoading() As Boolean
            Get
                Return m_GridLoading
            End Get
        End Property

        ''' <summary>The rows shown, in the grid's order (Nothing before the first Fill).</summary>
        <Browsable(False)>
        Public ReadOnly Property DataView() As DataView
            Get
                Return m_DataView
            End Get
        End Property

        ''' <summary>The index in DataView of the active row, -1 when there is none.</summary>
        <Browsable(False)>
        Public ReadOnly Property CurrentRowIndex() As Integer
            Get
                If m_DataView Is Nothing OrElse ActiveRow Is Nothing Then Return -1
                Return ActiveRow.Index
            End Get
        End Property

        ''' <summary>A new, empty data set of the grid's component.</summary>
        Protected Overridable Function CreateDataSet() As DataSet
            Throw New NotSupportedException(Me.GetType().FullName & " names no data set.")
        End Function

        ''' <summary>Loads rows by FillMethod and the grid's parameters: all of them when maxRows is
        ''' negative, else maxRows rows from startRow (a fill method with no paged form loads all).</summary>
        Protected Overridable Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
        End Sub

        ''' <summary>How many rows FillMethod and the grid's parameters give; -1 when unknown (then
        ''' the grid loads all rows at once).</summary>
        Protected Overridable Function GetRecordCount() As Integer
            Return -1
        End Function

        ''' <summary>Loads the rows again (the first page when FillByPage) and shows them.</summary>
        Public Sub Fill()
            m_GridLoading = True
            Try
                Dim ds As DataSet = CreateDataSet()
                m_Paged = False
                If m_FillByPage AndAlso m_PageSize > 0 Then
                    m_RecordCount = GetRecordCount()
                    m_Paged = m_RecordCount >= 0
                End If
                FillData(ds, 0, If(m_Paged, m_PageSize, -1))
                m_DataSet = ds
                m_DataView = New DataView(Deklarit.Practices.CompositeUI.DataSetUtil.GetRootTable(ds))
                SetDataBinding(m_DataView, "")
            Finally
                m_GridLoading = False
            End Try
        End Sub

        ''' <summary>With paging, reaching the last loaded row loads the next page.</summary>
        Private Sub LoadNextPageAtEnd(ByVal sender As Object, ByVal e As EventArgs)
            If m_GridLoading OrElse Not m_Paged OrElse m_DataView Is Nothing Then Return
            Dim loaded As Integer = m_DataView.Table.Rows.Count
            If loaded >= m_RecordCount OrElse CurrentRowIndex <> m_DataView.Count - 1 Then Return
            m_GridLoading = True
            Try
                FillData(m_DataSet, loaded, m_PageSize)
            Finally
                m_GridLoading = False
            End Try
            If m_DataView.Table.Rows.Count = loaded Then m_Paged = False
        End Sub

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            If m_FillAtStartup AndAlso Not DesignMode Then Fill()
        End Sub

        ''' <summary>Offers as FillMethod values "Fill" and the names of the public Fill... methods of
        ''' the edited object and of its DataGrid.</summary>
        Public Class FillMethodsConverter
            Inherits StringConverter

            Public Overrides Function GetStandardValuesSupported(ByVal context As ITypeDescriptorContext) As Boolean
                Return True
            End Function

            Public Overrides Function GetStandardValues(ByVal context As ITypeDescriptorContext) As StandardValuesCollection
                Dim names As New List(Of String)
                names.Add("Fill")
                If context IsNot Nothing AndAlso context.Instance IsNot Nothing Then
                    AddFillMethods(context.Instance.GetType(), names)
                    Dim gridProperty As Reflection.PropertyInfo = context.Instance.GetType().GetProperty("DataGrid", Type.EmptyTypes)
                    If gridProperty IsNot Nothing Then AddFillMethods(gridProperty.PropertyType, names)
                End If
                Return New StandardValuesCollection(names)
            End Function

            Private Shared Sub AddFillMethods(ByVal type As Type, ByVal names As List(Of String))
                For Each method As Reflection.MethodInfo In type.GetMethods(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
                    If method.Name.StartsWith("Fill", StringComparison.Ordinal) AndAlso Not method.IsSpecialName AndAlso Not names.Contains(method.Name) Then names.Add(method.Name)
                Next
            End Sub
        End Class

    End Class

End Namespace
