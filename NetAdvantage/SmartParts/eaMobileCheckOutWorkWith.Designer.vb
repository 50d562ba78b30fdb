Namespace SmartParts

	Partial Public Class eaMobileCheckOutWorkWith

#Region " Windows Form Designer generated code "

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
        Private components As System.ComponentModel.IContainer

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
        Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog
        Private smartPartInfo1 As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo
        Private WithEvents userControlDataGrideaMobileCheckOut As eaMobileCheckOutUserDataGrid

        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container
            Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaMobileCheckOutWorkWith))
            Me.userControlDataGrideaMobileCheckOut = New eaMobileCheckOutUserDataGrid
            Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
            Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
            Me.SuspendLayout()
            '
            'UserControlDataGrideaMobileCheckOut
            '
            Me.userControlDataGrideaMobileCheckOut.Name = "userControlDataGrideaMobileCheckOut"
            Me.userControlDataGrideaMobileCheckOut.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGrideaMobileCheckOut.DockPadding.All = 5
            Me.userControlDataGrideaMobileCheckOut.FillAtStartup = False
            Me.userControlDataGrideaMobileCheckOut.TabIndex = 6
            Me.userControlDataGrideaMobileCheckOut.Size = New System.Drawing.Size(728, 400)
            '
            'ultraGridPrintDocument1
            '
            Me.ultraGridPrintDocument1.Grid = Me.userControlDataGrideaMobileCheckOut.DataGrid
            '
            'eaMobileCheckOutWorkWith
            '
            Me.Controls.Add(Me.userControlDataGrideaMobileCheckOut)
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.DockPadding.All = 5
            Me.Name = "eaMobileCheckOutWorkWith"
            Me.Text = "Work With eaMobileCheckOut"
            AddHandler Me.Load, AddressOf Me.eaMobileCheckOutWorkWith_Load
            Me.ResumeLayout(False)

        End Sub

#End Region

	End Class
End Namespace
