Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors
Imports System.ComponentModel
Imports Deklarit.Practices.CompositeUI

Namespace SmartParts
Partial Public Class vwLocationMobileUserControl
    Inherits System.Windows.Forms.UserControl

    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog
    Private layoutManagerformeaMobileNewLocations As System.Windows.Forms.TableLayoutPanel
    Protected WithEvents userControlDataGridvwLocationMobile As vwLocationMobileUserDataGrid

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwLocationMobileUserControl))
        Me.layoutManagerformeaMobileNewLocations = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformeaMobileNewLocations.SuspendLayout()
        Me.layoutManagerformeaMobileNewLocations.AutoSize = True
        Me.layoutManagerformeaMobileNewLocations.Dock = DockStyle.Fill
        Me.layoutManagerformeaMobileNewLocations.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaMobileNewLocations.AutoScroll = False
        Me.layoutManagerformeaMobileNewLocations.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaMobileNewLocations.Size = New System.Drawing.Size(0, 0)


        Me.layoutManagerformeaMobileNewLocations.ColumnCount = 2
        Me.layoutManagerformeaMobileNewLocations.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaMobileNewLocations.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaMobileNewLocations.RowCount = 1
        Me.layoutManagerformeaMobileNewLocations.RowStyles.Add(New System.Windows.Forms.RowStyle)

        Me.userControlDataGridvwLocationMobile = New vwLocationMobileUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        Me.SuspendLayout()

        Me.layoutManagerformeaMobileNewLocations.Controls.Add(Me.userControlDataGridvwLocationMobile, 0, 0)
        Me.layoutManagerformeaMobileNewLocations.SetColumnSpan(Me.userControlDataGridvwLocationMobile, 2)
        Me.layoutManagerformeaMobileNewLocations.SetRowSpan(Me.userControlDataGridvwLocationMobile, 1)

        Me.userControlDataGridvwLocationMobile.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwLocationMobile.MinimumSize = New Size(100, 100)

        Me.userControlDataGridvwLocationMobile.Dock = DockStyle.Fill

        Me.Controls.Add(Me.layoutManagerformeaMobileNewLocations)

        Me.userControlDataGridvwLocationMobile.Name = "userControlDataGridvwLocationMobile"
        Me.userControlDataGridvwLocationMobile.Dock = DockStyle.Fill
        Me.userControlDataGridvwLocationMobile.DockPadding.All = 5
        Me.userControlDataGridvwLocationMobile.FillAtStartup = False
        Me.userControlDataGridvwLocationMobile.TabIndex = 6
        Me.userControlDataGridvwLocationMobile.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwLocationMobile.Size = New System.Drawing.Size(645, 350)

        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwLocationMobile.DataGrid
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font

        Me.DockPadding.All = 5

        Me.Name = "eaMobileNewLocationsWorkWith"
        Me.Text = "Work With eaMobileNewLocations"
        AddHandler Me.Load, AddressOf Me.vwLocationMobileUserControl_Load

        Me.layoutManagerformeaMobileNewLocations.ResumeLayout(False)
        Me.layoutManagerformeaMobileNewLocations.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
