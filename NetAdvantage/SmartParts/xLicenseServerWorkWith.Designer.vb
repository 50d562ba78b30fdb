Namespace SmartParts
    Partial Class xLicenseServerWorkWith

#Region " Windows Form Designer generated code "
        Private WithEvents userControlDataGridxLicenseServer As xLicenseServerUserDataGrid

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

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container
            Me.userControlDataGridxLicenseServer = New xLicenseServerUserDataGrid
            Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
            Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
            Me.SuspendLayout()
            '
            'userControlDataGridxLicenseServer
            '
            Me.userControlDataGridxLicenseServer.Name = "userControlDataGridxLicenseServer"
            Me.userControlDataGridxLicenseServer.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridxLicenseServer.DockPadding.All = 5
            Me.userControlDataGridxLicenseServer.FillAtStartup = False
            Me.userControlDataGridxLicenseServer.TabIndex = 6
            Me.userControlDataGridxLicenseServer.Size = New System.Drawing.Size(728, 400)
            '
            'UltraGridPrintDocument1
            '
            Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridxLicenseServer.DataGrid
            '
            'xLicenseServerWorkWith
            '
            Me.Controls.Add(Me.userControlDataGridxLicenseServer)
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6, 13)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.DockPadding.All = 5
            Me.Name = "xLicenseServerWorkWith"
            Me.Text = "Work With xLicenseServer"
            AddHandler Load, AddressOf xLicenseServerWorkWith_Load
            Me.ResumeLayout(False)

        End Sub

#End Region

    End Class
End Namespace
