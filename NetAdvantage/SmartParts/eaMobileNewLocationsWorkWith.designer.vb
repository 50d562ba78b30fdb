Imports System.ComponentModel
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports ZenlaRix.eaMobileNewLocationsDataSet
Imports deklarit.Practices.CompositeUI
Imports deklarit.Practices.CompositeUI.BuilderStrategies
Imports deklarit.Licensing
Imports NetAdvantage.Common

Namespace SmartParts
    Partial Public Class eaMobileNewLocationsWorkWith
        Inherits System.Windows.Forms.UserControl

        'UserControl overrides dispose to clean up the component list.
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

        Private WithEvents userControlDataGrideaMobileNewLocations As NetAdvantage.SmartParts.eaMobileNewLocationsUserDataGrid
        Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
        Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container
            Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaMobileNewLocationsWorkWith))
            Me.userControlDataGrideaMobileNewLocations = New NetAdvantage.SmartParts.eaMobileNewLocationsUserDataGrid
            Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
            Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
            Me.SuspendLayout()
            '
            'userControlDataGrideaMobileNewLocations
            '
            Me.userControlDataGrideaMobileNewLocations.Name = "userControlDataGrideaMobileNewLocations"
            Me.userControlDataGrideaMobileNewLocations.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGrideaMobileNewLocations.DockPadding.All = 5
            Me.userControlDataGrideaMobileNewLocations.FillAtStartup = False
            Me.userControlDataGrideaMobileNewLocations.TabIndex = 6
            Me.userControlDataGrideaMobileNewLocations.Size = (New System.Drawing.Size(728, 400))
            '
            'ultraGridPrintDocument1
            '
            Me.ultraGridPrintDocument1.Grid = Me.userControlDataGrideaMobileNewLocations.DataGrid
            '
            'eaMobileNewLocationsWorkWith
            '
            Me.Controls.Add(Me.userControlDataGrideaMobileNewLocations)
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.DockPadding.All = 5
            Me.Name = "eaMobileNewLocationsWorkWith"
            Me.Text = "Work With eaMobileNewLocations"
            AddHandler Me.Load, AddressOf Me.eaMobileNewLocationsWorkWith_Load
            Me.ResumeLayout(False)

        End Sub

    End Class
End Namespace
