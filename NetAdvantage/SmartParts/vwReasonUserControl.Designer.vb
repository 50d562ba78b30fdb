Imports System.ComponentModel
Imports System.Resources
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win
Imports NetAdvantage.SmartParts
Namespace SmartParts
Partial Class vwReasonUserControl
    Inherits System.Windows.Forms.UserControl

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

        'Requerido por el Diseñador de Windows Forms
        Private components As System.ComponentModel.IContainer = Nothing

        Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
        Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog

        Private smartPartInfo1 As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo
        Private layoutManagerformeaReason As System.Windows.Forms.TableLayoutPanel
    Protected WithEvents label1strReasonDescription As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrReasonDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents userControlDataGridvwReason As NetAdvantage.SmartParts.vwReasonUserDataGrid
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwReasonUserControl))
        Me.layoutManagerformeaReason = New System.Windows.Forms.TableLayoutPanel()

        '
        'eaReasonWorkWith
        '
        Me.layoutManagerformeaReason.SuspendLayout()
        Me.layoutManagerformeaReason.AutoSize = True
        Me.layoutManagerformeaReason.Dock = Windows.Forms.DockStyle.Fill
        Me.layoutManagerformeaReason.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaReason.AutoScroll = False
        Me.layoutManagerformeaReason.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaReason.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformeaReason.ColumnCount = 2
        Me.layoutManagerformeaReason.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutManagerformeaReason.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutManagerformeaReason.RowCount = 2
        Me.layoutManagerformeaReason.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformeaReason.RowStyles.Add(New System.Windows.Forms.RowStyle())

        Me.label1strReasonDescription = New Infragistics.Win.Misc.UltraLabel()
        Me.textstrReasonDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.userControlDataGridvwReason = New NetAdvantage.SmartParts.vwReasonUserDataGrid()
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textstrReasonDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()

        Me.label1strReasonDescription.Name = "label1strReasonDescription"
        Me.label1strReasonDescription.TabIndex = 1
        Me.label1strReasonDescription.Tag = "labelstrReasonDescription"
        Me.label1strReasonDescription.AutoSize = True
        Me.label1strReasonDescription.StyleSetName = "FieldUltraLabel"
        Me.label1strReasonDescription.Text = "str Reason Description   :"
        Me.label1strReasonDescription.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strReasonDescription.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        Me.label1strReasonDescription.Appearance.ForeColor = System.Drawing.Color.Black

        Me.layoutManagerformeaReason.Controls.Add(label1strReasonDescription, 0, 0)
        Me.layoutManagerformeaReason.SetColumnSpan(label1strReasonDescription, 1)
        Me.layoutManagerformeaReason.SetRowSpan(label1strReasonDescription, 1)
        Me.label1strReasonDescription.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strReasonDescription.MinimumSize = New System.Drawing.Size(0, 0)

        '
        'strReasonDescription
        '
        Me.textstrReasonDescription.Location = New System.Drawing.Point(0, 0)
        Me.textstrReasonDescription.Name = "textstrReasonDescription"
        Me.textstrReasonDescription.Tag = "strReasonDescription"
        Me.textstrReasonDescription.TabIndex = 0
        Me.textstrReasonDescription.Size = New System.Drawing.Size(366, 22)

        Me.textstrReasonDescription.MaxLength = 50
        Me.layoutManagerformeaReason.Controls.Add(textstrReasonDescription, 1, 0)
        Me.layoutManagerformeaReason.SetColumnSpan(textstrReasonDescription, 1)
        Me.layoutManagerformeaReason.SetRowSpan(textstrReasonDescription, 1)
        Me.textstrReasonDescription.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrReasonDescription.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'eaReasonDataGridvwReason
        '
        Me.layoutManagerformeaReason.Controls.Add(Me.userControlDataGridvwReason, 0, 1)
        Me.layoutManagerformeaReason.SetColumnSpan(userControlDataGridvwReason, 2)
        Me.layoutManagerformeaReason.SetRowSpan(userControlDataGridvwReason, 1)

        Me.userControlDataGridvwReason.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwReason.MinimumSize = New System.Drawing.Size(100, 100)
        userControlDataGridvwReason.Dock = DockStyle.Fill


        Me.Controls.Add(Me.layoutManagerformeaReason)

        '
        'userControlDataGridvwReason
        '
        userControlDataGridvwReason.Name = "userControlDataGridvwReason"
        userControlDataGridvwReason.Dock = System.Windows.Forms.DockStyle.Fill
        userControlDataGridvwReason.DockPadding.All = 5
        userControlDataGridvwReason.FillAtStartup = False
        userControlDataGridvwReason.TabIndex = 6
        userControlDataGridvwReason.Location = New System.Drawing.Point(0, 0)
        userControlDataGridvwReason.Size = New System.Drawing.Size(645, 350)


        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwReason.DataGrid

        '
        'eaReasonWorkWith
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font

        Me.DockPadding.All = 5
        Me.Name = "eaReasonWorkWith"
        Me.Text = "Work With eaReason"
        AddHandler Me.Load, AddressOf vwReasonUserControl_Load


        Me.layoutManagerformeaReason.ResumeLayout(False)
        Me.layoutManagerformeaReason.PerformLayout()
        CType(Me.textstrReasonDescription, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
