Namespace SmartParts
Partial Class vwMaintenanceUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents label1intMaintenanceID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textintMaintenanceID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents userControlDataGridvwMaintenance As vwMaintenanceUserDataGrid
    Private layoutManagerformvwMaintenance As System.Windows.Forms.TableLayoutPanel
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwMaintenanceUserControl))
        Me.layoutManagerformvwMaintenance = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformvwMaintenance.SuspendLayout()
        Me.layoutManagerformvwMaintenance.AutoSize = True
        Me.layoutManagerformvwMaintenance.Dock = DockStyle.Fill
        Me.layoutManagerformvwMaintenance.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformvwMaintenance.AutoScroll = False
        Me.layoutManagerformvwMaintenance.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformvwMaintenance.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformvwMaintenance.ColumnCount = 2
        Me.layoutManagerformvwMaintenance.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwMaintenance.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwMaintenance.RowCount = 2
        Me.layoutManagerformvwMaintenance.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwMaintenance.RowStyles.Add(New RowStyle)
        Me.label1intMaintenanceID = New Infragistics.Win.Misc.UltraLabel
        Me.textintMaintenanceID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.userControlDataGridvwMaintenance = New vwMaintenanceUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textintMaintenanceID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1intMaintenanceID
        '
        Me.label1intMaintenanceID.Name = "label1intMaintenanceID"
        Me.label1intMaintenanceID.TabIndex = 1
        Me.label1intMaintenanceID.Tag = "labelintMaintenanceID"
        Me.label1intMaintenanceID.AutoSize = True
        Me.label1intMaintenanceID.StyleSetName = "FieldUltraLabel"
        Me.label1intMaintenanceID.Text = "int Maintenance ID :"
        Me.label1intMaintenanceID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1intMaintenanceID.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1intMaintenanceID.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwMaintenance.Controls.Add(Me.label1intMaintenanceID, 0, 0)
        Me.layoutManagerformvwMaintenance.SetColumnSpan(Me.label1intMaintenanceID, 1)
        Me.layoutManagerformvwMaintenance.SetRowSpan(Me.label1intMaintenanceID, 1)
        Me.label1intMaintenanceID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1intMaintenanceID.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textintMaintenanceID
        '
        Me.textintMaintenanceID.Location = New System.Drawing.Point(0, 0)
        Me.textintMaintenanceID.Name = "textintMaintenanceID"
        Me.textintMaintenanceID.Tag = "intMaintenanceID"
        Me.textintMaintenanceID.TabIndex = 0
        Me.textintMaintenanceID.Size = New System.Drawing.Size(51, 22)
        Me.textintMaintenanceID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textintMaintenanceID.Enter, AddressOf Me.numericEditor_Enter
        Me.textintMaintenanceID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
        Me.textintMaintenanceID.MaskInput = "{LOC}-nnnnn"
        Me.layoutManagerformvwMaintenance.Controls.Add(Me.textintMaintenanceID, 1, 0)
        Me.layoutManagerformvwMaintenance.SetColumnSpan(Me.textintMaintenanceID, 1)
        Me.layoutManagerformvwMaintenance.SetRowSpan(Me.textintMaintenanceID, 1)
        Me.textintMaintenanceID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textintMaintenanceID.MinimumSize = New System.Drawing.Size(51, 22)
        '
        'userControlDataGridvwMaintenance
        '
        Me.layoutManagerformvwMaintenance.Controls.Add(Me.userControlDataGridvwMaintenance, 0, 1)
        Me.layoutManagerformvwMaintenance.SetColumnSpan(Me.userControlDataGridvwMaintenance, 2)
        Me.layoutManagerformvwMaintenance.SetRowSpan(Me.userControlDataGridvwMaintenance, 1)
        Me.userControlDataGridvwMaintenance.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwMaintenance.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwMaintenance.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformvwMaintenance)
        '
        'userControlDataGridvwMaintenance
        '
        Me.userControlDataGridvwMaintenance.Name = "userControlDataGridvwMaintenance"
        Me.userControlDataGridvwMaintenance.Dock = DockStyle.Fill
        Me.userControlDataGridvwMaintenance.DockPadding.All = 5
        Me.userControlDataGridvwMaintenance.FillAtStartup = False
        Me.userControlDataGridvwMaintenance.TabIndex = 4
        Me.userControlDataGridvwMaintenance.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwMaintenance.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwMaintenance.DataGrid
        '
        'vwMaintenanceUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwMaintenanceWorkWith"
        Me.Text = "Work With vwMaintenance"
        AddHandler Me.Load, New EventHandler(AddressOf vwMaintenanceUserControl_Load)
        Me.layoutManagerformvwMaintenance.ResumeLayout(False)
        Me.layoutManagerformvwMaintenance.PerformLayout()
        CType(Me.textintMaintenanceID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
