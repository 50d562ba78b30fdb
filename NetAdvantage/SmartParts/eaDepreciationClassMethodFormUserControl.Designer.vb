Namespace SmartParts
Partial Class eaDepreciationClassMethodFormUserControl
   Inherits System.Windows.Forms.UserControl

   Private WithEvents contextMenu1 As System.Windows.Forms.ContextMenu
   Private WithEvents SetNullItem As System.Windows.Forms.MenuItem
   Private WithEvents toolTip1 As System.Windows.Forms.ToolTip
   Private WithEvents errorProvider1 As System.Windows.Forms.ErrorProvider
   Private WithEvents errorProviderValidator1 As Deklarit.Win.ErrorProviderValidator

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

   'NOTE: The following procedure is required by the Windows Form Designer
   'It can be modified using the Windows Form Designer.  
   'Do not modify it using the code editor.
   <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponent()
      Me.components = New System.ComponentModel.Container
      Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaDepreciationClassMethodFormUserControl))
      Me.contextMenu1 = New System.Windows.Forms.ContextMenu
      Me.SetNullItem = New System.Windows.Forms.MenuItem
      Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
      Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
      Me.errorProviderValidator1 = New Deklarit.Win.ErrorProviderValidator(Me.components)
      Me.bindingSourceeaDepreciationClassMethod = New System.Windows.Forms.BindingSource(Me.components)
      CType(Me.bindingSourceeaDepreciationClassMethod, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.layoutManagerformeaDepreciationClassMethod = New System.Windows.Forms.TableLayoutPanel
      Me.layoutManagerformeaDepreciationClassMethod.SuspendLayout()
      CType(Me.layoutManagerformeaDepreciationClassMethod, System.Windows.Forms.Panel).AutoSize = True
      Me.layoutManagerformeaDepreciationClassMethod.Dock = System.Windows.Forms.DockStyle.Fill
      Me.layoutManagerformeaDepreciationClassMethod.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
      Me.layoutManagerformeaDepreciationClassMethod.AutoScroll = False
      Me.layoutManagerformeaDepreciationClassMethod.Location = New System.Drawing.Point(0, 0)
      Me.layoutManagerformeaDepreciationClassMethod.Size = New System.Drawing.Size(0, 0)
      Me.layoutManagerformeaDepreciationClassMethod.ColumnCount = 2
      Me.layoutManagerformeaDepreciationClassMethod.RowCount = 2
      Me.layoutManagerformeaDepreciationClassMethod.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
      Me.layoutManagerformeaDepreciationClassMethod.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
      Me.layoutManagerformeaDepreciationClassMethod.RowStyles.Add(New System.Windows.Forms.RowStyle)
      Me.layoutManagerformeaDepreciationClassMethod.RowStyles.Add(New System.Windows.Forms.RowStyle)
      Me.label1DepreciationClassMethodDescription = New Infragistics.Win.Misc.UltraLabel
      Me.textDepreciationClassMethodDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor
      CType(Me.textDepreciationClassMethodDescription, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.dseaDepreciationClassMethodDataSet1 = New ZenlaRix.eaDepreciationClassMethodDataSet
      CType(Me.dseaDepreciationClassMethodDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.SuspendLayout()
      '
      'dseaDepreciationClassMethodDataSet1
      '
      Me.dseaDepreciationClassMethodDataSet1.DataSetName = "dseaDepreciationClassMethod"
      Me.dseaDepreciationClassMethodDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
      '
      'bindingSourceeaDepreciationClassMethod
      '
      Me.bindingSourceeaDepreciationClassMethod.DataSource = Me.dseaDepreciationClassMethodDataSet1
      Me.bindingSourceeaDepreciationClassMethod.DataMember = "eaDepreciationClassMethod"
      CType(Me.bindingSourceeaDepreciationClassMethod, System.ComponentModel.ISupportInitialize).BeginInit()
      '
      'label1DepreciationClassMethodDescription
      '
      Me.label1DepreciationClassMethodDescription.Location = New System.Drawing.Point(0, 0)
      Me.label1DepreciationClassMethodDescription.Name = "label1DepreciationClassMethodDescription"
      Me.label1DepreciationClassMethodDescription.TabIndex = 1
      Me.label1DepreciationClassMethodDescription.Tag = "labelDepreciationClassMethodDescription"
      Me.label1DepreciationClassMethodDescription.Text = "Depreciation Class Method Description:"
      Me.label1DepreciationClassMethodDescription.StyleSetName = "FieldUltraLabel"
      CType(Me.label1DepreciationClassMethodDescription, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
      Me.label1DepreciationClassMethodDescription.Anchor = System.Windows.Forms.AnchorStyles.Left
      Me.label1DepreciationClassMethodDescription.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
      Me.label1DepreciationClassMethodDescription.Appearance.ForeColor = System.Drawing.Color.Black
      Me.label1DepreciationClassMethodDescription.BackColor = System.Drawing.Color.Transparent
      Me.layoutManagerformeaDepreciationClassMethod.Controls.Add(Me.label1DepreciationClassMethodDescription, 0, 0)
      Me.layoutManagerformeaDepreciationClassMethod.SetColumnSpan(Me.label1DepreciationClassMethodDescription, 1)
      Me.layoutManagerformeaDepreciationClassMethod.SetRowSpan(Me.label1DepreciationClassMethodDescription, 1)
      Me.label1DepreciationClassMethodDescription.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
      Me.label1DepreciationClassMethodDescription.MinimumSize = New System.Drawing.Size(0, 0)
      Me.label1DepreciationClassMethodDescription.Size = New System.Drawing.Size(259, 23)

      '
      'textDepreciationClassMethodDescription
      '
      Me.textDepreciationClassMethodDescription.Location = New System.Drawing.Point(0, 0)
      Me.textDepreciationClassMethodDescription.Name = "textDepreciationClassMethodDescription"
      Me.textDepreciationClassMethodDescription.Tag = "DepreciationClassMethodDescription"
      Me.textDepreciationClassMethodDescription.TabIndex = 0
      Me.textDepreciationClassMethodDescription.Anchor = System.Windows.Forms.AnchorStyles.Left
      AddHandler Me.textDepreciationClassMethodDescription.MouseEnter, AddressOf Me.mouseEnter_Text
      Me.textDepreciationClassMethodDescription.ReadOnly = False
      Me.textDepreciationClassMethodDescription.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaDepreciationClassMethod, "DepreciationClassMethodDescription"))
      Me.textDepreciationClassMethodDescription.MaxLength = 50
      Me.layoutManagerformeaDepreciationClassMethod.Controls.Add(Me.textDepreciationClassMethodDescription, 1, 0)
      Me.layoutManagerformeaDepreciationClassMethod.SetColumnSpan(Me.textDepreciationClassMethodDescription, 1)
      Me.layoutManagerformeaDepreciationClassMethod.SetRowSpan(Me.textDepreciationClassMethodDescription, 1)
      Me.textDepreciationClassMethodDescription.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
      Me.textDepreciationClassMethodDescription.MinimumSize = New System.Drawing.Size(366, 22)
      Me.textDepreciationClassMethodDescription.Size = New System.Drawing.Size(366, 22)

      Me.Controls.Add(Me.layoutManagerformeaDepreciationClassMethod)
      '
      'SetNullItem
      '
      Me.SetNullItem.Index = 0
      Me.SetNullItem.Text = "Set Null"
      AddHandler Me.SetNullItem.Click, AddressOf Me.SetNullItem_Click
      '
      'contextMenu1
      '
      AddHandler Me.contextMenu1.Popup, AddressOf Me.contextMenu1_Popup
      Me.contextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SetNullItem})
      '
      'errorProvider1
      '
      Me.errorProvider1.DataSource = Me.bindingSourceeaDepreciationClassMethod
      '
      'errorProviderValidator1
      '
      Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
      '
      'eaDepreciationClassMethodFormUserControl
      '
      Me.Name = "eaDepreciationClassMethodFormUserControl"
      Me.Text = "eaDepreciationClassMethod"
      CType(Me, System.Windows.Forms.UserControl).AutoSize = True
      Me.AutoScroll = True
      AddHandler Me.Load, AddressOf Me.eaDepreciationClassMethodFormUserControl_Load
      Me.layoutManagerformeaDepreciationClassMethod.ResumeLayout(False)
      Me.layoutManagerformeaDepreciationClassMethod.PerformLayout()
      CType(Me.bindingSourceeaDepreciationClassMethod, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.textDepreciationClassMethodDescription, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.dseaDepreciationClassMethodDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
      Me.ResumeLayout(False)
      Me.PerformLayout()

   End Sub

   Private bindingSourceeaDepreciationClassMethod As System.Windows.Forms.BindingSource

   Protected layoutManagerformeaDepreciationClassMethod As System.Windows.Forms.TableLayoutPanel

   Protected WithEvents label1DepreciationClassMethodDescription As Infragistics.Win.Misc.UltraLabel
   Protected WithEvents textDepreciationClassMethodDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor

End Class
End Namespace
