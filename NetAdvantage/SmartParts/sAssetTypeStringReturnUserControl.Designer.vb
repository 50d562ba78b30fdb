Imports System.Resources
Imports Deklarit.Resources
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Commands
Imports Deklarit.Practices.CompositeUI.Services
Imports Microsoft.Practices.ObjectBuilder
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts

Imports ZenlaRix

Imports NetAdvantage.Controllers
Imports NetAdvantage.WorkItems

Namespace SmartParts
    
    Partial Class sAssetTypeStringReturnUserControl
        Inherits Global.System.Windows.Forms.UserControl
        
        'UserControl reemplaza a Dispose para limpiar la lista de componentes.
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub
        
        'Requerido por el Diseñador de Windows Forms
        Private components As System.ComponentModel.IContainer = Nothing
        
        Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
        
        Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog
        
        Private smartPartInfo1 As SmartPartInfo
        
        Private layoutManagerformeaAssetType As System.Windows.Forms.TableLayoutPanel
        
        'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
        'Se puede modificar usando el Diseñador de Windows Forms.  
        'No lo modifique con el editor de código.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container
            Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(sAssetTypeStringReturnUserControl))
            Me.layoutManagerformeaAssetType = New System.Windows.Forms.TableLayoutPanel
            Me.layoutManagerformeaAssetType.SuspendLayout()
            '
            'layoutManagerformeaAssetType
            '
            Me.layoutManagerformeaAssetType.AutoSize = True
            Me.layoutManagerformeaAssetType.Dock = System.Windows.Forms.DockStyle.Fill
            Me.layoutManagerformeaAssetType.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
            Me.layoutManagerformeaAssetType.AutoScroll = False
            Me.layoutManagerformeaAssetType.Location = New System.Drawing.Point(0, 0)
            Me.layoutManagerformeaAssetType.Size = New System.Drawing.Size(0, 0)
            Me.layoutManagerformeaAssetType.ColumnCount = 2
            Me.layoutManagerformeaAssetType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.layoutManagerformeaAssetType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.layoutManagerformeaAssetType.RowCount = 2
            Me.layoutManagerformeaAssetType.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformeaAssetType.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.label1intAssetTypeID = New Infragistics.Win.Misc.UltraLabel
            Me.textintAssetTypeID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.userControlDataGridsAssetTypeStringReturn = New sAssetTypeStringReturnUserDataGrid
            Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
            Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
            CType(Me.textintAssetTypeID, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'label1intAssetTypeID
            '
            Me.label1intAssetTypeID.Name = "label1intAssetTypeID"
            Me.label1intAssetTypeID.TabIndex = 1
            Me.label1intAssetTypeID.Tag = "labelintAssetTypeID"
            Me.label1intAssetTypeID.AutoSize = True
            Me.label1intAssetTypeID.StyleSetName = "FieldUltraLabel"
            Me.label1intAssetTypeID.Text = "int Asset Type ID :"
            Me.label1intAssetTypeID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1intAssetTypeID.Anchor = (CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles))
            Me.label1intAssetTypeID.Appearance.ForeColor = System.Drawing.Color.Black
            Me.layoutManagerformeaAssetType.Controls.Add(Me.label1intAssetTypeID, 0, 0)
            Me.layoutManagerformeaAssetType.SetColumnSpan(Me.label1intAssetTypeID, 1)
            Me.layoutManagerformeaAssetType.SetRowSpan(Me.label1intAssetTypeID, 1)
            Me.label1intAssetTypeID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1intAssetTypeID.MinimumSize = New System.Drawing.Size(0, 0)
            '
            'textintAssetTypeID
            '
            Me.textintAssetTypeID.Location = New System.Drawing.Point(0, 0)
            Me.textintAssetTypeID.Name = "textintAssetTypeID"
            Me.textintAssetTypeID.Tag = "intAssetTypeID"
            Me.textintAssetTypeID.TabIndex = 0
            Me.textintAssetTypeID.Size = New System.Drawing.Size(51, 22)
            Me.textintAssetTypeID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            AddHandler Me.textintAssetTypeID.Enter, AddressOf Me.numericEditor_Enter
            Me.textintAssetTypeID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
            Me.textintAssetTypeID.MaskInput = "{LOC}-nnnnn"
            Me.layoutManagerformeaAssetType.Controls.Add(Me.textintAssetTypeID, 1, 0)
            Me.layoutManagerformeaAssetType.SetColumnSpan(Me.textintAssetTypeID, 1)
            Me.layoutManagerformeaAssetType.SetRowSpan(Me.textintAssetTypeID, 1)
            Me.textintAssetTypeID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textintAssetTypeID.MinimumSize = New System.Drawing.Size(51, 22)
            '
            'userControlDataGridsAssetTypeStringReturn
            '
            Me.layoutManagerformeaAssetType.Controls.Add(Me.userControlDataGridsAssetTypeStringReturn, 0, 1)
            Me.layoutManagerformeaAssetType.SetColumnSpan(Me.userControlDataGridsAssetTypeStringReturn, 2)
            Me.layoutManagerformeaAssetType.SetRowSpan(Me.userControlDataGridsAssetTypeStringReturn, 1)
            Me.userControlDataGridsAssetTypeStringReturn.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
            Me.userControlDataGridsAssetTypeStringReturn.MinimumSize = New System.Drawing.Size(100, 100)
            Me.userControlDataGridsAssetTypeStringReturn.Dock = System.Windows.Forms.DockStyle.Fill
            Me.Controls.Add(Me.layoutManagerformeaAssetType)
            Me.userControlDataGridsAssetTypeStringReturn.Name = "userControlDataGridsAssetTypeStringReturn"
            Me.userControlDataGridsAssetTypeStringReturn.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridsAssetTypeStringReturn.DockPadding.All = 5
            Me.userControlDataGridsAssetTypeStringReturn.FillAtStartup = False
            Me.userControlDataGridsAssetTypeStringReturn.TabIndex = 6
            Me.userControlDataGridsAssetTypeStringReturn.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridsAssetTypeStringReturn.Size = New System.Drawing.Size(645, 350)
            '
            'ultraGridPrintDocument1
            '
            Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridsAssetTypeStringReturn.DataGrid
            '
            'eaAssetTypeWorkWith
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.DockPadding.All = 5
            Me.Name = "eaAssetTypeWorkWith"
            Me.Text = "Work With eaAssetType"
            AddHandler Me.Load, AddressOf Me.sAssetTypeStringReturnUserControl_Load
            Me.layoutManagerformeaAssetType.ResumeLayout(False)
            Me.layoutManagerformeaAssetType.PerformLayout()
            CType(Me.textintAssetTypeID, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub
        Protected WithEvents label1intAssetTypeID As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textintAssetTypeID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Protected WithEvents userControlDataGridsAssetTypeStringReturn As sAssetTypeStringReturnUserDataGrid
    End Class
End Namespace
