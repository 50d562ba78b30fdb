Namespace SmartParts
Partial Class vwContactAssignedToUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents label1intCompanyID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textintCompanyID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents userControlDataGridvwContactAssignedTo As vwContactAssignedToUserDataGrid
    Private layoutManagerformvwContactAssignedTo As System.Windows.Forms.TableLayoutPanel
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwContactAssignedToUserControl))
        Me.layoutManagerformvwContactAssignedTo = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformvwContactAssignedTo.SuspendLayout()
        Me.layoutManagerformvwContactAssignedTo.AutoSize = True
        Me.layoutManagerformvwContactAssignedTo.Dock = DockStyle.Fill
        Me.layoutManagerformvwContactAssignedTo.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformvwContactAssignedTo.AutoScroll = False
        Me.layoutManagerformvwContactAssignedTo.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformvwContactAssignedTo.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformvwContactAssignedTo.ColumnCount = 2
        Me.layoutManagerformvwContactAssignedTo.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwContactAssignedTo.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwContactAssignedTo.RowCount = 2
        Me.layoutManagerformvwContactAssignedTo.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwContactAssignedTo.RowStyles.Add(New RowStyle)
        Me.label1intCompanyID = New Infragistics.Win.Misc.UltraLabel
        Me.textintCompanyID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.userControlDataGridvwContactAssignedTo = New vwContactAssignedToUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textintCompanyID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1intCompanyID
        '
        Me.label1intCompanyID.Name = "label1intCompanyID"
        Me.label1intCompanyID.TabIndex = 1
        Me.label1intCompanyID.Tag = "labelintCompanyID"
        Me.label1intCompanyID.AutoSize = True
        Me.label1intCompanyID.StyleSetName = "FieldUltraLabel"
        Me.label1intCompanyID.Text = "int Company ID :"
        Me.label1intCompanyID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1intCompanyID.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1intCompanyID.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwContactAssignedTo.Controls.Add(Me.label1intCompanyID, 0, 0)
        Me.layoutManagerformvwContactAssignedTo.SetColumnSpan(Me.label1intCompanyID, 1)
        Me.layoutManagerformvwContactAssignedTo.SetRowSpan(Me.label1intCompanyID, 1)
        Me.label1intCompanyID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1intCompanyID.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textintCompanyID
        '
        Me.textintCompanyID.Location = New System.Drawing.Point(0, 0)
        Me.textintCompanyID.Name = "textintCompanyID"
        Me.textintCompanyID.Tag = "intCompanyID"
        Me.textintCompanyID.TabIndex = 0
        Me.textintCompanyID.Size = New System.Drawing.Size(51, 22)
        Me.textintCompanyID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textintCompanyID.Enter, AddressOf Me.numericEditor_Enter
        Me.textintCompanyID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
        Me.textintCompanyID.MaskInput = "{LOC}-nnnnn"
        Me.layoutManagerformvwContactAssignedTo.Controls.Add(Me.textintCompanyID, 1, 0)
        Me.layoutManagerformvwContactAssignedTo.SetColumnSpan(Me.textintCompanyID, 1)
        Me.layoutManagerformvwContactAssignedTo.SetRowSpan(Me.textintCompanyID, 1)
        Me.textintCompanyID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textintCompanyID.MinimumSize = New System.Drawing.Size(51, 22)
        '
        'userControlDataGridvwContactAssignedTo
        '
        Me.layoutManagerformvwContactAssignedTo.Controls.Add(Me.userControlDataGridvwContactAssignedTo, 0, 1)
        Me.layoutManagerformvwContactAssignedTo.SetColumnSpan(Me.userControlDataGridvwContactAssignedTo, 2)
        Me.layoutManagerformvwContactAssignedTo.SetRowSpan(Me.userControlDataGridvwContactAssignedTo, 1)
        Me.userControlDataGridvwContactAssignedTo.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwContactAssignedTo.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwContactAssignedTo.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformvwContactAssignedTo)
        '
        'userControlDataGridvwContactAssignedTo
        '
        Me.userControlDataGridvwContactAssignedTo.Name = "userControlDataGridvwContactAssignedTo"
        Me.userControlDataGridvwContactAssignedTo.Dock = DockStyle.Fill
        Me.userControlDataGridvwContactAssignedTo.DockPadding.All = 5
        Me.userControlDataGridvwContactAssignedTo.FillAtStartup = False
        Me.userControlDataGridvwContactAssignedTo.TabIndex = 4
        Me.userControlDataGridvwContactAssignedTo.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwContactAssignedTo.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwContactAssignedTo.DataGrid
        '
        'vwContactAssignedToUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwContactAssignedToWorkWith"
        Me.Text = "Work With vwContactAssignedTo"
        AddHandler Me.Load, New EventHandler(AddressOf vwContactAssignedToUserControl_Load)
        Me.layoutManagerformvwContactAssignedTo.ResumeLayout(False)
        Me.layoutManagerformvwContactAssignedTo.PerformLayout()
        CType(Me.textintCompanyID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
