Namespace SmartParts
Partial Class sAssetUserControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (Me.components Is Nothing) Then
                Me.components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(sAssetUserControl))
		Me.layoutManagerformeaAsset = New System.Windows.Forms.TableLayoutPanel()
		Me.label1strLocationName = New Infragistics.Win.Misc.UltraLabel()
		Me.textstrLocationName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
		Me.label1strSiteName = New Infragistics.Win.Misc.UltraLabel()
		Me.textstrSiteName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
		Me.label1strConditionDescription = New Infragistics.Win.Misc.UltraLabel()
		Me.textstrConditionDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
		Me.label1strSerialNo = New Infragistics.Win.Misc.UltraLabel()
		Me.textstrSerialNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
		Me.label1strDepartmentName = New Infragistics.Win.Misc.UltraLabel()
		Me.textstrDepartmentName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
		Me.label1strCategoryDescription = New Infragistics.Win.Misc.UltraLabel()
		Me.textstrCategoryDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
		Me.label1strAssetNo = New Infragistics.Win.Misc.UltraLabel()
		Me.textstrAssetNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
		Me.label1boolIsDisposed = New Infragistics.Win.Misc.UltraLabel()
		Me.checkboolIsDisposed = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
		Me.userControlDataGridsAsset = New NetAdvantage.SmartParts.sAssetUserDataGrid()
		Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
		Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
		Me.layoutManagerformeaAsset.SuspendLayout()
		CType(Me.textstrLocationName, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.textstrSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.textstrConditionDescription, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.textstrSerialNo, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.textstrDepartmentName, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.textstrCategoryDescription, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.textstrAssetNo, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'layoutManagerformeaAsset
		'
		Me.layoutManagerformeaAsset.AutoSize = True
		Me.layoutManagerformeaAsset.Dock = System.Windows.Forms.DockStyle.Fill
		Me.layoutManagerformeaAsset.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.layoutManagerformeaAsset.AutoScroll = False
		Me.layoutManagerformeaAsset.Location = New System.Drawing.Point(0, 0)
		Me.layoutManagerformeaAsset.Size = New System.Drawing.Size(0, 0)
		Me.layoutManagerformeaAsset.ColumnCount = 2
		Me.layoutManagerformeaAsset.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
		Me.layoutManagerformeaAsset.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
		Me.layoutManagerformeaAsset.RowCount = 9
		Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle())
		Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle())
		Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle())
		Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle())
		Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle())
		Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle())
		Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle())
		Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle())
		Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle())
		'
		'label1strLocationName
		'
		Me.label1strLocationName.Name = "label1strLocationName"
		Me.label1strLocationName.TabIndex = 1
		Me.label1strLocationName.Tag = "labelstrLocationName"
		Me.label1strLocationName.AutoSize = True
		Me.label1strLocationName.StyleSetName = "FieldUltraLabel"
		Me.label1strLocationName.Text = "str Location Name      :"
		Me.label1strLocationName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
		Me.label1strLocationName.Anchor = ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left))
		Me.label1strLocationName.Appearance.ForeColor = System.Drawing.Color.Black
		Me.layoutManagerformeaAsset.Controls.Add(Me.label1strLocationName, 0, 0)
		Me.layoutManagerformeaAsset.SetColumnSpan(Me.label1strLocationName, 1)
		Me.layoutManagerformeaAsset.SetRowSpan(Me.label1strLocationName, 1)
		Me.label1strLocationName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
		Me.label1strLocationName.MinimumSize = New System.Drawing.Size(0, 0)
		'
		'textstrLocationName
		'
		Me.textstrLocationName.Location = New System.Drawing.Point(0, 0)
		Me.textstrLocationName.Name = "textstrLocationName"
		Me.textstrLocationName.Tag = "strLocationName"
		Me.textstrLocationName.TabIndex = 0
		Me.textstrLocationName.Size = New System.Drawing.Size(366, 22)
		Me.textstrLocationName.MaxLength = 50
		Me.layoutManagerformeaAsset.Controls.Add(Me.textstrLocationName, 1, 0)
		Me.layoutManagerformeaAsset.SetColumnSpan(Me.textstrLocationName, 1)
		Me.layoutManagerformeaAsset.SetRowSpan(Me.textstrLocationName, 1)
		Me.textstrLocationName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
		Me.textstrLocationName.MinimumSize = New System.Drawing.Size(366, 22)
		'
		'label1strSiteName
		'
		Me.label1strSiteName.Name = "label1strSiteName"
		Me.label1strSiteName.TabIndex = 1
		Me.label1strSiteName.Tag = "labelstrSiteName"
		Me.label1strSiteName.AutoSize = True
		Me.label1strSiteName.StyleSetName = "FieldUltraLabel"
		Me.label1strSiteName.Text = "str Site Name      :"
		Me.label1strSiteName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
		Me.label1strSiteName.Anchor = ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left))
		Me.label1strSiteName.Appearance.ForeColor = System.Drawing.Color.Black
		Me.layoutManagerformeaAsset.Controls.Add(Me.label1strSiteName, 0, 1)
		Me.layoutManagerformeaAsset.SetColumnSpan(Me.label1strSiteName, 1)
		Me.layoutManagerformeaAsset.SetRowSpan(Me.label1strSiteName, 1)
		Me.label1strSiteName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
		Me.label1strSiteName.MinimumSize = New System.Drawing.Size(0, 0)
		'
		'textstrSiteName
		'
		Me.textstrSiteName.Location = New System.Drawing.Point(0, 0)
		Me.textstrSiteName.Name = "textstrSiteName"
		Me.textstrSiteName.Tag = "strSiteName"
		Me.textstrSiteName.TabIndex = 1
		Me.textstrSiteName.Size = New System.Drawing.Size(366, 22)
		Me.textstrSiteName.MaxLength = 50
		Me.layoutManagerformeaAsset.Controls.Add(Me.textstrSiteName, 1, 1)
		Me.layoutManagerformeaAsset.SetColumnSpan(Me.textstrSiteName, 1)
		Me.layoutManagerformeaAsset.SetRowSpan(Me.textstrSiteName, 1)
		Me.textstrSiteName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
		Me.textstrSiteName.MinimumSize = New System.Drawing.Size(366, 22)
		'
		'label1strConditionDescription
		'
		Me.label1strConditionDescription.Name = "label1strConditionDescription"
		Me.label1strConditionDescription.TabIndex = 1
		Me.label1strConditionDescription.Tag = "labelstrConditionDescription"
		Me.label1strConditionDescription.AutoSize = True
		Me.label1strConditionDescription.StyleSetName = "FieldUltraLabel"
		Me.label1strConditionDescription.Text = "str Condition Description      :"
		Me.label1strConditionDescription.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
		Me.label1strConditionDescription.Anchor = ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left))
		Me.label1strConditionDescription.Appearance.ForeColor = System.Drawing.Color.Black
		Me.layoutManagerformeaAsset.Controls.Add(Me.label1strConditionDescription, 0, 2)
		Me.layoutManagerformeaAsset.SetColumnSpan(Me.label1strConditionDescription, 1)
		Me.layoutManagerformeaAsset.SetRowSpan(Me.label1strConditionDescription, 1)
		Me.label1strConditionDescription.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
		Me.label1strConditionDescription.MinimumSize = New System.Drawing.Size(0, 0)
		'
		'textstrConditionDescription
		'
		Me.textstrConditionDescription.Location = New System.Drawing.Point(0, 0)
		Me.textstrConditionDescription.Name = "textstrConditionDescription"
		Me.textstrConditionDescription.Tag = "strConditionDescription"
		Me.textstrConditionDescription.TabIndex = 2
		Me.textstrConditionDescription.Size = New System.Drawing.Size(366, 22)
		Me.textstrConditionDescription.MaxLength = 50
		Me.layoutManagerformeaAsset.Controls.Add(Me.textstrConditionDescription, 1, 2)
		Me.layoutManagerformeaAsset.SetColumnSpan(Me.textstrConditionDescription, 1)
		Me.layoutManagerformeaAsset.SetRowSpan(Me.textstrConditionDescription, 1)
		Me.textstrConditionDescription.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
		Me.textstrConditionDescription.MinimumSize = New System.Drawing.Size(366, 22)
		'
		'label1strSerialNo
		'
		Me.label1strSerialNo.Name = "label1strSerialNo"
		Me.label1strSerialNo.TabIndex = 1
		Me.label1strSerialNo.Tag = "labelstrSerialNo"
		Me.label1strSerialNo.AutoSize = True
		Me.label1strSerialNo.StyleSetName = "FieldUltraLabel"
		Me.label1strSerialNo.Text = "str Serial No      :"
		Me.label1strSerialNo.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
		Me.label1strSerialNo.Anchor = ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left))
		Me.label1strSerialNo.Appearance.ForeColor = System.Drawing.Color.Black
		Me.layoutManagerformeaAsset.Controls.Add(Me.label1strSerialNo, 0, 3)
		Me.layoutManagerformeaAsset.SetColumnSpan(Me.label1strSerialNo, 1)
		Me.layoutManagerformeaAsset.SetRowSpan(Me.label1strSerialNo, 1)
		Me.label1strSerialNo.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
		Me.label1strSerialNo.MinimumSize = New System.Drawing.Size(0, 0)
		'
		'textstrSerialNo
		'
		Me.textstrSerialNo.Location = New System.Drawing.Point(0, 0)
		Me.textstrSerialNo.Name = "textstrSerialNo"
		Me.textstrSerialNo.Tag = "strSerialNo"
		Me.textstrSerialNo.TabIndex = 3
		Me.textstrSerialNo.Size = New System.Drawing.Size(366, 22)
		Me.textstrSerialNo.MaxLength = 50
		Me.layoutManagerformeaAsset.Controls.Add(Me.textstrSerialNo, 1, 3)
		Me.layoutManagerformeaAsset.SetColumnSpan(Me.textstrSerialNo, 1)
		Me.layoutManagerformeaAsset.SetRowSpan(Me.textstrSerialNo, 1)
		Me.textstrSerialNo.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
		Me.textstrSerialNo.MinimumSize = New System.Drawing.Size(366, 22)
		'
		'label1strDepartmentName
		'
		Me.label1strDepartmentName.Name = "label1strDepartmentName"
		Me.label1strDepartmentName.TabIndex = 1
		Me.label1strDepartmentName.Tag = "labelstrDepartmentName"
		Me.label1strDepartmentName.AutoSize = True
		Me.label1strDepartmentName.StyleSetName = "FieldUltraLabel"
		Me.label1strDepartmentName.Text = "str Department Name      :"
		Me.label1strDepartmentName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
		Me.label1strDepartmentName.Anchor = ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left))
		Me.label1strDepartmentName.Appearance.ForeColor = System.Drawing.Color.Black
		Me.layoutManagerformeaAsset.Controls.Add(Me.label1strDepartmentName, 0, 4)
		Me.layoutManagerformeaAsset.SetColumnSpan(Me.label1strDepartmentName, 1)
		Me.layoutManagerformeaAsset.SetRowSpan(Me.label1strDepartmentName, 1)
		Me.label1strDepartmentName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
		Me.label1strDepartmentName.MinimumSize = New System.Drawing.Size(0, 0)
		'
		'textstrDepartmentName
		'
		Me.textstrDepartmentName.Location = New System.Drawing.Point(0, 0)
		Me.textstrDepartmentName.Name = "textstrDepartmentName"
		Me.textstrDepartmentName.Tag = "strDepartmentName"
		Me.textstrDepartmentName.TabIndex = 4
		Me.textstrDepartmentName.Size = New System.Drawing.Size(366, 22)
		Me.textstrDepartmentName.MaxLength = 50
		Me.layoutManagerformeaAsset.Controls.Add(Me.textstrDepartmentName, 1, 4)
		Me.layoutManagerformeaAsset.SetColumnSpan(Me.textstrDepartmentName, 1)
		Me.layoutManagerformeaAsset.SetRowSpan(Me.textstrDepartmentName, 1)
		Me.textstrDepartmentName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
		Me.textstrDepartmentName.MinimumSize = New System.Drawing.Size(366, 22)
		'
		'label1strCategoryDescription
		'
		Me.label1strCategoryDescription.Name = "label1strCategoryDescription"
		Me.label1strCategoryDescription.TabIndex = 1
		Me.label1strCategoryDescription.Tag = "labelstrCategoryDescription"
		Me.label1strCategoryDescription.AutoSize = True
		Me.label1strCategoryDescription.StyleSetName = "FieldUltraLabel"
		Me.label1strCategoryDescription.Text = "str Category Description      :"
		Me.label1strCategoryDescription.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
		Me.label1strCategoryDescription.Anchor = ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left))
		Me.label1strCategoryDescription.Appearance.ForeColor = System.Drawing.Color.Black
		Me.layoutManagerformeaAsset.Controls.Add(Me.label1strCategoryDescription, 0, 5)
		Me.layoutManagerformeaAsset.SetColumnSpan(Me.label1strCategoryDescription, 1)
		Me.layoutManagerformeaAsset.SetRowSpan(Me.label1strCategoryDescription, 1)
		Me.label1strCategoryDescription.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
		Me.label1strCategoryDescription.MinimumSize = New System.Drawing.Size(0, 0)
		'
		'textstrCategoryDescription
		'
		Me.textstrCategoryDescription.Location = New System.Drawing.Point(0, 0)
		Me.textstrCategoryDescription.Name = "textstrCategoryDescription"
		Me.textstrCategoryDescription.Tag = "strCategoryDescription"
		Me.textstrCategoryDescription.TabIndex = 5
		Me.textstrCategoryDescription.Size = New System.Drawing.Size(366, 22)
		Me.textstrCategoryDescription.MaxLength = 50
		Me.layoutManagerformeaAsset.Controls.Add(Me.textstrCategoryDescription, 1, 5)
		Me.layoutManagerformeaAsset.SetColumnSpan(Me.textstrCategoryDescription, 1)
		Me.layoutManagerformeaAsset.SetRowSpan(Me.textstrCategoryDescription, 1)
		Me.textstrCategoryDescription.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
		Me.textstrCategoryDescription.MinimumSize = New System.Drawing.Size(366, 22)
		'
		'label1strAssetNo
		'
		Me.label1strAssetNo.Name = "label1strAssetNo"
		Me.label1strAssetNo.TabIndex = 1
		Me.label1strAssetNo.Tag = "labelstrAssetNo"
		Me.label1strAssetNo.AutoSize = True
		Me.label1strAssetNo.StyleSetName = "FieldUltraLabel"
		Me.label1strAssetNo.Text = "str Asset No      :"
		Me.label1strAssetNo.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
		Me.label1strAssetNo.Anchor = ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left))
		Me.label1strAssetNo.Appearance.ForeColor = System.Drawing.Color.Black
		Me.layoutManagerformeaAsset.Controls.Add(Me.label1strAssetNo, 0, 6)
		Me.layoutManagerformeaAsset.SetColumnSpan(Me.label1strAssetNo, 1)
		Me.layoutManagerformeaAsset.SetRowSpan(Me.label1strAssetNo, 1)
		Me.label1strAssetNo.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
		Me.label1strAssetNo.MinimumSize = New System.Drawing.Size(0, 0)
		'
		'textstrAssetNo
		'
		Me.textstrAssetNo.Location = New System.Drawing.Point(0, 0)
		Me.textstrAssetNo.Name = "textstrAssetNo"
		Me.textstrAssetNo.Tag = "strAssetNo"
		Me.textstrAssetNo.TabIndex = 6
		Me.textstrAssetNo.Size = New System.Drawing.Size(366, 22)
		Me.textstrAssetNo.MaxLength = 50
		Me.layoutManagerformeaAsset.Controls.Add(Me.textstrAssetNo, 1, 6)
		Me.layoutManagerformeaAsset.SetColumnSpan(Me.textstrAssetNo, 1)
		Me.layoutManagerformeaAsset.SetRowSpan(Me.textstrAssetNo, 1)
		Me.textstrAssetNo.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
		Me.textstrAssetNo.MinimumSize = New System.Drawing.Size(366, 22)
		'
		'label1boolIsDisposed
		'
		Me.label1boolIsDisposed.Name = "label1boolIsDisposed"
		Me.label1boolIsDisposed.TabIndex = 1
		Me.label1boolIsDisposed.Tag = "labelboolIsDisposed"
		Me.label1boolIsDisposed.AutoSize = True
		Me.label1boolIsDisposed.StyleSetName = "FieldUltraLabel"
		Me.label1boolIsDisposed.Text = "bool Is Disposed   :"
		Me.label1boolIsDisposed.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
		Me.label1boolIsDisposed.Anchor = ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left))
		Me.label1boolIsDisposed.Appearance.ForeColor = System.Drawing.Color.Black
		Me.layoutManagerformeaAsset.Controls.Add(Me.label1boolIsDisposed, 0, 7)
		Me.layoutManagerformeaAsset.SetColumnSpan(Me.label1boolIsDisposed, 1)
		Me.layoutManagerformeaAsset.SetRowSpan(Me.label1boolIsDisposed, 1)
		Me.label1boolIsDisposed.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
		Me.label1boolIsDisposed.MinimumSize = New System.Drawing.Size(0, 0)
		'
		'checkboolIsDisposed
		'
		Me.checkboolIsDisposed.Location = New System.Drawing.Point(0, 0)
		Me.checkboolIsDisposed.Name = "checkboolIsDisposed"
		Me.checkboolIsDisposed.Tag = "boolIsDisposed"
		Me.checkboolIsDisposed.TabIndex = 7
		Me.checkboolIsDisposed.Size = New System.Drawing.Size(13, 13)
		Me.layoutManagerformeaAsset.Controls.Add(Me.checkboolIsDisposed, 1, 7)
		Me.layoutManagerformeaAsset.SetColumnSpan(Me.checkboolIsDisposed, 1)
		Me.layoutManagerformeaAsset.SetRowSpan(Me.checkboolIsDisposed, 1)
		Me.checkboolIsDisposed.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
		Me.checkboolIsDisposed.MinimumSize = New System.Drawing.Size(13, 13)
		'
		'userControlDataGridsAsset
		'
		Me.layoutManagerformeaAsset.Controls.Add(Me.userControlDataGridsAsset, 0, 8)
		Me.layoutManagerformeaAsset.SetColumnSpan(Me.userControlDataGridsAsset, 2)
		Me.layoutManagerformeaAsset.SetRowSpan(Me.userControlDataGridsAsset, 1)
		Me.userControlDataGridsAsset.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
		Me.userControlDataGridsAsset.MinimumSize = New System.Drawing.Size(100, 100)
		Me.userControlDataGridsAsset.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Controls.Add(Me.layoutManagerformeaAsset)
		Me.userControlDataGridsAsset.Name = "userControlDataGridsAsset"
		Me.userControlDataGridsAsset.Dock = System.Windows.Forms.DockStyle.Fill
		Me.userControlDataGridsAsset.DockPadding.All = 5
		Me.userControlDataGridsAsset.FillAtStartup = False
		Me.userControlDataGridsAsset.TabIndex = 6
		Me.userControlDataGridsAsset.Location = New System.Drawing.Point(0, 0)
		Me.userControlDataGridsAsset.Size = New System.Drawing.Size(645, 350)
		'
		'ultraGridPrintDocument1
		'
		Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridsAsset.DataGrid
		'
		'sAssetUserControl
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.DockPadding.All = 5
		Me.Name = "eaAssetWorkWith"
		Me.Text = "Work With eaAsset"
		AddHandler Me.Load, AddressOf Me.sAssetUserControl_Load
		Me.layoutManagerformeaAsset.ResumeLayout(False)
		Me.layoutManagerformeaAsset.PerformLayout()
		CType(Me.textstrLocationName, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.textstrSiteName, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.textstrConditionDescription, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.textstrSerialNo, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.textstrDepartmentName, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.textstrCategoryDescription, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.textstrAssetNo, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub

	Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
	Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog
	Private smartPartInfo1 As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo

	Private layoutManagerformeaAsset As System.Windows.Forms.TableLayoutPanel

	Protected WithEvents label1strLocationName As Infragistics.Win.Misc.UltraLabel
	Protected WithEvents textstrLocationName As Infragistics.Win.UltraWinEditors.UltraTextEditor
	Protected WithEvents label1strSiteName As Infragistics.Win.Misc.UltraLabel
	Protected WithEvents textstrSiteName As Infragistics.Win.UltraWinEditors.UltraTextEditor
	Protected WithEvents label1strConditionDescription As Infragistics.Win.Misc.UltraLabel
	Protected WithEvents textstrConditionDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
	Protected WithEvents label1strSerialNo As Infragistics.Win.Misc.UltraLabel
	Protected WithEvents textstrSerialNo As Infragistics.Win.UltraWinEditors.UltraTextEditor
	Protected WithEvents label1strDepartmentName As Infragistics.Win.Misc.UltraLabel
	Protected WithEvents textstrDepartmentName As Infragistics.Win.UltraWinEditors.UltraTextEditor
	Protected WithEvents label1strCategoryDescription As Infragistics.Win.Misc.UltraLabel
	Protected WithEvents textstrCategoryDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
	Protected WithEvents label1strAssetNo As Infragistics.Win.Misc.UltraLabel
	Protected WithEvents textstrAssetNo As Infragistics.Win.UltraWinEditors.UltraTextEditor
	Protected WithEvents label1boolIsDisposed As Infragistics.Win.Misc.UltraLabel
	Protected WithEvents checkboolIsDisposed As Infragistics.Win.UltraWinEditors.UltraCheckEditor

	Protected WithEvents userControlDataGridsAsset As sAssetUserDataGrid

End Class
End Namespace
