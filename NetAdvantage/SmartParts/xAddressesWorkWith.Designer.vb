Namespace SmartParts
    Partial Class xAddressesWorkWith

#Region " Windows Form Designer generated code "
        Private WithEvents userControlDataGridxAddresses As xAddressesUserDataGrid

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
            Me.userControlDataGridxAddresses = New xAddressesUserDataGrid
            Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
            Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
            Me.SuspendLayout()
            '
            'userControlDataGridxAddresses
            '
            Me.userControlDataGridxAddresses.Name = "userControlDataGridxAddresses"
            Me.userControlDataGridxAddresses.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridxAddresses.DockPadding.All = 5
            Me.userControlDataGridxAddresses.FillAtStartup = False
            Me.userControlDataGridxAddresses.TabIndex = 6
            Me.userControlDataGridxAddresses.Size = New System.Drawing.Size(728, 400)
            '
            'UltraGridPrintDocument1
            '
            Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridxAddresses.DataGrid
            '
            'xAddressesWorkWith
            '
            Me.Controls.Add(Me.userControlDataGridxAddresses)
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6, 13)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.DockPadding.All = 5
            Me.Name = "xAddressesWorkWith"
            Me.Text = "Work With xAddresses"
            AddHandler Load, AddressOf xAddressesWorkWith_Load
            Me.ResumeLayout(False)

        End Sub

#End Region

    End Class
End Namespace
