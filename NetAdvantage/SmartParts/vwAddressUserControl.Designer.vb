Namespace SmartParts
Partial Class vwAddressUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents label1intCompanyID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textintCompanyID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents userControlDataGridvwAddress As vwAddressUserDataGrid
    Private layoutManagerformvwAddress As System.Windows.Forms.TableLayoutPanel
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwAddressUserControl))
        Me.layoutManagerformvwAddress = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformvwAddress.SuspendLayout()
        Me.layoutManagerformvwAddress.AutoSize = True
        Me.layoutManagerformvwAddress.Dock = DockStyle.Fill
        Me.layoutManagerformvwAddress.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformvwAddress.AutoScroll = False
        Me.layoutManagerformvwAddress.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformvwAddress.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformvwAddress.ColumnCount = 2
        Me.layoutManagerformvwAddress.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwAddress.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwAddress.RowCount = 2
        Me.layoutManagerformvwAddress.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwAddress.RowStyles.Add(New RowStyle)
        Me.label1intCompanyID = New Infragistics.Win.Misc.UltraLabel
        Me.textintCompanyID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.userControlDataGridvwAddress = New vwAddressUserDataGrid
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
        Me.layoutManagerformvwAddress.Controls.Add(Me.label1intCompanyID, 0, 0)
        Me.layoutManagerformvwAddress.SetColumnSpan(Me.label1intCompanyID, 1)
        Me.layoutManagerformvwAddress.SetRowSpan(Me.label1intCompanyID, 1)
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
        Me.layoutManagerformvwAddress.Controls.Add(Me.textintCompanyID, 1, 0)
        Me.layoutManagerformvwAddress.SetColumnSpan(Me.textintCompanyID, 1)
        Me.layoutManagerformvwAddress.SetRowSpan(Me.textintCompanyID, 1)
        Me.textintCompanyID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textintCompanyID.MinimumSize = New System.Drawing.Size(51, 22)
        '
        'userControlDataGridvwAddress
        '
        Me.layoutManagerformvwAddress.Controls.Add(Me.userControlDataGridvwAddress, 0, 1)
        Me.layoutManagerformvwAddress.SetColumnSpan(Me.userControlDataGridvwAddress, 2)
        Me.layoutManagerformvwAddress.SetRowSpan(Me.userControlDataGridvwAddress, 1)
        Me.userControlDataGridvwAddress.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwAddress.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwAddress.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformvwAddress)
        '
        'userControlDataGridvwAddress
        '
        Me.userControlDataGridvwAddress.Name = "userControlDataGridvwAddress"
        Me.userControlDataGridvwAddress.Dock = DockStyle.Fill
        Me.userControlDataGridvwAddress.DockPadding.All = 5
        Me.userControlDataGridvwAddress.FillAtStartup = False
        Me.userControlDataGridvwAddress.TabIndex = 4
        Me.userControlDataGridvwAddress.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwAddress.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwAddress.DataGrid
        '
        'vwAddressUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwAddressWorkWith"
        Me.Text = "Work With vwAddress"
        AddHandler Me.Load, New EventHandler(AddressOf vwAddressUserControl_Load)
        Me.layoutManagerformvwAddress.ResumeLayout(False)
        Me.layoutManagerformvwAddress.PerformLayout()
        CType(Me.textintCompanyID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
