Namespace SmartParts
Partial Class vwUsersUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents label1strName As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1strDescription As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1blnIsActive As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents checkblnIsActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Protected WithEvents userControlDataGridvwUsers As vwUsersUserDataGrid
    Private layoutManagerformvwUsers As System.Windows.Forms.TableLayoutPanel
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwUsersUserControl))
        Me.layoutManagerformvwUsers = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformvwUsers.SuspendLayout()
        Me.layoutManagerformvwUsers.AutoSize = True
        Me.layoutManagerformvwUsers.Dock = DockStyle.Fill
        Me.layoutManagerformvwUsers.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformvwUsers.AutoScroll = False
        Me.layoutManagerformvwUsers.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformvwUsers.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformvwUsers.ColumnCount = 2
        Me.layoutManagerformvwUsers.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwUsers.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwUsers.RowCount = 4
        Me.layoutManagerformvwUsers.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwUsers.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwUsers.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwUsers.RowStyles.Add(New RowStyle)
        Me.label1strName = New Infragistics.Win.Misc.UltraLabel
        Me.textstrName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1strDescription = New Infragistics.Win.Misc.UltraLabel
        Me.textstrDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1blnIsActive = New Infragistics.Win.Misc.UltraLabel
        Me.checkblnIsActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.userControlDataGridvwUsers = New vwUsersUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textstrName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textstrDescription, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.layoutManagerformvwUsers.Controls.Add(Me.label1strName, 0, 0)
        Me.layoutManagerformvwUsers.SetColumnSpan(Me.label1strName, 1)
        Me.layoutManagerformvwUsers.SetRowSpan(Me.label1strName, 1)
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
        Me.layoutManagerformvwUsers.Controls.Add(Me.textstrName, 1, 0)
        Me.layoutManagerformvwUsers.SetColumnSpan(Me.textstrName, 1)
        Me.layoutManagerformvwUsers.SetRowSpan(Me.textstrName, 1)
        Me.textstrName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrName.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'label1strDescription
        '
        Me.label1strDescription.Name = "label1strDescription"
        Me.label1strDescription.TabIndex = 3
        Me.label1strDescription.Tag = "labelstrDescription"
        Me.label1strDescription.AutoSize = True
        Me.label1strDescription.StyleSetName = "FieldUltraLabel"
        Me.label1strDescription.Text = "str Description :"
        Me.label1strDescription.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strDescription.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1strDescription.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwUsers.Controls.Add(Me.label1strDescription, 0, 1)
        Me.layoutManagerformvwUsers.SetColumnSpan(Me.label1strDescription, 1)
        Me.layoutManagerformvwUsers.SetRowSpan(Me.label1strDescription, 1)
        Me.label1strDescription.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strDescription.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrDescription
        '
        Me.textstrDescription.Location = New System.Drawing.Point(0, 0)
        Me.textstrDescription.Name = "textstrDescription"
        Me.textstrDescription.Tag = "strDescription"
        Me.textstrDescription.TabIndex = 2
        Me.textstrDescription.Size = New System.Drawing.Size(366, 22)
        Me.textstrDescription.MaxLength = 50
        Me.layoutManagerformvwUsers.Controls.Add(Me.textstrDescription, 1, 1)
        Me.layoutManagerformvwUsers.SetColumnSpan(Me.textstrDescription, 1)
        Me.layoutManagerformvwUsers.SetRowSpan(Me.textstrDescription, 1)
        Me.textstrDescription.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrDescription.MinimumSize = New System.Drawing.Size(366, 22)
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
        Me.layoutManagerformvwUsers.Controls.Add(Me.label1blnIsActive, 0, 2)
        Me.layoutManagerformvwUsers.SetColumnSpan(Me.label1blnIsActive, 1)
        Me.layoutManagerformvwUsers.SetRowSpan(Me.label1blnIsActive, 1)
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
        Me.layoutManagerformvwUsers.Controls.Add(Me.checkblnIsActive, 1, 2)
        Me.layoutManagerformvwUsers.SetColumnSpan(Me.checkblnIsActive, 1)
        Me.layoutManagerformvwUsers.SetRowSpan(Me.checkblnIsActive, 1)
        Me.checkblnIsActive.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.checkblnIsActive.MinimumSize = New System.Drawing.Size(13, 13)
        '
        'userControlDataGridvwUsers
        '
        Me.layoutManagerformvwUsers.Controls.Add(Me.userControlDataGridvwUsers, 0, 3)
        Me.layoutManagerformvwUsers.SetColumnSpan(Me.userControlDataGridvwUsers, 2)
        Me.layoutManagerformvwUsers.SetRowSpan(Me.userControlDataGridvwUsers, 1)
        Me.userControlDataGridvwUsers.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwUsers.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwUsers.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformvwUsers)
        '
        'userControlDataGridvwUsers
        '
        Me.userControlDataGridvwUsers.Name = "userControlDataGridvwUsers"
        Me.userControlDataGridvwUsers.Dock = DockStyle.Fill
        Me.userControlDataGridvwUsers.DockPadding.All = 5
        Me.userControlDataGridvwUsers.FillAtStartup = False
        Me.userControlDataGridvwUsers.TabIndex = 8
        Me.userControlDataGridvwUsers.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwUsers.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwUsers.DataGrid
        '
        'vwUsersUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwUsersWorkWith"
        Me.Text = "Work With vwUsers"
        AddHandler Me.Load, New EventHandler(AddressOf vwUsersUserControl_Load)
        Me.layoutManagerformvwUsers.ResumeLayout(False)
        Me.layoutManagerformvwUsers.PerformLayout()
        CType(Me.textstrName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textstrDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.checkblnIsActive, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
