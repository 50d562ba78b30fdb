Namespace SmartParts

Partial Class eaSiteWorkWith
    Inherits System.Windows.Forms.UserControl

#Region "Component Declarations"

    Private components As System.ComponentModel.IContainer = Nothing
    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog
    Private WithEvents userControlDataGrideaSite As eaSiteUserDataGrid

#End Region

#Region "Windows Form Designer generated code"
  ''' <summary>
    ''' Clean up any resources being used.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaSiteWorkWith))
        Me.userControlDataGrideaSite = New NetAdvantage.SmartParts.eaSiteUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        Me.SuspendLayout()
        '
        'userControlDataGrideaSite
        '
        Me.userControlDataGrideaSite.Name = "userControlDataGrideaSite"
        Me.userControlDataGrideaSite.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGrideaSite.DockPadding.All = 5
        Me.userControlDataGrideaSite.FillAtStartup = False
        Me.userControlDataGrideaSite.TabIndex = 6
        Me.userControlDataGrideaSite.Size = New System.Drawing.Size(728, 400)
        '
        'ultraGridPrintDocument1
        '
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGrideaSite.DataGrid
        '
        'eaSiteWorkWith
        '
        Me.Controls.Add(Me.userControlDataGrideaSite)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "eaSiteWorkWith"
        Me.Text = "Work With eaSite"
        AddHandler Me.Load, New System.EventHandler(AddressOf Me.eaSiteWorkWith_Load)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
