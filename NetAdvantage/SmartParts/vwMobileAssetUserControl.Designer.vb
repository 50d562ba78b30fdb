Imports System.ComponentModel

Namespace SmartParts
    Partial Public Class vwMobileAssetUserControl
        Inherits System.Windows.Forms.UserControl

        Private components As IContainer = Nothing
        Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
        Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog
        Private layoutManagerformeaMobileNewAsset As System.Windows.Forms.TableLayoutPanel
        Protected WithEvents label1strAssetNo As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textstrAssetNo As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Protected WithEvents userControlDataGridvwMobileAsset As vwMobileAssetUserDataGrid

#Region " Component Designer generated code "

        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub


        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container()
            Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwMobileAssetUserControl))
            Me.layoutManagerformeaMobileNewAsset = New System.Windows.Forms.TableLayoutPanel()
            Me.layoutManagerformeaMobileNewAsset.SuspendLayout()
            CType(Me.layoutManagerformeaMobileNewAsset, System.Windows.Forms.Panel).AutoSize = True
            Me.layoutManagerformeaMobileNewAsset.Dock = System.Windows.Forms.DockStyle.Fill
            Me.layoutManagerformeaMobileNewAsset.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
            Me.layoutManagerformeaMobileNewAsset.AutoScroll = False
            Me.layoutManagerformeaMobileNewAsset.Location = New System.Drawing.Point(0, 0)
            Me.layoutManagerformeaMobileNewAsset.Size = New System.Drawing.Size(0, 0)
            layoutManagerformeaMobileNewAsset.ColumnCount = 2
            layoutManagerformeaMobileNewAsset.ColumnStyles.Add(New ColumnStyle())
            layoutManagerformeaMobileNewAsset.ColumnStyles.Add(New ColumnStyle())
            layoutManagerformeaMobileNewAsset.RowCount = 2
            layoutManagerformeaMobileNewAsset.RowStyles.Add(New RowStyle())
            layoutManagerformeaMobileNewAsset.RowStyles.Add(New RowStyle())
            Me.label1strAssetNo = New Infragistics.Win.Misc.UltraLabel()
            Me.textstrAssetNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.userControlDataGridvwMobileAsset = New vwMobileAssetUserDataGrid
            Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(components)
            Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(components)
            CType(Me.textstrAssetNo, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'label1strAssetNo
            '
            Me.label1strAssetNo.Name = "label1strAssetNo"
            Me.label1strAssetNo.TabIndex = 1
            Me.label1strAssetNo.Tag = "labelstrAssetNo"
            Me.label1strAssetNo.AutoSize = True
            Me.label1strAssetNo.StyleSetName = "FieldUltraLabel"
            Me.label1strAssetNo.Text = "str Asset No  :"
            Me.label1strAssetNo.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1strAssetNo.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)
            Me.label1strAssetNo.Appearance.ForeColor = System.Drawing.Color.Black
            Me.layoutManagerformeaMobileNewAsset.Controls.Add(Me.label1strAssetNo, 0, 0)
            Me.layoutManagerformeaMobileNewAsset.SetColumnSpan(Me.label1strAssetNo, 1)
            Me.layoutManagerformeaMobileNewAsset.SetRowSpan(Me.label1strAssetNo, 1)
            Me.label1strAssetNo.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1strAssetNo.MinimumSize = New System.Drawing.Size(0, 0)
            '
            'textstrAssetNo
            '
            Me.textstrAssetNo.Location = New System.Drawing.Point(0, 0)
            Me.textstrAssetNo.Name = "textstrAssetNo"
            Me.textstrAssetNo.Tag = "strAssetNo"
            Me.textstrAssetNo.TabIndex = 0

            Me.textstrAssetNo.Size = New System.Drawing.Size(366, 22)

            Me.textstrAssetNo.MaxLength = 50
            Me.layoutManagerformeaMobileNewAsset.Controls.Add(Me.textstrAssetNo, 1, 0)
            Me.layoutManagerformeaMobileNewAsset.SetColumnSpan(Me.textstrAssetNo, 1)
            Me.layoutManagerformeaMobileNewAsset.SetRowSpan(Me.textstrAssetNo, 1)
            Me.textstrAssetNo.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textstrAssetNo.MinimumSize = New System.Drawing.Size(366, 22)
            Me.layoutManagerformeaMobileNewAsset.Controls.Add(Me.userControlDataGridvwMobileAsset, 0, 1)
            Me.layoutManagerformeaMobileNewAsset.SetColumnSpan(Me.userControlDataGridvwMobileAsset, 2)
            Me.layoutManagerformeaMobileNewAsset.SetRowSpan(Me.userControlDataGridvwMobileAsset, 1)
            Me.userControlDataGridvwMobileAsset.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
            Me.userControlDataGridvwMobileAsset.MinimumSize = New System.Drawing.Size(100, 100)
            Me.userControlDataGridvwMobileAsset.Dock = DockStyle.Fill
            Me.Controls.Add(Me.layoutManagerformeaMobileNewAsset)

            '
            'userControlDataGridvwMobileAsset
            '
            Me.userControlDataGridvwMobileAsset.Name = "userControlDataGridvwMobileAsset"
            Me.userControlDataGridvwMobileAsset.Dock = DockStyle.Fill
            Me.userControlDataGridvwMobileAsset.DockPadding.All = 5
            Me.userControlDataGridvwMobileAsset.FillAtStartup = False
            Me.userControlDataGridvwMobileAsset.TabIndex = 6
            Me.userControlDataGridvwMobileAsset.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridvwMobileAsset.Size = New System.Drawing.Size(645, 350)

            '
            'ultraGridPrintDocument1
            '
            Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwMobileAsset.DataGrid

            '
            'vwMobileAssetWorkWith
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.DockPadding.All = 5
            Me.Name = "eaMobileNewAssetWorkWith"
            Me.Text = "Work With eaMobileNewAsset"
            AddHandler Me.Load, AddressOf Me.vwMobileAssetUserControl_Load
            Me.layoutManagerformeaMobileNewAsset.ResumeLayout(False)
            Me.layoutManagerformeaMobileNewAsset.PerformLayout()
            CType(Me.textstrAssetNo, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub
#End Region

    End Class

End Namespace
