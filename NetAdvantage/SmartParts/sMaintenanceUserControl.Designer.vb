Namespace SmartParts
Partial Class sMaintenanceUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents label1intOccursID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textintOccursID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents userControlDataGridsMaintenance As sMaintenanceUserDataGrid
    Private layoutManagerformsMaintenance As System.Windows.Forms.TableLayoutPanel
    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog

#End Region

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(sMaintenanceUserControl))
        Me.layoutManagerformsMaintenance = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformsMaintenance.SuspendLayout()
        Me.layoutManagerformsMaintenance.AutoSize = True
        Me.layoutManagerformsMaintenance.Dock = DockStyle.Fill
        Me.layoutManagerformsMaintenance.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformsMaintenance.AutoScroll = False
        Me.layoutManagerformsMaintenance.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformsMaintenance.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformsMaintenance.ColumnCount = 2
        Me.layoutManagerformsMaintenance.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformsMaintenance.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformsMaintenance.RowCount = 2
        Me.layoutManagerformsMaintenance.RowStyles.Add(New RowStyle)
        Me.layoutManagerformsMaintenance.RowStyles.Add(New RowStyle)
        Me.label1intOccursID = New Infragistics.Win.Misc.UltraLabel
        Me.textintOccursID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.userControlDataGridsMaintenance = New sMaintenanceUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textintOccursID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1intOccursID
        '
        Me.label1intOccursID.Name = "label1intOccursID"
        Me.label1intOccursID.TabIndex = 1
        Me.label1intOccursID.Tag = "labelintOccursID"
        Me.label1intOccursID.AutoSize = True
        Me.label1intOccursID.StyleSetName = "FieldUltraLabel"
        Me.label1intOccursID.Text = "int Occurs ID :"
        Me.label1intOccursID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1intOccursID.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1intOccursID.Appearance.ForeColor = Color.Black
        Me.layoutManagerformsMaintenance.Controls.Add(Me.label1intOccursID, 0, 0)
        Me.layoutManagerformsMaintenance.SetColumnSpan(Me.label1intOccursID, 1)
        Me.layoutManagerformsMaintenance.SetRowSpan(Me.label1intOccursID, 1)
        Me.label1intOccursID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1intOccursID.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textintOccursID
        '
        Me.textintOccursID.Location = New System.Drawing.Point(0, 0)
        Me.textintOccursID.Name = "textintOccursID"
        Me.textintOccursID.Tag = "intOccursID"
        Me.textintOccursID.TabIndex = 0
        Me.textintOccursID.Size = New System.Drawing.Size(51, 22)
        Me.textintOccursID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textintOccursID.Enter, AddressOf Me.numericEditor_Enter
        Me.textintOccursID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
        Me.textintOccursID.MaskInput = "{LOC}-nnnnn"
        Me.layoutManagerformsMaintenance.Controls.Add(Me.textintOccursID, 1, 0)
        Me.layoutManagerformsMaintenance.SetColumnSpan(Me.textintOccursID, 1)
        Me.layoutManagerformsMaintenance.SetRowSpan(Me.textintOccursID, 1)
        Me.textintOccursID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textintOccursID.MinimumSize = New System.Drawing.Size(51, 22)
        '
        'userControlDataGridsMaintenance
        '
        Me.layoutManagerformsMaintenance.Controls.Add(Me.userControlDataGridsMaintenance, 0, 1)
        Me.layoutManagerformsMaintenance.SetColumnSpan(Me.userControlDataGridsMaintenance, 2)
        Me.layoutManagerformsMaintenance.SetRowSpan(Me.userControlDataGridsMaintenance, 1)
        Me.userControlDataGridsMaintenance.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridsMaintenance.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridsMaintenance.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformsMaintenance)
        '
        'userControlDataGridsMaintenance
        '
        Me.userControlDataGridsMaintenance.Name = "userControlDataGridsMaintenance"
        Me.userControlDataGridsMaintenance.Dock = DockStyle.Fill
        Me.userControlDataGridsMaintenance.DockPadding.All = 5
        Me.userControlDataGridsMaintenance.FillAtStartup = False
        Me.userControlDataGridsMaintenance.TabIndex = 4
        Me.userControlDataGridsMaintenance.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridsMaintenance.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridsMaintenance.DataGrid
        '
        'sMaintenanceUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "sMaintenanceWorkWith"
        Me.Text = "Work With sMaintenance"
        AddHandler Me.Load, New EventHandler(AddressOf sMaintenanceUserControl_Load)
        Me.layoutManagerformsMaintenance.ResumeLayout(False)
        Me.layoutManagerformsMaintenance.PerformLayout()
        CType(Me.textintOccursID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
