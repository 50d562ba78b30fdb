' Stand-in for Infragistics.Win.UltraWinGrid.UltraGridPrintDocument and
' Infragistics.Win.Printing.UltraPrintPreviewDialog: a print document that prints its grid's visible
' columns and rows as a table over as many pages as it needs, and a print preview dialog that lays
' the pages out itself into page images, so that it needs no printer, and prints them where Mono
' sees a printer.
Imports System.Drawing
Imports System.Drawing.Printing

Namespace Infragistics.Win.UltraWinGrid

    ''' <summary>
    ''' Prints only the visible columns and rows of the root band as a plain table with fixed fonts
    ''' and grey borders; unlike the real UltraGridPrintDocument, child bands and the grid's
    ''' appearances are not printed.
    ''' </summary>
    Public Class UltraGridPrintDocument
        Inherits PrintDocument

        Private m_Columns As List(Of UltraGridColumn)
        Private m_Rows As List(Of String())
        Private m_NextRow As Integer
        Private m_Page As Integer

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        ''' <summary>The grid whose visible columns and rows are printed.</summary>
        Public Property Grid() As UltraGrid

        ''' <summary>The texts of the grid's visible rows, taken when printing begins.</summary>
        Protected Overrides Sub OnBeginPrint(ByVal e As PrintEventArgs)
            MyBase.OnBeginPrint(e)
            m_Columns = New List(Of UltraGridColumn)
            m_Rows = New List(Of String())
            m_NextRow = 0
            m_Page = 0
            If Grid Is Nothing Then Return
            m_Columns = Grid.VisibleColumns()
            For Each row As UltraGridRow In Grid.Rows
                If row.Hidden Then Continue For
                Dim texts(m_Columns.Count - 1) As String
                For i As Integer = 0 To m_Columns.Count - 1
                    texts(i) = row.Cells(m_Columns(i)).Text
                Next
                m_Rows.Add(texts)
            Next
        End Sub

        Protected Overrides Sub OnPrintPage(ByVal e As PrintPageEventArgs)
            MyBase.OnPrintPage(e)
            m_Page += 1
            Dim g As Graphics = e.Graphics
            Dim bounds As Rectangle = e.MarginBounds
            If m_Columns Is Nothing OrElse m_Columns.Count = 0 Then
                e.HasMorePages = False
                Return
            End If
            ' Column widths are the grid's widths, scaled down to the page width when wider.
            Dim total As Integer = m_Columns.Sum(Function(c) Math.Max(1, c.Width))
            Dim scale As Single = If(total > bounds.Width, CSng(bounds.Width) / total, 1.0F)
            Dim widths(m_Columns.Count - 1) As Single
            For i As Integer = 0 To m_Columns.Count - 1
                widths(i) = Math.Max(1, m_Columns(i).Width) * scale
            Next
            Using font As New Font(FontFamily.GenericSansSerif, 8.0F), headerFont As New Font(FontFamily.GenericSansSerif, 8.0F, FontStyle.Bold)
                Dim lineHeight As Single = font.GetHeight(g) + 4
                Dim format As New StringFormat(StringFormatFlags.NoWrap)
                format.Trimming = StringTrimming.EllipsisCharacter
                format.LineAlignment = StringAlignment.Center
                Dim y As Single = bounds.Top
                DrawLine(g, headerFont, m_Columns.Select(Function(c) c.Header.Caption).ToArray(), widths, bounds.Left, y, lineHeight, format, True)
                y += lineHeight
                While m_NextRow < m_Rows.Count AndAlso y + lineHeight <= bounds.Bottom
                    DrawLine(g, font, m_Rows(m_NextRow), widths, bounds.Left, y, lineHeight, format, False)
                    y += lineHeight
                    m_NextRow += 1
                End While
                g.DrawString(m_Page.ToString(), font, Brushes.Black, bounds.Right - 40, bounds.Bottom + 10)
            End Using
            e.HasMorePages = m_NextRow < m_Rows.Count
        End Sub

        ''' <summary>Lays the pages out into images of the page size, raising the print events as printing
        ''' does, so that a preview needs no printer: the printer's page where Mono sees one, else A4.</summary>
        Friend Function PrintToImages() As List(Of Bitmap)
            Dim pageBounds As New Rectangle(0, 0, 827, 1169)
            Dim margins As New Margins()
            If PrinterSettings.IsValid Then
                pageBounds = DefaultPageSettings.Bounds
                margins = DefaultPageSettings.Margins
            End If
            Dim marginBounds As New Rectangle(margins.Left, margins.Top, pageBounds.Width - margins.Left - margins.Right, pageBounds.Height - margins.Top - margins.Bottom)
            Dim pages As New List(Of Bitmap)
            Dim begin As New PrintEventArgs()
            OnBeginPrint(begin)
            If begin.Cancel Then Return pages
            Dim morePages As Boolean = True
            While morePages
                ' One pixel a hundredth of an inch, the unit of the page bounds.
                Dim page As New Bitmap(pageBounds.Width, pageBounds.Height)
                page.SetResolution(100, 100)
                Using g As Graphics = Graphics.FromImage(page)
                    g.Clear(Color.White)
                    Dim e As New PrintPageEventArgs(g, marginBounds, pageBounds, DefaultPageSettings)
                    OnPrintPage(e)
                    morePages = e.HasMorePages AndAlso Not e.Cancel
                End Using
                pages.Add(page)
            End While
            OnEndPrint(New PrintEventArgs())
            Return pages
        End Function

        Private Sub DrawLine(ByVal g As Graphics, ByVal font As Font, ByVal texts() As String, ByVal widths() As Single, ByVal left As Single, ByVal top As Single, ByVal height As Single, ByVal format As StringFormat, ByVal header As Boolean)
            Dim x As Single = left
            For i As Integer = 0 To texts.Length - 1
                Dim cell As New RectangleF(x, top, widths(i), height)
                If header Then g.FillRectangle(Brushes.Gainsboro, cell)
                g.DrawRectangle(Pens.Gray, cell.X, cell.Y, cell.Width, cell.Height)
                Dim align As Infragistics.Win.HAlign = m_Columns(i).CellAppearance.TextHAlign
                format.Alignment = If(Not header AndAlso align = Infragistics.Win.HAlign.Right, StringAlignment.Far, If(Not header AndAlso align = Infragistics.Win.HAlign.Center, StringAlignment.Center, StringAlignment.Near))
                g.DrawString(If(texts(i), ""), font, Brushes.Black, RectangleF.Inflate(cell, -2, 0), format)
                x += widths(i)
            Next
        End Sub
    End Class

End Namespace

Namespace Infragistics.Win.Printing

    ''' <summary>
    ''' Shows every page stacked in one scrolling panel with a single Print button; unlike the real
    ''' preview dialog, it has no zoom and no page navigation.
    ''' </summary>
    Public Class UltraPrintPreviewDialog
        Inherits System.Windows.Forms.Form

        Private ReadOnly m_PrintButton As New System.Windows.Forms.Button()
        Private ReadOnly m_Pages As New System.Windows.Forms.Panel()

        Public Sub New()
            m_PrintButton.Text = "Print"
            m_PrintButton.Dock = System.Windows.Forms.DockStyle.Top
            AddHandler m_PrintButton.Click, Sub() Document.Print()
            m_Pages.Dock = System.Windows.Forms.DockStyle.Fill
            m_Pages.AutoScroll = True
            m_Pages.BackColor = SystemColors.AppWorkspace
            Controls.Add(m_Pages)
            Controls.Add(m_PrintButton)
            Size = New Size(900, 700)
            StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            ShowInTaskbar = False
        End Sub

        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        ''' <summary>The grid print document whose pages are shown.</summary>
        Public Property Document() As PrintDocument

        ''' <summary>Each showing lays the pages out anew, one image under the other.</summary>
        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            If Visible Then ShowPages()
            MyBase.OnVisibleChanged(e)
        End Sub

        Private Sub ShowPages()
            For Each shown As System.Windows.Forms.PictureBox In m_Pages.Controls.OfType(Of System.Windows.Forms.PictureBox)().ToList()
                shown.Image.Dispose()
                shown.Dispose()
            Next
            m_PrintButton.Enabled = Document IsNot Nothing AndAlso Document.PrinterSettings.IsValid
            If Document Is Nothing Then Return
            Dim top As Integer = 10
            ' Only an UltraGridPrintDocument can be previewed here: with any other PrintDocument,
            ' DirectCast throws InvalidCastException. The real dialog takes any print document.
            For Each page As Bitmap In DirectCast(Document, Infragistics.Win.UltraWinGrid.UltraGridPrintDocument).PrintToImages()
                m_Pages.Controls.Add(New System.Windows.Forms.PictureBox With {.Image = page, .Bounds = New Rectangle(10, top, page.Width, page.Height)})
                top += page.Height + 10
            Next
        End Sub
    End Class

End Namespace
