Namespace SmartParts
Partial Class sLogonUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents label1strName As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1strPassword As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrPassword As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1blnIsActive As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents checkblnIsActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Protected WithEvents userControlDataGridsLogon As sLogonUserDataGrid
    Private layoutManagerformsLogon As System.Windows.Forms.TableLayoutPanel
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(sLogonUserControl))
        Me.layoutManagerformsLogon = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformsLogon.SuspendLayout()
        Me.layoutManagerformsLogon.AutoSize = True
        Me.layoutManagerformsLogon.Dock = DockStyle.Fill
        Me.layoutManagerformsLogon.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformsLogon.AutoScroll = False
        Me.layoutManagerformsLogon.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformsLogon.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformsLogon.ColumnCount = 2
        Me.layoutManagerformsLogon.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformsLogon.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformsLogon.RowCount = 4
        Me.layoutManagerformsLogon.RowStyles.Add(New RowStyle)
        Me.layoutManagerformsLogon.RowStyles.Add(New RowStyle)
        Me.layoutManagerformsLogon.RowStyles.Add(New RowStyle)
        Me.layoutManagerformsLogon.RowStyles.Add(New RowStyle)
        Me.label1strName = New Infragistics.Win.Misc.UltraLabel
        Me.textstrName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1strPassword = New Infragistics.Win.Misc.UltraLabel
        Me.textstrPassword = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1blnIsActive = New Infragistics.Win.Misc.UltraLabel
        Me.checkblnIsActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.userControlDataGridsLogon = New sLogonUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textstrName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textstrPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.checkblnIsActive, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1strName
        '
        Me.label1strName.Name = "label1strName"
        Me.label1strName.TabIndex = 1
        Me.label1strName.Tag = "labelstrName"
        Me.label1strName.AutoSize = True
        Me.label1strName.StyleSetName = "FieldUltraLabel"
        Me.label1strName.Text = "str Name :"
        Me.label1strName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strName.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1strName.Appearance.ForeColor = Color.Black
        Me.layoutManagerformsLogon.Controls.Add(Me.label1strName, 0, 0)
        Me.layoutManagerformsLogon.SetColumnSpan(Me.label1strName, 1)
        Me.layoutManagerformsLogon.SetRowSpan(Me.label1strName, 1)
        Me.label1strName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strName.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrName
        '
        Me.textstrName.Location = New System.Drawing.Point(0, 0)
        Me.textstrName.Name = "textstrName"
        Me.textstrName.Tag = "strName"
        Me.textstrName.TabIndex = 0
        Me.textstrName.Size = New System.Drawing.Size(366, 22)
        Me.textstrName.MaxLength = 50
        Me.layoutManagerformsLogon.Controls.Add(Me.textstrName, 1, 0)
        Me.layoutManagerformsLogon.SetColumnSpan(Me.textstrName, 1)
        Me.layoutManagerformsLogon.SetRowSpan(Me.textstrName, 1)
        Me.textstrName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrName.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'label1strPassword
        '
        Me.label1strPassword.Name = "label1strPassword"
        Me.label1strPassword.TabIndex = 3
        Me.label1strPassword.Tag = "labelstrPassword"
        Me.label1strPassword.AutoSize = True
        Me.label1strPassword.StyleSetName = "FieldUltraLabel"
        Me.label1strPassword.Text = "str Password :"
        Me.label1strPassword.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strPassword.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1strPassword.Appearance.ForeColor = Color.Black
        Me.layoutManagerformsLogon.Controls.Add(Me.label1strPassword, 0, 1)
        Me.layoutManagerformsLogon.SetColumnSpan(Me.label1strPassword, 1)
        Me.layoutManagerformsLogon.SetRowSpan(Me.label1strPassword, 1)
        Me.label1strPassword.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strPassword.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrPassword
        '
        Me.textstrPassword.Location = New System.Drawing.Point(0, 0)
        Me.textstrPassword.Name = "textstrPassword"
        Me.textstrPassword.Tag = "strPassword"
        Me.textstrPassword.TabIndex = 2
        Me.textstrPassword.Size = New System.Drawing.Size(366, 22)
        Me.textstrPassword.MaxLength = 50
        Me.layoutManagerformsLogon.Controls.Add(Me.textstrPassword, 1, 1)
        Me.layoutManagerformsLogon.SetColumnSpan(Me.textstrPassword, 1)
        Me.layoutManagerformsLogon.SetRowSpan(Me.textstrPassword, 1)
        Me.textstrPassword.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrPassword.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'label1blnIsActive
        '
        Me.label1blnIsActive.Name = "label1blnIsActive"
        Me.label1blnIsActive.TabIndex = 5
        Me.label1blnIsActive.Tag = "labelblnIsActive"
        Me.label1blnIsActive.AutoSize = True
        Me.label1blnIsActive.StyleSetName = "FieldUltraLabel"
        Me.label1blnIsActive.Text = "bln Is Active :"
        Me.label1blnIsActive.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1blnIsActive.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1blnIsActive.Appearance.ForeColor = Color.Black
        Me.layoutManagerformsLogon.Controls.Add(Me.label1blnIsActive, 0, 2)
        Me.layoutManagerformsLogon.SetColumnSpan(Me.label1blnIsActive, 1)
        Me.layoutManagerformsLogon.SetRowSpan(Me.label1blnIsActive, 1)
        Me.label1blnIsActive.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1blnIsActive.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'checkblnIsActive
        '
        Me.checkblnIsActive.Location = New System.Drawing.Point(0, 0)
        Me.checkblnIsActive.Name = "checkblnIsActive"
        Me.checkblnIsActive.Tag = "blnIsActive"
        Me.checkblnIsActive.TabIndex = 4
        Me.checkblnIsActive.Size = New System.Drawing.Size(13, 13)
        Me.layoutManagerformsLogon.Controls.Add(Me.checkblnIsActive, 1, 2)
        Me.layoutManagerformsLogon.SetColumnSpan(Me.checkblnIsActive, 1)
        Me.layoutManagerformsLogon.SetRowSpan(Me.checkblnIsActive, 1)
        Me.checkblnIsActive.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.checkblnIsActive.MinimumSize = New System.Drawing.Size(13, 13)
        '
        'userControlDataGridsLogon
        '
        Me.layoutManagerformsLogon.Controls.Add(Me.userControlDataGridsLogon, 0, 3)
        Me.layoutManagerformsLogon.SetColumnSpan(Me.userControlDataGridsLogon, 2)
        Me.layoutManagerformsLogon.SetRowSpan(Me.userControlDataGridsLogon, 1)
        Me.userControlDataGridsLogon.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridsLogon.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridsLogon.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformsLogon)
        '
        'userControlDataGridsLogon
        '
        Me.userControlDataGridsLogon.Name = "userControlDataGridsLogon"
        Me.userControlDataGridsLogon.Dock = DockStyle.Fill
        Me.userControlDataGridsLogon.DockPadding.All = 5
        Me.userControlDataGridsLogon.FillAtStartup = False
        Me.userControlDataGridsLogon.TabIndex = 8
        Me.userControlDataGridsLogon.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridsLogon.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridsLogon.DataGrid
        '
        'sLogonUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "sLogonWorkWith"
        Me.Text = "Work With sLogon"
        AddHandler Me.Load, New EventHandler(AddressOf sLogonUserControl_Load)
        Me.layoutManagerformsLogon.ResumeLayout(False)
        Me.layoutManagerformsLogon.PerformLayout()
        CType(Me.textstrName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textstrPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.checkblnIsActive, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
