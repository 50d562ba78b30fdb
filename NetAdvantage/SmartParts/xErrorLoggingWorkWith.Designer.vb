Namespace SmartParts
    Partial Public Class xErrorLoggingWorkWith
        Inherits System.Windows.Forms.UserControl

        'UserControl overrides dispose to clean up the component list.
        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer = Nothing

        Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
        Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog
        Private WithEvents userControlDataGridxErrorLogging As xErrorLoggingUserDataGrid

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container
            Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(xErrorLoggingWorkWith))
            Me.userControlDataGridxErrorLogging = New NetAdvantage.SmartParts.xErrorLoggingUserDataGrid
            Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
            Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
            Me.SuspendLayout()
            '
            'userControlDataGridxErrorLogging
            '
            Me.userControlDataGridxErrorLogging.Name = "userControlDataGridxErrorLogging"
            Me.userControlDataGridxErrorLogging.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridxErrorLogging.DockPadding.All = 5
            Me.userControlDataGridxErrorLogging.FillAtStartup = False
            Me.userControlDataGridxErrorLogging.TabIndex = 6
            Me.userControlDataGridxErrorLogging.Size = New System.Drawing.Size(728, 400)
            '
            'ultraGridPrintDocument1
            '
            Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridxErrorLogging.DataGrid
            '
            'xErrorLoggingWorkWith
            '
            Me.Controls.Add(Me.userControlDataGridxErrorLogging)
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6, 13)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.DockPadding.All = 5
            Me.Name = "xErrorLoggingWorkWith"
            Me.Text = "Work With xErrorLogging"
            AddHandler Load, AddressOf xErrorLoggingWorkWith_Load
            Me.ResumeLayout(False)

        End Sub

    End Class

End Namespace
