Imports System.Windows.Forms
Imports Deklarit.Win
Imports CustomResources
Imports Infragistics.Win.Misc
Imports Infragistics.Win.Layout
Imports Infragistics.Win.UltraWinMaskedEdit
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win
Imports System.ComponentModel

Namespace SmartParts
Partial Class eaDiscrepancyStatusFormUserControl
    Inherits System.Windows.Forms.UserControl

    Private WithEvents contextMenu1 As System.Windows.Forms.ContextMenu
    Private WithEvents SetNullItem As System.Windows.Forms.MenuItem
    Private WithEvents toolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents errorProvider1 As System.Windows.Forms.ErrorProvider
    Private WithEvents errorProviderValidator1 As Deklarit.Win.ErrorProviderValidator

    Private bindingSourceDiscrepancyStatus As System.Windows.Forms.BindingSource
    Protected layoutManagerformDiscrepancyStatus As System.Windows.Forms.TableLayoutPanel
    Protected WithEvents label1DiscrepancyStatusDescription As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textDiscrepancyStatusDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor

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
    Private components As System.ComponentModel.IContainer = Nothing

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaDiscrepancyStatusFormUserControl))
        Me.contextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.SetNullItem = New System.Windows.Forms.MenuItem()
        Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.errorProviderValidator1 = New Deklarit.Win.ErrorProviderValidator(Me.components)
        Me.bindingSourceDiscrepancyStatus = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.bindingSourceDiscrepancyStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.layoutManagerformDiscrepancyStatus = New System.Windows.Forms.TableLayoutPanel()
        Me.layoutManagerformDiscrepancyStatus.SuspendLayout()
        Me.layoutManagerformDiscrepancyStatus.AutoSize = True
        Me.layoutManagerformDiscrepancyStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformDiscrepancyStatus.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformDiscrepancyStatus.AutoScroll = False
        Me.layoutManagerformDiscrepancyStatus.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformDiscrepancyStatus.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformDiscrepancyStatus.ColumnCount = 2
        Me.layoutManagerformDiscrepancyStatus.RowCount = 2
        Me.layoutManagerformDiscrepancyStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformDiscrepancyStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformDiscrepancyStatus.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformDiscrepancyStatus.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.label1DiscrepancyStatusDescription = New Infragistics.Win.Misc.UltraLabel()
        Me.textDiscrepancyStatusDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        CType(Me.textDiscrepancyStatusDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.dseaDiscrepancyStatusDataSet1 = New global.ZenlaRix.eaDiscrepancyStatusDataSet()
        CType(Me.dseaDiscrepancyStatusDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dseaDiscrepancyStatus
        '
        Me.dseaDiscrepancyStatusDataSet1.DataSetName = "dseaDiscrepancyStatus"
        Me.dseaDiscrepancyStatusDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
        '
        'form_control
        '
        Me.bindingSourceDiscrepancyStatus.DataSource = Me.dseaDiscrepancyStatusDataSet1
        Me.bindingSourceDiscrepancyStatus.DataMember = "DiscrepancyStatus"
        CType(Me.bindingSourceDiscrepancyStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'labelDiscrepancyStatusDescription
        '
        Me.label1DiscrepancyStatusDescription.Location = New System.Drawing.Point(0, 0)
        Me.label1DiscrepancyStatusDescription.Name = "label1DiscrepancyStatusDescription"
        Me.label1DiscrepancyStatusDescription.TabIndex = 1
        Me.label1DiscrepancyStatusDescription.Tag = "labelDiscrepancyStatusDescription"
        Me.label1DiscrepancyStatusDescription.Text = "Discrepancy Status Description:"
        Me.label1DiscrepancyStatusDescription.StyleSetName = "FieldUltraLabel"
        Me.label1DiscrepancyStatusDescription.AutoSize = True
        Me.label1DiscrepancyStatusDescription.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1DiscrepancyStatusDescription.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1DiscrepancyStatusDescription.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1DiscrepancyStatusDescription.BackColor = System.Drawing.Color.Transparent
        layoutManagerformDiscrepancyStatus.Controls.Add(Me.label1DiscrepancyStatusDescription, 0, 0)
        layoutManagerformDiscrepancyStatus.SetColumnSpan(Me.label1DiscrepancyStatusDescription, 1)
        layoutManagerformDiscrepancyStatus.SetRowSpan(Me.label1DiscrepancyStatusDescription, 1)
        Me.label1DiscrepancyStatusDescription.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1DiscrepancyStatusDescription.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1DiscrepancyStatusDescription.Size = New System.Drawing.Size(212, 23)
        '
        'textDiscrepancyStatusDescription
        '
        Me.textDiscrepancyStatusDescription.Location = New System.Drawing.Point(0, 0)
        Me.textDiscrepancyStatusDescription.Name = "textDiscrepancyStatusDescription"
        Me.textDiscrepancyStatusDescription.Tag = "DiscrepancyStatusDescription"
        Me.textDiscrepancyStatusDescription.TabIndex = 0
        Me.textDiscrepancyStatusDescription.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textDiscrepancyStatusDescription.MouseEnter, New System.EventHandler(AddressOf Me.mouseEnter_Text)
        Me.textDiscrepancyStatusDescription.ReadOnly = False
        Me.textDiscrepancyStatusDescription.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceDiscrepancyStatus, "DiscrepancyStatusDescription"))
        Me.textDiscrepancyStatusDescription.MaxLength = 50
        layoutManagerformDiscrepancyStatus.Controls.Add(Me.textDiscrepancyStatusDescription, 1, 0)
        layoutManagerformDiscrepancyStatus.SetColumnSpan(Me.textDiscrepancyStatusDescription, 1)
        layoutManagerformDiscrepancyStatus.SetRowSpan(Me.textDiscrepancyStatusDescription, 1)
        Me.textDiscrepancyStatusDescription.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textDiscrepancyStatusDescription.MinimumSize = New System.Drawing.Size(366, 22)
        Me.textDiscrepancyStatusDescription.Size = New System.Drawing.Size(366, 22)
        '
        'form_control
        '
        Me.Controls.Add(Me.layoutManagerformDiscrepancyStatus)
        '
        'mnuItemSetNULL
        '
        Me.SetNullItem.Index = 0
        Me.SetNullItem.Text = "Set Null"
        AddHandler Me.SetNullItem.Click, New System.EventHandler(AddressOf Me.SetNullItem_Click)
        '
        'contextMenu1
        '
        AddHandler Me.contextMenu1.Popup, New System.EventHandler(AddressOf Me.contextMenu1_Popup)
        Me.contextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SetNullItem})
        '     
        ' errorProvider1          
        Me.errorProvider1.DataSource = Me.bindingSourceDiscrepancyStatus

        '     
        'errorProviderValidator1    
        Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1

        '         
        'form_control                   

        Me.Name = "eaDiscrepancyStatusFormUserControl"
        Me.Text = "DiscrepancyStatus"
        Me.AutoSize = True
        Me.AutoScroll = True

        AddHandler Me.Load, New System.EventHandler(AddressOf Me.eaDiscrepancyStatusFormUserControl_Load)
        Me.layoutManagerformDiscrepancyStatus.ResumeLayout(False)
        Me.layoutManagerformDiscrepancyStatus.PerformLayout()
        CType(Me.bindingSourceDiscrepancyStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textDiscrepancyStatusDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dseaDiscrepancyStatusDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
