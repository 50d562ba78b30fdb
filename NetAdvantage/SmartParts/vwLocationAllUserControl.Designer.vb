Namespace SmartParts
Partial Class vwLocationAllUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents label1strLocationName As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrLocationName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents userControlDataGridvwLocationAll As vwLocationAllUserDataGrid
    Private layoutManagerformeaLocation As System.Windows.Forms.TableLayoutPanel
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer = Nothing

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwLocationAllUserControl))
        Me.layoutManagerformeaLocation = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformeaLocation.SuspendLayout()
        Me.layoutManagerformeaLocation.AutoSize = True
        Me.layoutManagerformeaLocation.Dock = DockStyle.Fill
        Me.layoutManagerformeaLocation.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaLocation.AutoScroll = False
        Me.layoutManagerformeaLocation.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaLocation.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformeaLocation.ColumnCount = 2
        Me.layoutManagerformeaLocation.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformeaLocation.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformeaLocation.RowCount = 2
        Me.layoutManagerformeaLocation.RowStyles.Add(New RowStyle)
        Me.layoutManagerformeaLocation.RowStyles.Add(New RowStyle)
        Me.label1strLocationName = New Infragistics.Win.Misc.UltraLabel
        Me.textstrLocationName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.userControlDataGridvwLocationAll = New vwLocationAllUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textstrLocationName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1strLocationName
        '
        Me.label1strLocationName.Name = "label1strLocationName"
        Me.label1strLocationName.TabIndex = 1
        Me.label1strLocationName.Tag = "labelstrLocationName"
        Me.label1strLocationName.AutoSize = True
        Me.label1strLocationName.StyleSetName = "FieldUltraLabel"
        Me.label1strLocationName.Text = "str Location Name :"
        Me.label1strLocationName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strLocationName.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1strLocationName.Appearance.ForeColor = Color.Black
        Me.layoutManagerformeaLocation.Controls.Add(Me.label1strLocationName, 0, 0)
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
        Me.textstrLocationName.TabIndex = 0
        Me.textstrLocationName.Size = New System.Drawing.Size(366, 22)
        Me.textstrLocationName.MaxLength = 50
        Me.layoutManagerformeaLocation.Controls.Add(Me.textstrLocationName, 1, 0)
        Me.layoutManagerformeaLocation.SetColumnSpan(Me.textstrLocationName, 1)
        Me.layoutManagerformeaLocation.SetRowSpan(Me.textstrLocationName, 1)
        Me.textstrLocationName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrLocationName.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'userControlDataGridvwLocationAll
        '
        Me.layoutManagerformeaLocation.Controls.Add(Me.userControlDataGridvwLocationAll, 0, 1)
        Me.layoutManagerformeaLocation.SetColumnSpan(Me.userControlDataGridvwLocationAll, 2)
        Me.layoutManagerformeaLocation.SetRowSpan(Me.userControlDataGridvwLocationAll, 1)
        Me.userControlDataGridvwLocationAll.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwLocationAll.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwLocationAll.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformeaLocation)
        '
        'userControlDataGridvwLocationAll
        '
        Me.userControlDataGridvwLocationAll.Name = "userControlDataGridvwLocationAll"
        Me.userControlDataGridvwLocationAll.Dock = DockStyle.Fill
        Me.userControlDataGridvwLocationAll.DockPadding.All = 5
        Me.userControlDataGridvwLocationAll.FillAtStartup = False
        Me.userControlDataGridvwLocationAll.TabIndex = 6
        Me.userControlDataGridvwLocationAll.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwLocationAll.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwLocationAll.DataGrid
        '
        'vwLocationAllUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwLocationAllWorkWith"
        Me.Text = "Work With vwLocationAll"
        AddHandler Me.Load, New EventHandler(AddressOf vwLocationAllUserControl_Load)
        Me.layoutManagerformeaLocation.ResumeLayout(False)
        Me.layoutManagerformeaLocation.PerformLayout()
        CType(Me.textstrLocationName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
