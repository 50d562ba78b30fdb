Namespace SmartParts
Partial Class vwMaintenanceCompanyUserControl
    Inherits System.Windows.Forms.UserControl

    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument

    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog

    Private layoutManagerformxCompanies As System.Windows.Forms.TableLayoutPanel

    Protected WithEvents userControlDataGridvwMaintenanceCompany As vwMaintenanceCompanyUserDataGrid

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwMaintenanceCompanyUserControl))
        Me.layoutManagerformxCompanies = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformxCompanies.SuspendLayout()
        Me.layoutManagerformxCompanies.AutoSize = True '  would be cleaner to use docking, but layoutmanager is needed to populate the columns
        Me.layoutManagerformxCompanies.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformxCompanies.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformxCompanies.AutoScroll = False
        Me.layoutManagerformxCompanies.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformxCompanies.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformxCompanies.ColumnCount = 2
        Me.layoutManagerformxCompanies.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutManagerformxCompanies.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutManagerformxCompanies.RowCount = 1
        Me.layoutManagerformxCompanies.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.userControlDataGridvwMaintenanceCompany = New vwMaintenanceCompanyUserDataGrid()
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        Me.SuspendLayout()
        ' 
        ' layoutManagerformxCompanies
        ' 
        Me.layoutManagerformxCompanies.Controls.Add(Me.userControlDataGridvwMaintenanceCompany, 0, 0)
        Me.layoutManagerformxCompanies.SetColumnSpan(Me.userControlDataGridvwMaintenanceCompany, 2)
        Me.layoutManagerformxCompanies.SetRowSpan(Me.userControlDataGridvwMaintenanceCompany, 1)
        Me.userControlDataGridvwMaintenanceCompany.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwMaintenanceCompany.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwMaintenanceCompany.Dock = System.Windows.Forms.DockStyle.Fill
        ' 
        ' xCompaniesWorkWith
        ' 
        Me.Controls.Add(Me.layoutManagerformxCompanies)
        Me.userControlDataGridvwMaintenanceCompany.Name = "userControlDataGridvwMaintenanceCompany"
        Me.userControlDataGridvwMaintenanceCompany.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridvwMaintenanceCompany.DockPadding.All = 5
        Me.userControlDataGridvwMaintenanceCompany.FillAtStartup = False
        Me.userControlDataGridvwMaintenanceCompany.TabIndex = 6
        Me.userControlDataGridvwMaintenanceCompany.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwMaintenanceCompany.Size = New System.Drawing.Size(645, 350)
        ' 
        ' ultraGridPrintDocument1
        ' 
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwMaintenanceCompany.DataGrid
        ' 
        ' xCompaniesWorkWith
        ' 
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6, 13)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "xCompaniesWorkWith"
        Me.Text = "Work With xCompanies"
        AddHandler Me.Load, AddressOf Me.vwMaintenanceCompanyUserControl_Load
        Me.layoutManagerformxCompanies.ResumeLayout(False)
        Me.layoutManagerformxCompanies.PerformLayout()
        Me.ResumeLayout(False)
    End Sub
End Class
End Namespace
