Imports WinGeneratorInfragistics1Module.Resources
Imports Deklarit.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc


Namespace SmartParts
 Partial Public Class eaMobileCheckInFormUserControl
        Inherits System.Windows.Forms.UserControl

        Private WithEvents contextMenu1 As System.Windows.Forms.ContextMenu
        Private WithEvents SetNullItem As System.Windows.Forms.MenuItem
        Private WithEvents toolTip1 As System.Windows.Forms.ToolTip
        Private WithEvents errorProvider1 As System.Windows.Forms.ErrorProvider
        Private WithEvents errorProviderValidator1 As Deklarit.Win.ErrorProviderValidator
        Private bindingSourceeaMobileCheckIn As System.Windows.Forms.BindingSource

        Protected layoutManagerformeaMobileCheckIn As System.Windows.Forms.TableLayoutPanel

        Protected WithEvents label1MobileCheckInAssetNo As Infragistics.Win.Misc.UltraLabel

        Protected WithEvents textMobileCheckInAssetNo As Infragistics.Win.UltraWinEditors.UltraTextEditor
        '<UserControlMethods>

        ''' <summary>
        ''' Required designer variable.
        ''' </summary>
        Private components As System.ComponentModel.IContainer = Nothing

        ''' <summary>
        ''' Clean up any resources being used.
        ''' </summary>
        ''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        ''' <summary>
        ''' Required method for Designer support - do not modify
        ''' the contents of this method with the code editor.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container
            Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaMobileCheckInFormUserControl))
            Me.contextMenu1 = New System.Windows.Forms.ContextMenu
            Me.SetNullItem = New System.Windows.Forms.MenuItem
            Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
            Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
            Me.errorProviderValidator1 = New ErrorProviderValidator(Me.components)
            Me.bindingSourceeaMobileCheckIn = New System.Windows.Forms.BindingSource(Me.components)
            CType(Me.bindingSourceeaMobileCheckIn, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.layoutManagerformeaMobileCheckIn = New System.Windows.Forms.TableLayoutPanel
            Me.layoutManagerformeaMobileCheckIn.SuspendLayout()
            Me.layoutManagerformeaMobileCheckIn.AutoSize = True
            Me.layoutManagerformeaMobileCheckIn.Dock = System.Windows.Forms.DockStyle.Fill
            Me.layoutManagerformeaMobileCheckIn.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
            Me.layoutManagerformeaMobileCheckIn.AutoScroll = False
            Me.layoutManagerformeaMobileCheckIn.Location = New System.Drawing.Point(0, 0)
            Me.layoutManagerformeaMobileCheckIn.Size = New System.Drawing.Size(0, 0)
            Me.layoutManagerformeaMobileCheckIn.ColumnCount = 2
            Me.layoutManagerformeaMobileCheckIn.RowCount = 2
            Me.layoutManagerformeaMobileCheckIn.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.layoutManagerformeaMobileCheckIn.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.layoutManagerformeaMobileCheckIn.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformeaMobileCheckIn.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.label1MobileCheckInAssetNo = New Infragistics.Win.Misc.UltraLabel
            Me.textMobileCheckInAssetNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
            CType(Me.textMobileCheckInAssetNo, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.dseaMobileCheckInDataSet1 = New ZenlaRix.eaMobileCheckInDataSet
            CType(Me.dseaMobileCheckInDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()

            '
            'dseaMobileCheckInDataSet1
            '
            Me.dseaMobileCheckInDataSet1.DataSetName = "dseaMobileCheckIn"
            Me.dseaMobileCheckInDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")

            '
            'bindingSourceeaMobileCheckIn
            '
            Me.bindingSourceeaMobileCheckIn.DataSource = Me.dseaMobileCheckInDataSet1
            Me.bindingSourceeaMobileCheckIn.DataMember = "eaMobileCheckIn"
            CType(Me.bindingSourceeaMobileCheckIn, System.ComponentModel.ISupportInitialize).BeginInit()

            '
            'label1MobileCheckInAssetNo
            '
            Me.label1MobileCheckInAssetNo.Location = New System.Drawing.Point(0, 0)
            Me.label1MobileCheckInAssetNo.Name = "label1MobileCheckInAssetNo"
            Me.label1MobileCheckInAssetNo.TabIndex = 1
            Me.label1MobileCheckInAssetNo.Tag = "labelMobileCheckInAssetNo"
            Me.label1MobileCheckInAssetNo.Text = "Mobile Check In Asset No:"
            Me.label1MobileCheckInAssetNo.StyleSetName = "FieldUltraLabel"
            Me.label1MobileCheckInAssetNo.AutoSize = True
            Me.label1MobileCheckInAssetNo.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1MobileCheckInAssetNo.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1MobileCheckInAssetNo.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1MobileCheckInAssetNo.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformeaMobileCheckIn.Controls.Add(Me.label1MobileCheckInAssetNo, 0, 0)
            Me.layoutManagerformeaMobileCheckIn.SetColumnSpan(Me.label1MobileCheckInAssetNo, 1)
            Me.layoutManagerformeaMobileCheckIn.SetRowSpan(Me.label1MobileCheckInAssetNo, 1)
            Me.label1MobileCheckInAssetNo.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1MobileCheckInAssetNo.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1MobileCheckInAssetNo.Size = New System.Drawing.Size(177, 23)

            '
            'textMobileCheckInAssetNo
            '
            Me.textMobileCheckInAssetNo.Location = New System.Drawing.Point(0, 0)
            Me.textMobileCheckInAssetNo.Name = "textMobileCheckInAssetNo"
            Me.textMobileCheckInAssetNo.Tag = "MobileCheckInAssetNo"
            Me.textMobileCheckInAssetNo.TabIndex = 0
            Me.textMobileCheckInAssetNo.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textMobileCheckInAssetNo.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.textMobileCheckInAssetNo.ReadOnly = False
            Me.textMobileCheckInAssetNo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaMobileCheckIn, "MobileCheckInAssetNo"))
            Me.textMobileCheckInAssetNo.MaxLength = 50
            Me.layoutManagerformeaMobileCheckIn.Controls.Add(Me.textMobileCheckInAssetNo, 1, 0)
            Me.layoutManagerformeaMobileCheckIn.SetColumnSpan(Me.textMobileCheckInAssetNo, 1)
            Me.layoutManagerformeaMobileCheckIn.SetRowSpan(Me.textMobileCheckInAssetNo, 1)
            Me.textMobileCheckInAssetNo.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textMobileCheckInAssetNo.MinimumSize = New System.Drawing.Size(366, 22)
            Me.textMobileCheckInAssetNo.Size = New System.Drawing.Size(366, 22)

            '
            'eaMobileCheckInFormUserControl
            '
            Me.Controls.Add(Me.layoutManagerformeaMobileCheckIn)
            Me.SetNullItem.Index = 0
            Me.SetNullItem.Text = "Set Null"
            AddHandler Me.SetNullItem.Click, AddressOf Me.SetNullItem_Click
            AddHandler Me.contextMenu1.Popup, AddressOf Me.contextMenu1_Popup
            Me.contextMenu1.MenuItems.AddRange(New MenuItem() {Me.SetNullItem})
            Me.errorProvider1.DataSource = Me.bindingSourceeaMobileCheckIn
            Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
            Me.Name = "eaMobileCheckInFormUserControl"
            Me.Text = "eaMobileCheckIn"
            Me.AutoSize = True
            Me.AutoScroll = True
            AddHandler Me.Load, AddressOf Me.eaMobileCheckInFormUserControl_Load
            Me.layoutManagerformeaMobileCheckIn.ResumeLayout(False)
            Me.layoutManagerformeaMobileCheckIn.PerformLayout()
            CType(Me.bindingSourceeaMobileCheckIn, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textMobileCheckInAssetNo, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.dseaMobileCheckInDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub
        '</UserControlMethods>
    End Class 
End Namespace
