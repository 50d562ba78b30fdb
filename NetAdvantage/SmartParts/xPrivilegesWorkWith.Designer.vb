Namespace SmartParts
    Partial Class xPrivilegesWorkWith

#Region " Windows Form Designer generated code "
        Private WithEvents userControlDataGridxPrivileges As xPrivilegesUserDataGrid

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
            Me.userControlDataGridxPrivileges = New xPrivilegesUserDataGrid
            Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
            Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
            Me.SuspendLayout()
            '
            'userControlDataGridxPrivileges
            '
            Me.userControlDataGridxPrivileges.Name = "userControlDataGridxPrivileges"
            Me.userControlDataGridxPrivileges.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridxPrivileges.DockPadding.All = 5
            Me.userControlDataGridxPrivileges.FillAtStartup = False
            Me.userControlDataGridxPrivileges.TabIndex = 6
            Me.userControlDataGridxPrivileges.Size = New System.Drawing.Size(728, 400)
            '
            'UltraGridPrintDocument1
            '
            Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridxPrivileges.DataGrid
            '
            'xPrivilegesWorkWith
            '
            Me.Controls.Add(Me.userControlDataGridxPrivileges)
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6, 13)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.DockPadding.All = 5
            Me.Name = "xPrivilegesWorkWith"
            Me.Text = "Work With xPrivileges"
            AddHandler Load, AddressOf xPrivilegesWorkWith_Load
            Me.ResumeLayout(False)

        End Sub

#End Region

    End Class
End Namespace
