Option Strict Off
Option Explicit On


Namespace SmartParts
Partial Class sAssetViewUserControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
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
    Protected WithEvents userControlDataGridsAssetView As sAssetViewUserDataGrid
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(sAssetViewUserControl))
        Me.layoutManagerformeaAsset = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformeaAsset.SuspendLayout()
        CType(Me.layoutManagerformeaAsset, System.Windows.Forms.Panel).AutoSize = True
        Me.layoutManagerformeaAsset.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformeaAsset.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaAsset.AutoScroll = False
        Me.layoutManagerformeaAsset.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaAsset.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformeaAsset.ColumnCount = 2
        Me.layoutManagerformeaAsset.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaAsset.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaAsset.RowCount = 9
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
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
        Me.label1strAssetNo = New Infragistics.Win.Misc.UltraLabel
        Me.textstrAssetNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1boolIsDisposed = New Infragistics.Win.Misc.UltraLabel
        Me.checkboolIsDisposed = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.userControlDataGridsAssetView = New NetAdvantage.SmartParts.sAssetViewUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textstrLocationName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textstrSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textstrConditionDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textstrSerialNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textstrDepartmentName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textstrCategoryDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textstrAssetNo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1strLocationName
        '
        Me.label1strLocationName.Name = "label1strLocationName"
        Me.label1strLocationName.TabIndex = 1
        Me.label1strLocationName.Tag = "labelstrLocationName"
        CType(Me.label1strLocationName, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        CType(Me.label1strLocationName, Infragistics.Win.UltraControlBase).StyleSetName = "FieldUltraLabel"
        CType(Me.label1strLocationName, Infragistics.Win.Misc.ControlBase).Text = "str Location Name  :"
        CType(Me.label1strLocationName, Infragistics.Win.Misc.ControlBase).Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        CType(Me.label1strLocationName, System.Windows.Forms.Control).Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        CType(Me.label1strLocationName, Infragistics.Win.Misc.ControlBase).Appearance.ForeColor = System.Drawing.Color.Black
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1strLocationName, 0, 0)
        Me.layoutManagerformeaAsset.SetColumnSpan(Me.label1strLocationName, 1)
        Me.layoutManagerformeaAsset.SetRowSpan(Me.label1strLocationName, 1)
        CType(Me.label1strLocationName, System.Windows.Forms.Control).Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        CType(Me.label1strLocationName, System.Windows.Forms.Control).MinimumSize = New System.Drawing.Size(0, 0)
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
        CType(Me.label1strSiteName, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        CType(Me.label1strSiteName, Infragistics.Win.UltraControlBase).StyleSetName = "FieldUltraLabel"
        CType(Me.label1strSiteName, Infragistics.Win.Misc.ControlBase).Text = "str Site Name  :"
        CType(Me.label1strSiteName, Infragistics.Win.Misc.ControlBase).Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        CType(Me.label1strSiteName, System.Windows.Forms.Control).Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        CType(Me.label1strSiteName, Infragistics.Win.Misc.ControlBase).Appearance.ForeColor = System.Drawing.Color.Black
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1strSiteName, 0, 1)
        Me.layoutManagerformeaAsset.SetColumnSpan(Me.label1strSiteName, 1)
        Me.layoutManagerformeaAsset.SetRowSpan(Me.label1strSiteName, 1)
        CType(Me.label1strSiteName, System.Windows.Forms.Control).Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        CType(Me.label1strSiteName, System.Windows.Forms.Control).MinimumSize = New System.Drawing.Size(0, 0)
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
        CType(Me.label1strConditionDescription, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        CType(Me.label1strConditionDescription, Infragistics.Win.UltraControlBase).StyleSetName = "FieldUltraLabel"
        CType(Me.label1strConditionDescription, Infragistics.Win.Misc.ControlBase).Text = "str Condition Description  :"
        CType(Me.label1strConditionDescription, Infragistics.Win.Misc.ControlBase).Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        CType(Me.label1strConditionDescription, System.Windows.Forms.Control).Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        CType(Me.label1strConditionDescription, Infragistics.Win.Misc.ControlBase).Appearance.ForeColor = System.Drawing.Color.Black
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1strConditionDescription, 0, 2)
        Me.layoutManagerformeaAsset.SetColumnSpan(Me.label1strConditionDescription, 1)
        Me.layoutManagerformeaAsset.SetRowSpan(Me.label1strConditionDescription, 1)
        CType(Me.label1strConditionDescription, System.Windows.Forms.Control).Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        CType(Me.label1strConditionDescription, System.Windows.Forms.Control).MinimumSize = New System.Drawing.Size(0, 0)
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
        CType(Me.label1strSerialNo, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        CType(Me.label1strSerialNo, Infragistics.Win.UltraControlBase).StyleSetName = "FieldUltraLabel"
        CType(Me.label1strSerialNo, Infragistics.Win.Misc.ControlBase).Text = "str Serial No  :"
        CType(Me.label1strSerialNo, Infragistics.Win.Misc.ControlBase).Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        CType(Me.label1strSerialNo, System.Windows.Forms.Control).Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        CType(Me.label1strSerialNo, Infragistics.Win.Misc.ControlBase).Appearance.ForeColor = System.Drawing.Color.Black
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1strSerialNo, 0, 3)
        Me.layoutManagerformeaAsset.SetColumnSpan(Me.label1strSerialNo, 1)
        Me.layoutManagerformeaAsset.SetRowSpan(Me.label1strSerialNo, 1)
        CType(Me.label1strSerialNo, System.Windows.Forms.Control).Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        CType(Me.label1strSerialNo, System.Windows.Forms.Control).MinimumSize = New System.Drawing.Size(0, 0)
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
        CType(Me.label1strDepartmentName, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        CType(Me.label1strDepartmentName, Infragistics.Win.UltraControlBase).StyleSetName = "FieldUltraLabel"
        CType(Me.label1strDepartmentName, Infragistics.Win.Misc.ControlBase).Text = "str Department Name  :"
        CType(Me.label1strDepartmentName, Infragistics.Win.Misc.ControlBase).Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        CType(Me.label1strDepartmentName, System.Windows.Forms.Control).Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        CType(Me.label1strDepartmentName, Infragistics.Win.Misc.ControlBase).Appearance.ForeColor = System.Drawing.Color.Black
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1strDepartmentName, 0, 4)
        Me.layoutManagerformeaAsset.SetColumnSpan(Me.label1strDepartmentName, 1)
        Me.layoutManagerformeaAsset.SetRowSpan(Me.label1strDepartmentName, 1)
        CType(Me.label1strDepartmentName, System.Windows.Forms.Control).Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        CType(Me.label1strDepartmentName, System.Windows.Forms.Control).MinimumSize = New System.Drawing.Size(0, 0)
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
        CType(Me.label1strCategoryDescription, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        CType(Me.label1strCategoryDescription, Infragistics.Win.UltraControlBase).StyleSetName = "FieldUltraLabel"
        CType(Me.label1strCategoryDescription, Infragistics.Win.Misc.ControlBase).Text = "str Category Description  :"
        CType(Me.label1strCategoryDescription, Infragistics.Win.Misc.ControlBase).Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        CType(Me.label1strCategoryDescription, System.Windows.Forms.Control).Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        CType(Me.label1strCategoryDescription, Infragistics.Win.Misc.ControlBase).Appearance.ForeColor = System.Drawing.Color.Black
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1strCategoryDescription, 0, 5)
        Me.layoutManagerformeaAsset.SetColumnSpan(Me.label1strCategoryDescription, 1)
        Me.layoutManagerformeaAsset.SetRowSpan(Me.label1strCategoryDescription, 1)
        CType(Me.label1strCategoryDescription, System.Windows.Forms.Control).Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        CType(Me.label1strCategoryDescription, System.Windows.Forms.Control).MinimumSize = New System.Drawing.Size(0, 0)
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
        CType(Me.label1strAssetNo, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        CType(Me.label1strAssetNo, Infragistics.Win.UltraControlBase).StyleSetName = "FieldUltraLabel"
        CType(Me.label1strAssetNo, Infragistics.Win.Misc.ControlBase).Text = "str Asset No  :"
        CType(Me.label1strAssetNo, Infragistics.Win.Misc.ControlBase).Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        CType(Me.label1strAssetNo, System.Windows.Forms.Control).Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        CType(Me.label1strAssetNo, Infragistics.Win.Misc.ControlBase).Appearance.ForeColor = System.Drawing.Color.Black
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1strAssetNo, 0, 6)
        Me.layoutManagerformeaAsset.SetColumnSpan(Me.label1strAssetNo, 1)
        Me.layoutManagerformeaAsset.SetRowSpan(Me.label1strAssetNo, 1)
        CType(Me.label1strAssetNo, System.Windows.Forms.Control).Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        CType(Me.label1strAssetNo, System.Windows.Forms.Control).MinimumSize = New System.Drawing.Size(0, 0)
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
        CType(Me.label1boolIsDisposed, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        CType(Me.label1boolIsDisposed, Infragistics.Win.UltraControlBase).StyleSetName = "FieldUltraLabel"
        CType(Me.label1boolIsDisposed, Infragistics.Win.Misc.ControlBase).Text = "bool Is Disposed  :"
        CType(Me.label1boolIsDisposed, Infragistics.Win.Misc.ControlBase).Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        CType(Me.label1boolIsDisposed, System.Windows.Forms.Control).Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        CType(Me.label1boolIsDisposed, Infragistics.Win.Misc.ControlBase).Appearance.ForeColor = System.Drawing.Color.Black
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1boolIsDisposed, 0, 7)
        Me.layoutManagerformeaAsset.SetColumnSpan(Me.label1boolIsDisposed, 1)
        Me.layoutManagerformeaAsset.SetRowSpan(Me.label1boolIsDisposed, 1)
        CType(Me.label1boolIsDisposed, System.Windows.Forms.Control).Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        CType(Me.label1boolIsDisposed, System.Windows.Forms.Control).MinimumSize = New System.Drawing.Size(0, 0)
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
        'userControlDataGridsAssetView
        '
        Me.layoutManagerformeaAsset.Controls.Add(Me.userControlDataGridsAssetView, 0, 8)
        Me.layoutManagerformeaAsset.SetColumnSpan(Me.userControlDataGridsAssetView, 2)
        Me.layoutManagerformeaAsset.SetRowSpan(Me.userControlDataGridsAssetView, 1)
        Me.userControlDataGridsAssetView.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridsAssetView.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridsAssetView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformeaAsset)
        Me.userControlDataGridsAssetView.Name = "userControlDataGridsAssetView"
        Me.userControlDataGridsAssetView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridsAssetView.DockPadding.All = CType(5, Byte)
        Me.userControlDataGridsAssetView.FillAtStartup = False
        Me.userControlDataGridsAssetView.TabIndex = 6
        Me.userControlDataGridsAssetView.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridsAssetView.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridsAssetView.DataGrid
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6, 13)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = CType(5, Byte)
        Me.Name = "eaAssetWorkWith"
        Me.Text = "Work With eaAsset"
        AddHandler Load, AddressOf Me.sAssetViewUserControl_Load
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

End Class
End Namespace
