Option Strict Off
Option Explicit On

Namespace SmartParts
Partial Class vwLocationUserControl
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
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
	Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog
	Private smartPartInfo1 As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo
	Private layoutManagerformeaLocation As System.Windows.Forms.TableLayoutPanel

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwLocationUserControl))
        Me.layoutManagerformeaLocation = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformeaLocation.SuspendLayout()
        CType(Me.layoutManagerformeaLocation, System.Windows.Forms.Panel).AutoSize = True
        Me.layoutManagerformeaLocation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformeaLocation.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaLocation.AutoScroll = False
        Me.layoutManagerformeaLocation.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaLocation.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformeaLocation.ColumnCount = 2
        Me.layoutManagerformeaLocation.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaLocation.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaLocation.RowCount = 3
        Me.layoutManagerformeaLocation.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaLocation.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaLocation.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.label1intSiteID = New Infragistics.Win.Misc.UltraLabel
        Me.textintSiteID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.label1strLocationName = New Infragistics.Win.Misc.UltraLabel
        Me.textstrLocationName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.userControlDataGridvwLocation = New NetAdvantage.SmartParts.vwLocationUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textintSiteID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textstrLocationName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1intSiteID
        '
        Me.label1intSiteID.Name = "label1intSiteID"
        Me.label1intSiteID.TabIndex = 1
        Me.label1intSiteID.Tag = "labelintSiteID"
        Me.label1intSiteID.AutoSize = True
        Me.label1intSiteID.StyleSetName = "FieldUltraLabel"
        Me.label1intSiteID.Text = "int Site ID   :"
        Me.label1intSiteID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1intSiteID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.label1intSiteID.Appearance.ForeColor = System.Drawing.Color.Black
        Me.layoutManagerformeaLocation.Controls.Add(Me.label1intSiteID, 0, 0)
        Me.layoutManagerformeaLocation.SetColumnSpan(Me.label1intSiteID, 1)
        Me.layoutManagerformeaLocation.SetRowSpan(Me.label1intSiteID, 1)
        Me.label1intSiteID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1intSiteID.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textintSiteID
        '
        Me.textintSiteID.Location = New System.Drawing.Point(0, 0)
        Me.textintSiteID.Name = "textintSiteID"
        Me.textintSiteID.Tag = "intSiteID"
        Me.textintSiteID.TabIndex = 0
        Me.textintSiteID.Size = New System.Drawing.Size(51, 22)
        Me.textintSiteID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textintSiteID.Enter, AddressOf numericEditor_Enter
        Me.textintSiteID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
        Me.textintSiteID.MaskInput = "{LOC}-nnnnn"
        Me.layoutManagerformeaLocation.Controls.Add(Me.textintSiteID, 1, 0)
        Me.layoutManagerformeaLocation.SetColumnSpan(Me.textintSiteID, 1)
        Me.layoutManagerformeaLocation.SetRowSpan(Me.textintSiteID, 1)
        Me.textintSiteID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textintSiteID.MinimumSize = New System.Drawing.Size(51, 22)
        '
        'label1strLocationName
        '
        Me.label1strLocationName.Name = "label1strLocationName"
        Me.label1strLocationName.TabIndex = 1
        Me.label1strLocationName.Tag = "labelstrLocationName"
        Me.label1strLocationName.AutoSize = True
        Me.label1strLocationName.StyleSetName = "FieldUltraLabel"
        Me.label1strLocationName.Text = "str Location Name   :"
        Me.label1strLocationName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strLocationName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.label1strLocationName.Appearance.ForeColor = System.Drawing.Color.Black
        Me.layoutManagerformeaLocation.Controls.Add(Me.label1strLocationName, 0, 1)
        Me.layoutManagerformeaLocation.SetColumnSpan(Me.label1strLocationName, 1)
        Me.layoutManagerformeaLocation.SetRowSpan(Me.label1strLocationName, 1)
        Me.label1strLocationName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strLocationName.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrLocationName
        '
        Me.textstrLocationName.Location = New System.Drawing.Point(0, 0)
        Me.textstrLocationName.Name = "textstrLocationName"
        Me.textstrLocationName.Tag = "strLocationName"
        Me.textstrLocationName.TabIndex = 1
        Me.textstrLocationName.Size = New System.Drawing.Size(366, 22)
        Me.textstrLocationName.MaxLength = 50
        Me.layoutManagerformeaLocation.Controls.Add(Me.textstrLocationName, 1, 1)
        Me.layoutManagerformeaLocation.SetColumnSpan(Me.textstrLocationName, 1)
        Me.layoutManagerformeaLocation.SetRowSpan(Me.textstrLocationName, 1)
        Me.textstrLocationName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrLocationName.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'userControlDataGridvwLocation
        '
        Me.layoutManagerformeaLocation.Controls.Add(Me.userControlDataGridvwLocation, 0, 2)
        Me.layoutManagerformeaLocation.SetColumnSpan(Me.userControlDataGridvwLocation, 2)
        Me.layoutManagerformeaLocation.SetRowSpan(Me.userControlDataGridvwLocation, 1)
        Me.userControlDataGridvwLocation.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwLocation.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwLocation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformeaLocation)
        Me.userControlDataGridvwLocation.Name = "userControlDataGridvwLocation"
        Me.userControlDataGridvwLocation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridvwLocation.DockPadding.All = 5
        Me.userControlDataGridvwLocation.FillAtStartup = False
        Me.userControlDataGridvwLocation.TabIndex = 6
        Me.userControlDataGridvwLocation.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwLocation.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = CType(Me.userControlDataGridvwLocation.DataGrid, Infragistics.Win.UltraWinGrid.UltraGrid)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        '
        'eaLocationWorkWith
        '
        Me.DockPadding.All = 5
        Me.Name = "eaLocationWorkWith"
        Me.Text = "Work With eaLocation"
        AddHandler Me.Load, AddressOf Me.vwLocationUserControl_Load
        Me.layoutManagerformeaLocation.ResumeLayout(False)
        Me.layoutManagerformeaLocation.PerformLayout()
        CType(Me.textintSiteID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textstrLocationName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#Region "Added Controls"

    Protected WithEvents label1intSiteID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textintSiteID As Infragistics.Win.UltraWinEditors.UltraNumericEditor

    Protected WithEvents label1strLocationName As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrLocationName As Infragistics.Win.UltraWinEditors.UltraTextEditor



    Protected WithEvents userControlDataGridvwLocation As vwLocationUserDataGrid

#End Region
End Class
End Namespace
