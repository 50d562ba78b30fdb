Option Strict On
Option Explicit On
Imports Deklarit.Resources
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.NetAdvantage
Imports Infragistics.Win.Printing
Imports System.Drawing.Printing
Imports Deklarit.Practices.CompositeUI.Commands
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Deklarit.Practices.CompositeUI.NetAdvantage.ComponentExtenders

Namespace SmartParts
    Partial Public Class vwCustomerContactsUserControl
        Inherits System.Windows.Forms.UserControl


#Region " Designer "

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
        Private ultraPrintPreviewDialog1 As UltraPrintPreviewDialog

        Private layoutManagerformxContacts As System.Windows.Forms.TableLayoutPanel
        Protected WithEvents label1strFirstName As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textstrFirstName As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Protected WithEvents label1strLastName As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textstrLastName As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Protected WithEvents label1strCompanyName As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textstrCompanyName As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Protected WithEvents label1strCompanyType As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textstrCompanyType As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Protected WithEvents userControlDataGridvwCustomerContacts As vwCustomerContactsUserDataGrid
        Private components As System.ComponentModel.IContainer = Nothing


        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            components = New System.ComponentModel.Container()
            Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwCustomerContactsUserControl))
            Me.layoutManagerformxContacts = New System.Windows.Forms.TableLayoutPanel()
            Me.layoutManagerformxContacts.SuspendLayout()
            '
            'layoutManagerformxContacts
            '
            Me.layoutManagerformxContacts.AutoSize = True
            Me.layoutManagerformxContacts.Dock = System.Windows.Forms.DockStyle.Fill
            Me.layoutManagerformxContacts.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
            Me.layoutManagerformxContacts.AutoScroll = False
            Me.layoutManagerformxContacts.Location = New System.Drawing.Point(0, 0)
            Me.layoutManagerformxContacts.Size = New System.Drawing.Size(0, 0)
            Me.layoutManagerformxContacts.ColumnCount = 2
            Me.layoutManagerformxContacts.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.layoutManagerformxContacts.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.layoutManagerformxContacts.RowCount = 5
            Me.layoutManagerformxContacts.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxContacts.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxContacts.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxContacts.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxContacts.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.label1strFirstName = New Infragistics.Win.Misc.UltraLabel()
            Me.textstrFirstName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.label1strLastName = New Infragistics.Win.Misc.UltraLabel()
            Me.textstrLastName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.label1strCompanyName = New Infragistics.Win.Misc.UltraLabel()
            Me.textstrCompanyName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.label1strCompanyType = New Infragistics.Win.Misc.UltraLabel()
            Me.textstrCompanyType = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.userControlDataGridvwCustomerContacts = New vwCustomerContactsUserDataGrid()
            Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(components)
            Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(components)
            CType(Me.textstrFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.textstrLastName, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.textstrCompanyName, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.textstrCompanyType, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'label1strFirstName
            '
            Me.label1strFirstName.Name = "label1strFirstName"
            Me.label1strFirstName.TabIndex = 1
            Me.label1strFirstName.Tag = "labelstrFirstName"
            Me.label1strFirstName.AutoSize = True
            Me.label1strFirstName.StyleSetName = "FieldUltraLabel"
            Me.label1strFirstName.Text = "str First Name    :"
            Me.label1strFirstName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1strFirstName.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
            Me.label1strFirstName.Appearance.ForeColor = System.Drawing.Color.Black
            Me.layoutManagerformxContacts.Controls.Add(Me.label1strFirstName, 0, 0)
            Me.layoutManagerformxContacts.SetColumnSpan(Me.label1strFirstName, 1)
            Me.layoutManagerformxContacts.SetRowSpan(Me.label1strFirstName, 1)
            Me.label1strFirstName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1strFirstName.MinimumSize = New System.Drawing.Size(0, 0)

            Me.textstrFirstName.Location = New System.Drawing.Point(0, 0)
            Me.textstrFirstName.Name = "textstrFirstName"
            Me.textstrFirstName.Tag = "strFirstName"
            Me.textstrFirstName.TabIndex = 0
            Me.textstrFirstName.Size = New System.Drawing.Size(366, 22)
            Me.textstrFirstName.MaxLength = 50
            Me.layoutManagerformxContacts.Controls.Add(Me.textstrFirstName, 1, 0)
            Me.layoutManagerformxContacts.SetColumnSpan(Me.textstrFirstName, 1)
            Me.layoutManagerformxContacts.SetRowSpan(Me.textstrFirstName, 1)
            Me.textstrFirstName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textstrFirstName.MinimumSize = New System.Drawing.Size(366, 22)

            Me.label1strLastName.Name = "label1strLastName"
            Me.label1strLastName.TabIndex = 1
            Me.label1strLastName.Tag = "labelstrLastName"
            Me.label1strLastName.AutoSize = True
            Me.label1strLastName.StyleSetName = "FieldUltraLabel"
            Me.label1strLastName.Text = "str Last Name    :"
            Me.label1strLastName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1strLastName.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
            Me.label1strLastName.Appearance.ForeColor = System.Drawing.Color.Black
            Me.layoutManagerformxContacts.Controls.Add(Me.label1strLastName, 0, 1)
            Me.layoutManagerformxContacts.SetColumnSpan(Me.label1strLastName, 1)
            Me.layoutManagerformxContacts.SetRowSpan(Me.label1strLastName, 1)
            Me.label1strLastName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1strLastName.MinimumSize = New System.Drawing.Size(0, 0)

            Me.textstrLastName.Location = New System.Drawing.Point(0, 0)
            Me.textstrLastName.Name = "textstrLastName"
            Me.textstrLastName.Tag = "strLastName"
            Me.textstrLastName.TabIndex = 1
            Me.textstrLastName.Size = New System.Drawing.Size(366, 22)
            Me.textstrLastName.MaxLength = 50
            Me.layoutManagerformxContacts.Controls.Add(Me.textstrLastName, 1, 1)
            Me.layoutManagerformxContacts.SetColumnSpan(Me.textstrLastName, 1)
            Me.layoutManagerformxContacts.SetRowSpan(Me.textstrLastName, 1)
            Me.textstrLastName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textstrLastName.MinimumSize = New System.Drawing.Size(366, 22)

            Me.label1strCompanyName.Name = "label1strCompanyName"
            Me.label1strCompanyName.TabIndex = 1
            Me.label1strCompanyName.Tag = "labelstrCompanyName"
            Me.label1strCompanyName.AutoSize = True
            Me.label1strCompanyName.StyleSetName = "FieldUltraLabel"
            Me.label1strCompanyName.Text = "str Company Name    :"
            Me.label1strCompanyName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1strCompanyName.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
            Me.label1strCompanyName.Appearance.ForeColor = System.Drawing.Color.Black
            Me.layoutManagerformxContacts.Controls.Add(Me.label1strCompanyName, 0, 2)
            Me.layoutManagerformxContacts.SetColumnSpan(Me.label1strCompanyName, 1)
            Me.layoutManagerformxContacts.SetRowSpan(Me.label1strCompanyName, 1)
            Me.label1strCompanyName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1strCompanyName.MinimumSize = New System.Drawing.Size(0, 0)

            Me.textstrCompanyName.Location = New System.Drawing.Point(0, 0)
            Me.textstrCompanyName.Name = "textstrCompanyName"
            Me.textstrCompanyName.Tag = "strCompanyName"
            Me.textstrCompanyName.TabIndex = 2
            Me.textstrCompanyName.Size = New System.Drawing.Size(366, 22)
            Me.textstrCompanyName.MaxLength = 50
            Me.layoutManagerformxContacts.Controls.Add(Me.textstrCompanyName, 1, 2)
            Me.layoutManagerformxContacts.SetColumnSpan(Me.textstrCompanyName, 1)
            Me.layoutManagerformxContacts.SetRowSpan(Me.textstrCompanyName, 1)
            Me.textstrCompanyName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textstrCompanyName.MinimumSize = New System.Drawing.Size(366, 22)

            Me.label1strCompanyType.Name = "label1strCompanyType"
            Me.label1strCompanyType.TabIndex = 1
            Me.label1strCompanyType.Tag = "labelstrCompanyType"
            Me.label1strCompanyType.AutoSize = True
            Me.label1strCompanyType.StyleSetName = "FieldUltraLabel"
            Me.label1strCompanyType.Text = "str Company Type :"
            Me.label1strCompanyType.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1strCompanyType.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
            Me.label1strCompanyType.Appearance.ForeColor = System.Drawing.Color.Black
            Me.layoutManagerformxContacts.Controls.Add(Me.label1strCompanyType, 0, 3)
            Me.layoutManagerformxContacts.SetColumnSpan(Me.label1strCompanyType, 1)
            Me.layoutManagerformxContacts.SetRowSpan(Me.label1strCompanyType, 1)
            Me.label1strCompanyType.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1strCompanyType.MinimumSize = New System.Drawing.Size(0, 0)

            Me.textstrCompanyType.Location = New System.Drawing.Point(0, 0)
            Me.textstrCompanyType.Name = "textstrCompanyType"
            Me.textstrCompanyType.Tag = "strCompanyType"
            Me.textstrCompanyType.TabIndex = 3
            Me.textstrCompanyType.Size = New System.Drawing.Size(366, 22)
            Me.textstrCompanyType.MaxLength = 50
            Me.layoutManagerformxContacts.Controls.Add(Me.textstrCompanyType, 1, 3)
            Me.layoutManagerformxContacts.SetColumnSpan(Me.textstrCompanyType, 1)
            Me.layoutManagerformxContacts.SetRowSpan(Me.textstrCompanyType, 1)
            Me.textstrCompanyType.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textstrCompanyType.MinimumSize = New System.Drawing.Size(366, 22)

            'userControlDataGridvwCustomerContacts
            '
            Me.layoutManagerformxContacts.Controls.Add(Me.userControlDataGridvwCustomerContacts, 0, 4)
            Me.layoutManagerformxContacts.SetColumnSpan(Me.userControlDataGridvwCustomerContacts, 2)
            Me.layoutManagerformxContacts.SetRowSpan(Me.userControlDataGridvwCustomerContacts, 1)
            Me.userControlDataGridvwCustomerContacts.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
            Me.userControlDataGridvwCustomerContacts.MinimumSize = New System.Drawing.Size(100, 100)

            Me.userControlDataGridvwCustomerContacts.Dock = System.Windows.Forms.DockStyle.Fill
            Me.Controls.Add(Me.layoutManagerformxContacts)
            Me.userControlDataGridvwCustomerContacts.Name = "userControlDataGridvwCustomerContacts"
            Me.userControlDataGridvwCustomerContacts.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridvwCustomerContacts.DockPadding.All = 5
            Me.userControlDataGridvwCustomerContacts.FillAtStartup = False
            Me.userControlDataGridvwCustomerContacts.TabIndex = 6
            Me.userControlDataGridvwCustomerContacts.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridvwCustomerContacts.Size = New System.Drawing.Size(645, 350)
            Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwCustomerContacts.DataGrid
            '
            'vwCustomerContacts
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0F, 13.0F)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.DockPadding.All = 5
            Me.Name = "xContactsWorkWith"
            Me.Text = "Work With xContacts"
            AddHandler Me.Load, AddressOf Me.vwCustomerContactsUserControl_Load
            Me.layoutManagerformxContacts.ResumeLayout(False)
            Me.layoutManagerformxContacts.PerformLayout()
            CType(Me.textstrFirstName, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textstrLastName, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textstrCompanyName, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textstrCompanyType, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

#End Region

    End Class
End Namespace
