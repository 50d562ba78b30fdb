Imports System.ComponentModel
Imports System.Windows.Forms
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors
Imports DeKlarit.Windows.Helper

Namespace SmartParts
Partial Public Class vwAssetIsCheckedOutUserControl
    Inherits System.Windows.Forms.UserControl


    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requiered by the windows form designer
    Private components As System.ComponentModel.IContainer 

    'Note: Following procedures are requiered by the windows form designer.
    'It can be modified using the windows form designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwAssetIsCheckedOutUserControl))
        Me.layoutManagerformeaAsset = New System.Windows.Forms.TableLayoutPanel
		Me.layoutManagerformeaAsset.SuspendLayout()
		'
		'layoutManagerformeaAsset
		'
		Me.layoutManagerformeaAsset.AutoSize = true
		Me.layoutManagerformeaAsset.Dock = System.Windows.Forms.DockStyle.Fill
		Me.layoutManagerformeaAsset.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.layoutManagerformeaAsset.AutoScroll = false
		Me.layoutManagerformeaAsset.Location = New System.Drawing.Point(0, 0)
		Me.layoutManagerformeaAsset.Size = New System.Drawing.Size(0, 0)
		Me.layoutManagerformeaAsset.ColumnCount = 2
		Me.layoutManagerformeaAsset.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
		Me.layoutManagerformeaAsset.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
		Me.layoutManagerformeaAsset.RowCount = 10
		Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
		Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
		Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
		Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
		Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
		Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
		Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
		Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
		Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
		Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
		Me.label1boolIsCheckedOut = New Infragistics.Win.Misc.UltraLabel
		Me.checkboolIsCheckedOut = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
		Me.label1strAssetNo = New Infragistics.Win.Misc.UltraLabel
		Me.textstrAssetNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
		Me.label1strLocationName = New Infragistics.Win.Misc.UltraLabel
		Me.textstrLocationName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
		Me.label1strSiteName = New Infragistics.Win.Misc.UltraLabel
		Me.textstrSiteName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
		Me.label1strConditionDescription = New Infragistics.Win.Misc.UltraLabel
		Me.textstrConditionDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor
		Me.label1strSerialNo = New Infragistics.Win.Misc.UltraLabel
		Me.textstrSerialNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
		Me.label1strDepartmentName = New Infragistics.Win.Misc.UltraLabel
		Me.textstrDepartmentName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
		Me.label1strCategoryDescription = New Infragistics.Win.Misc.UltraLabel
		Me.textstrCategoryDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor
		Me.label1boolIsDisposed = New Infragistics.Win.Misc.UltraLabel
		Me.checkboolIsDisposed = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
		Me.userControlDataGridvwAssetIsCheckedOut = New NetAdvantage.SmartParts.vwAssetIsCheckedOutUserDataGrid
		Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
		Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
		CType(Me.textstrAssetNo,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.textstrLocationName,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.textstrSiteName,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.textstrConditionDescription,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.textstrSerialNo,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.textstrDepartmentName,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.textstrCategoryDescription,System.ComponentModel.ISupportInitialize).BeginInit
		Me.SuspendLayout()
		'
		'label1boolIsCheckedOut
		'
		Me.label1boolIsCheckedOut.Name = "label1boolIsCheckedOut"
		Me.label1boolIsCheckedOut.TabIndex = 1
		Me.label1boolIsCheckedOut.Tag = "labelboolIsCheckedOut"
		Me.label1boolIsCheckedOut.AutoSize = true
		Me.label1boolIsCheckedOut.StyleSetName = "FieldUltraLabel"
		Me.label1boolIsCheckedOut.Text = "  :"
		Me.label1boolIsCheckedOut.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
		Me.label1boolIsCheckedOut.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top
		Me.label1boolIsCheckedOut.Appearance.ForeColor = System.Drawing.Color.Black
		Me.layoutManagerformeaAsset.Controls.Add(Me.label1boolIsCheckedOut, 0, 0)
		Me.layoutManagerformeaAsset.SetColumnSpan(Me.label1boolIsCheckedOut, 1)
		Me.layoutManagerformeaAsset.SetRowSpan(Me.label1boolIsCheckedOut, 1)
		Me.label1boolIsCheckedOut.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
		Me.label1boolIsCheckedOut.MinimumSize = New System.Drawing.Size(0, 0)
		'
		'checkboolIsCheckedOut
		'
		Me.checkboolIsCheckedOut.Location = New System.Drawing.Point(0, 0)
		Me.checkboolIsCheckedOut.Name = "checkboolIsCheckedOut"
		Me.checkboolIsCheckedOut.Tag = "boolIsCheckedOut"
		Me.checkboolIsCheckedOut.TabIndex = 0
		Me.checkboolIsCheckedOut.Size = New System.Drawing.Size(13, 13)
		Me.layoutManagerformeaAsset.Controls.Add(Me.checkboolIsCheckedOut, 1, 0)
		Me.layoutManagerformeaAsset.SetColumnSpan(Me.checkboolIsCheckedOut, 1)
		Me.layoutManagerformeaAsset.SetRowSpan(Me.checkboolIsCheckedOut, 1)
		Me.checkboolIsCheckedOut.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
		Me.checkboolIsCheckedOut.MinimumSize = New System.Drawing.Size(13, 13)
		'
		'label1strAssetNo
		'
		Me.label1strAssetNo.Name = "label1strAssetNo"
		Me.label1strAssetNo.TabIndex = 1
		Me.label1strAssetNo.Tag = "labelstrAssetNo"
		Me.label1strAssetNo.AutoSize = true
		Me.label1strAssetNo.StyleSetName = "FieldUltraLabel"
		Me.label1strAssetNo.Text = "str Asset No  :"
		Me.label1strAssetNo.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
		Me.label1strAssetNo.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top
		Me.label1strAssetNo.Appearance.ForeColor = System.Drawing.Color.Black
		Me.layoutManagerformeaAsset.Controls.Add(Me.label1strAssetNo, 0, 1)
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
		Me.textstrAssetNo.TabIndex = 1
		Me.textstrAssetNo.Size = New System.Drawing.Size(366, 22)
		Me.textstrAssetNo.MaxLength = 50
		Me.layoutManagerformeaAsset.Controls.Add(Me.textstrAssetNo, 1, 1)
		Me.layoutManagerformeaAsset.SetColumnSpan(Me.textstrAssetNo, 1)
		Me.layoutManagerformeaAsset.SetRowSpan(Me.textstrAssetNo, 1)
		Me.textstrAssetNo.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
		Me.textstrAssetNo.MinimumSize = New System.Drawing.Size(366, 22)
		'
		'label1strLocationName
		'
		Me.label1strLocationName.Name = "label1strLocationName"
		Me.label1strLocationName.TabIndex = 1
		Me.label1strLocationName.Tag = "labelstrLocationName"
		Me.label1strLocationName.AutoSize = true
		Me.label1strLocationName.StyleSetName = "FieldUltraLabel"
		Me.label1strLocationName.Text = "str Location Name  :"
		Me.label1strLocationName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
		Me.label1strLocationName.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top
		Me.label1strLocationName.Appearance.ForeColor = System.Drawing.Color.Black
		Me.layoutManagerformeaAsset.Controls.Add(Me.label1strLocationName, 0, 2)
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
		Me.textstrLocationName.TabIndex = 2
		Me.textstrLocationName.Size = New System.Drawing.Size(366, 22)
		Me.textstrLocationName.MaxLength = 50
		Me.layoutManagerformeaAsset.Controls.Add(Me.textstrLocationName, 1, 2)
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
		Me.label1strSiteName.AutoSize = true
		Me.label1strSiteName.StyleSetName = "FieldUltraLabel"
		Me.label1strSiteName.Text = "str Site Name  :"
		Me.label1strSiteName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
		Me.label1strSiteName.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top
		Me.label1strSiteName.Appearance.ForeColor = System.Drawing.Color.Black
		Me.layoutManagerformeaAsset.Controls.Add(Me.label1strSiteName, 0, 3)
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
		Me.textstrSiteName.TabIndex = 3
		Me.textstrSiteName.Size = New System.Drawing.Size(366, 22)
		Me.textstrSiteName.MaxLength = 50
		Me.layoutManagerformeaAsset.Controls.Add(Me.textstrSiteName, 1, 3)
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
		Me.label1strConditionDescription.AutoSize = true
		Me.label1strConditionDescription.StyleSetName = "FieldUltraLabel"
		Me.label1strConditionDescription.Text = "str Condition Description  :"
		Me.label1strConditionDescription.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
		Me.label1strConditionDescription.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top
		Me.label1strConditionDescription.Appearance.ForeColor = System.Drawing.Color.Black
		Me.layoutManagerformeaAsset.Controls.Add(Me.label1strConditionDescription, 0, 4)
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
		Me.textstrConditionDescription.TabIndex = 4
		Me.textstrConditionDescription.Size = New System.Drawing.Size(366, 22)
		Me.textstrConditionDescription.MaxLength = 50
		Me.layoutManagerformeaAsset.Controls.Add(Me.textstrConditionDescription, 1, 4)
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
		Me.label1strSerialNo.AutoSize = true
		Me.label1strSerialNo.StyleSetName = "FieldUltraLabel"
		Me.label1strSerialNo.Text = "str Serial No  :"
		Me.label1strSerialNo.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
		Me.label1strSerialNo.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top
		Me.label1strSerialNo.Appearance.ForeColor = System.Drawing.Color.Black
		Me.layoutManagerformeaAsset.Controls.Add(Me.label1strSerialNo, 0, 5)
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
		Me.textstrSerialNo.TabIndex = 5
		Me.textstrSerialNo.Size = New System.Drawing.Size(366, 22)
		Me.textstrSerialNo.MaxLength = 50
		Me.layoutManagerformeaAsset.Controls.Add(Me.textstrSerialNo, 1, 5)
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
		Me.label1strDepartmentName.AutoSize = true
		Me.label1strDepartmentName.StyleSetName = "FieldUltraLabel"
		Me.label1strDepartmentName.Text = "str Department Name  :"
		Me.label1strDepartmentName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
		Me.label1strDepartmentName.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top
		Me.label1strDepartmentName.Appearance.ForeColor = System.Drawing.Color.Black
		Me.layoutManagerformeaAsset.Controls.Add(Me.label1strDepartmentName, 0, 6)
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
		Me.textstrDepartmentName.TabIndex = 6
		Me.textstrDepartmentName.Size = New System.Drawing.Size(366, 22)
		Me.textstrDepartmentName.MaxLength = 50
		Me.layoutManagerformeaAsset.Controls.Add(Me.textstrDepartmentName, 1, 6)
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
		Me.label1strCategoryDescription.AutoSize = true
		Me.label1strCategoryDescription.StyleSetName = "FieldUltraLabel"
		Me.label1strCategoryDescription.Text = "str Category Description  :"
		Me.label1strCategoryDescription.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
		Me.label1strCategoryDescription.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top
		Me.label1strCategoryDescription.Appearance.ForeColor = System.Drawing.Color.Black
		Me.layoutManagerformeaAsset.Controls.Add(Me.label1strCategoryDescription, 0, 7)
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
		Me.textstrCategoryDescription.TabIndex = 7
		Me.textstrCategoryDescription.Size = New System.Drawing.Size(366, 22)
		Me.textstrCategoryDescription.MaxLength = 50
		Me.layoutManagerformeaAsset.Controls.Add(Me.textstrCategoryDescription, 1, 7)
		Me.layoutManagerformeaAsset.SetColumnSpan(Me.textstrCategoryDescription, 1)
		Me.layoutManagerformeaAsset.SetRowSpan(Me.textstrCategoryDescription, 1)
		Me.textstrCategoryDescription.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
		Me.textstrCategoryDescription.MinimumSize = New System.Drawing.Size(366, 22)
		'
		'label1boolIsDisposed
		'
		Me.label1boolIsDisposed.Name = "label1boolIsDisposed"
		Me.label1boolIsDisposed.TabIndex = 1
		Me.label1boolIsDisposed.Tag = "labelboolIsDisposed"
		Me.label1boolIsDisposed.AutoSize = true
		Me.label1boolIsDisposed.StyleSetName = "FieldUltraLabel"
		Me.label1boolIsDisposed.Text = "bool Is Disposed  :"
		Me.label1boolIsDisposed.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
		Me.label1boolIsDisposed.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top
		Me.label1boolIsDisposed.Appearance.ForeColor = System.Drawing.Color.Black
		Me.layoutManagerformeaAsset.Controls.Add(Me.label1boolIsDisposed, 0, 8)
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
		Me.checkboolIsDisposed.TabIndex = 8
		Me.checkboolIsDisposed.Size = New System.Drawing.Size(13, 13)
		Me.layoutManagerformeaAsset.Controls.Add(Me.checkboolIsDisposed, 1, 8)
		Me.layoutManagerformeaAsset.SetColumnSpan(Me.checkboolIsDisposed, 1)
		Me.layoutManagerformeaAsset.SetRowSpan(Me.checkboolIsDisposed, 1)
		Me.checkboolIsDisposed.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
		Me.checkboolIsDisposed.MinimumSize = New System.Drawing.Size(13, 13)
		'
		'userControlDataGridvwAssetIsCheckedOut
		'
		Me.layoutManagerformeaAsset.Controls.Add(Me.userControlDataGridvwAssetIsCheckedOut, 0, 9)
		Me.layoutManagerformeaAsset.SetColumnSpan(Me.userControlDataGridvwAssetIsCheckedOut, 2)
		Me.layoutManagerformeaAsset.SetRowSpan(Me.userControlDataGridvwAssetIsCheckedOut, 1)
		Me.userControlDataGridvwAssetIsCheckedOut.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
		Me.userControlDataGridvwAssetIsCheckedOut.MinimumSize = New System.Drawing.Size(100, 100)
		Me.userControlDataGridvwAssetIsCheckedOut.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Controls.Add(Me.layoutManagerformeaAsset)
		Me.userControlDataGridvwAssetIsCheckedOut.Name = "userControlDataGridvwAssetIsCheckedOut"
		Me.userControlDataGridvwAssetIsCheckedOut.Dock = System.Windows.Forms.DockStyle.Fill
		Me.userControlDataGridvwAssetIsCheckedOut.DockPadding.All = 5
		Me.userControlDataGridvwAssetIsCheckedOut.FillAtStartup = false
		Me.userControlDataGridvwAssetIsCheckedOut.TabIndex = 6
		Me.userControlDataGridvwAssetIsCheckedOut.Location = New System.Drawing.Point(0, 0)
		Me.userControlDataGridvwAssetIsCheckedOut.Size = New System.Drawing.Size(645, 350)
		Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwAssetIsCheckedOut.DataGrid
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6, 13)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.DockPadding.All = 5
		Me.Name = "eaAssetWorkWith"
		Me.Text = "Work With eaAsset"
		Me.layoutManagerformeaAsset.ResumeLayout(false)
		Me.layoutManagerformeaAsset.PerformLayout
		CType(Me.textstrAssetNo,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.textstrLocationName,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.textstrSiteName,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.textstrConditionDescription,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.textstrSerialNo,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.textstrDepartmentName,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.textstrCategoryDescription,System.ComponentModel.ISupportInitialize).EndInit
		Me.ResumeLayout(false)

    End Sub

    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog
    Private layoutManagerformeaAsset As System.Windows.Forms.TableLayoutPanel
    Protected WithEvents label1boolIsCheckedOut As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents checkboolIsCheckedOut As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Protected WithEvents label1strAssetNo As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrAssetNo As Infragistics.Win.UltraWinEditors.UltraTextEditor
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
    Protected WithEvents label1boolIsDisposed As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents checkboolIsDisposed As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Protected WithEvents userControlDataGridvwAssetIsCheckedOut As NetAdvantage.SmartParts.vwAssetIsCheckedOutUserDataGrid
End Class
End Namespace
