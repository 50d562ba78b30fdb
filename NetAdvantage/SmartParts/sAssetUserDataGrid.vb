' Hosts an asset data grid as a composite UI smart part and forwards all of its data settings and
' provider parameters to the inner grid returned by DataGrid, so that grid holds the state. The
' control itself keeps only the startup flag and the title and description it reports through
' ISmartPartInfo. Outside design mode it fills the grid once at startup when FillAtStartup is set.
' Otherwise callers fill it through Fill. CurrentDataRow maps the grid's current row index back to
' a row of the grid's DataView.
Imports System.ComponentModel
Imports Microsoft.Practices.CompositeUI.SmartParts

Namespace SmartParts
    Public Class sAssetUserDataGrid
        Implements ISmartPartInfo

        Public Sub New()
            MyBase.New()

            'El Diseñador de Windows Forms requiere esta llamada.
            InitializeComponent()

            'Agregar cualquier inicialización después del Llamado a InitializeComponent()
        End Sub

        ''' <summary>
        ''' Every forwarding property below reads this inner grid, so assigning Nothing here makes
        ''' them, and Fill, throw a NullReferenceException. It is hidden from the property grid
        ''' because the designer wires it.
        ''' </summary>
        <Browsable(False)> _
        Public Overridable Property DataGrid() As NetAdvantage.Controls.sAssetDataGrid
            Get
                Return userControlDataGridsAsset
            End Get
            Set(ByVal Value As NetAdvantage.Controls.sAssetDataGrid)
                userControlDataGridsAsset = Value
            End Set
        End Property

        ''' <summary>
        ''' Starts as True to match its DefaultValue, so the designer writes it to code only when it
        ''' is set to False.
        ''' </summary>
        <DefaultValue(True), _
         Description("True= Fill at Startup. False= Not Fill"), _
         Category("Deklarit Work With ")> _
        Public Overridable Property FillAtStartup() As Boolean = True

        ''' <summary>
        ''' Exposes the inner grid's view, and CurrentDataRow indexes into it. It is not browsable
        ''' because it is runtime data, not a design setting.
        ''' </summary>
        <Browsable(False), _
        Category("Deklarit Work With ")> _
        Public Overridable ReadOnly Property DataView() As System.Data.DataView
            Get
                Return Me.DataGrid.DataView
            End Get
        End Property

        ''' <summary>
        ''' The DefaultValue attribute here only tells the designer when to skip serializing. The
        ''' real value always comes from the inner grid, so it matches only if the grid also
        ''' defaults to True.
        ''' </summary>
        <Category("Deklarit Work With "), _
          DefaultValue(True)> _
        Public Overridable Property FillByPage() As Boolean
            Get
                Return Me.DataGrid.FillByPage
            End Get
            Set(ByVal Value As Boolean)
                Me.DataGrid.FillByPage = Value
            End Set
        End Property

        ''' <summary>
        ''' Like FillByPage, this stores nothing locally. A value of 60 is left out of designer
        ''' code, so the grid's own default must also be 60 for the form to reload the same way.
        ''' </summary>
        <Category("Deklarit Work With "), _
          DefaultValue(60)> _
        Public Overridable Property PageSize() As Integer
            Get
                Return Me.DataGrid.PageSize
            End Get
            Set(ByVal Value As Integer)
                Me.DataGrid.PageSize = Value
            End Set
        End Property

        ''' <summary>
        ''' This property and the ones that follow pass values straight through to the inner grid
        ''' under the DeKlarit Data Provider Parameters category.
        ''' </summary>
        <Category("DeKlarit Data Provider Parameters")> _
        Public Overridable Property ParameterstrLocationName() As String
            Get
                Return Me.DataGrid.ParameterstrLocationName
            End Get
            Set(ByVal Value As String)
                Me.DataGrid.ParameterstrLocationName = Value
            End Set
        End Property
        <Category("DeKlarit Data Provider Parameters")> _
        Public Overridable Property ParameterstrSiteName() As String
            Get
                Return Me.DataGrid.ParameterstrSiteName
            End Get
            Set(ByVal Value As String)
                Me.DataGrid.ParameterstrSiteName = Value
            End Set
        End Property
        <Category("DeKlarit Data Provider Parameters")> _
        Public Overridable Property ParameterstrConditionDescription() As String
            Get
                Return Me.DataGrid.ParameterstrConditionDescription
            End Get
            Set(ByVal Value As String)
                Me.DataGrid.ParameterstrConditionDescription = Value
            End Set
        End Property
        <Category("DeKlarit Data Provider Parameters")> _
        Public Overridable Property ParameterstrSerialNo() As String
            Get
                Return Me.DataGrid.ParameterstrSerialNo
            End Get
            Set(ByVal Value As String)
                Me.DataGrid.ParameterstrSerialNo = Value
            End Set
        End Property
        <Category("DeKlarit Data Provider Parameters")> _
        Public Overridable Property ParameterstrDepartmentName() As String
            Get
                Return Me.DataGrid.ParameterstrDepartmentName
            End Get
            Set(ByVal Value As String)
                Me.DataGrid.ParameterstrDepartmentName = Value
            End Set
        End Property
        <Category("DeKlarit Data Provider Parameters")> _
        Public Overridable Property ParameterstrCategoryDescription() As String
            Get
                Return Me.DataGrid.ParameterstrCategoryDescription
            End Get
            Set(ByVal Value As String)
                Me.DataGrid.ParameterstrCategoryDescription = Value
            End Set
        End Property
        <Category("DeKlarit Data Provider Parameters")> _
        Public Overridable Property ParameterstrAssetNo() As String
            Get
                Return Me.DataGrid.ParameterstrAssetNo
            End Get
            Set(ByVal Value As String)
                Me.DataGrid.ParameterstrAssetNo = Value
            End Set
        End Property
        <Category("DeKlarit Data Provider Parameters")> _
        Public Overridable Property ParameterboolIsDisposed() As Boolean
            Get
                Return Me.DataGrid.ParameterboolIsDisposed
            End Get
            Set(ByVal Value As Boolean)
                Me.DataGrid.ParameterboolIsDisposed = Value
            End Set
        End Property

        Private Sub sAssetUserDataGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
            ' DesignMode guards the fill so that opening the control in the designer does not
            ' reach the data provider.
            If (Me.DesignMode = False) Then
                If FillAtStartup Then
                    Me.DataGrid.Fill()
                End If
            End If
        End Sub

        '-----------------------------------------------------------------------------
        'Method:    Fill()
        'Purpose:   Wrapper Method to fill datagrid
        Public Sub Fill()
            'Update the child Datagrid control Object
            Me.DataGrid.Fill()
        End Sub

        Private Sub sAssetUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
        End Sub
        ''' <summary>
        ''' Returns the underlying DataRow for the grid's current row, or Nothing when no row is
        ''' current.
        ''' </summary>
        Private ReadOnly Property CurrentDataRow() As DataRow
            Get
                'Use the datagrid.CurrentRowIndex to avoid a bug in the ultrawingrid "vs.net 6.2"
                If DataGrid.CurrentRowIndex = -1 Then
                    ' A CurrentRowIndex of -1 means there is no current row, so the property
                    ' returns Nothing instead of indexing the view with -1.
                    Return Nothing
                End If
                ' For example, CurrentRowIndex 2 selects the third DataRowView in the view and
                ' returns its Row. This assumes the grid's row order matches the DataView's sort
                ' and filter order.
                Return DataView(DataGrid.CurrentRowIndex).Row
            End Get
        End Property


#Region "ISmartPartInfo Members"
        ''' <summary>
        ''' A hosting workspace can read these strings through ISmartPartInfo. Both start with the
        ''' same caption and can be changed independently through their setters.
        ''' </summary>
        Private m_Description As String = "Work with sAsset"
        Private m_Title As String = "Work with sAsset"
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
