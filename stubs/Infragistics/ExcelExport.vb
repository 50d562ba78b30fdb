' Stand-in for Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter and the part of
' Infragistics.Excel it writes through: the exporter puts a grid's visible columns (with their
' captions) and rows into a workbook and saves it as an Excel 2003 XML spreadsheet (SpreadsheetML),
' which spreadsheet programs open under the .xls name the screens give it.
Imports System.Globalization
Imports System.Xml

Namespace Infragistics.Excel

    Public Class WorksheetCell
        Public Property Value() As Object
    End Class

    Public Class WorksheetRow
        Private ReadOnly m_Cells As New List(Of WorksheetCell)

        ''' <summary>The cell at a column index, created when first asked for.</summary>
        Public ReadOnly Property Cells(ByVal index As Integer) As WorksheetCell
            Get
                While m_Cells.Count <= index
                    m_Cells.Add(New WorksheetCell())
                End While
                Return m_Cells(index)
            End Get
        End Property

        Friend ReadOnly Property CellCount() As Integer
            Get
                Return m_Cells.Count
            End Get
        End Property
    End Class

    Public Class Worksheet
        Private ReadOnly m_Name As String
        Private ReadOnly m_Rows As New List(Of WorksheetRow)

        Friend Sub New(ByVal name As String)
            m_Name = name
        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return m_Name
            End Get
        End Property

        ''' <summary>The row at an index, created when first asked for.</summary>
        Public ReadOnly Property Rows(ByVal index As Integer) As WorksheetRow
            Get
                While m_Rows.Count <= index
                    m_Rows.Add(New WorksheetRow())
                End While
                Return m_Rows(index)
            End Get
        End Property

        Friend ReadOnly Property RowList() As List(Of WorksheetRow)
            Get
                Return m_Rows
            End Get
        End Property
    End Class

    Public Class Workbook
        Private ReadOnly m_Worksheets As New List(Of Worksheet)

        ''' <summary>
        ''' Infragistics adds a sheet through Workbook.Worksheets.Add. Here Worksheets is read-only,
        ''' so this method is the only way to add a sheet.
        ''' </summary>
        Public Function AddWorksheet(ByVal name As String) As Worksheet
            Dim sheet As New Worksheet(name)
            m_Worksheets.Add(sheet)
            Return sheet
        End Function

        Public ReadOnly Property Worksheets() As IList(Of Worksheet)
            Get
                Return m_Worksheets.AsReadOnly()
            End Get
        End Property

        ''' <summary>Writes the workbook as an Excel 2003 XML spreadsheet.</summary>
        Public Sub Save(ByVal fileName As String)
            ' Save writes this XML spreadsheet format, unlike the Infragistics Workbook, whose
            ' Save writes a binary Excel 97-2003 file or an Open XML workbook, depending on the
            ' workbook's format.
            Const ss As String = "urn:schemas-microsoft-com:office:spreadsheet"
            Dim settings As New XmlWriterSettings()
            settings.Indent = True
            settings.Encoding = New System.Text.UTF8Encoding(False)
            Using w As XmlWriter = XmlWriter.Create(fileName, settings)
                w.WriteStartDocument()
                w.WriteProcessingInstruction("mso-application", "progid=""Excel.Sheet""")
                w.WriteStartElement("Workbook", ss)
                w.WriteAttributeString("xmlns", "ss", Nothing, ss)
                w.WriteStartElement("Styles", ss)
                w.WriteStartElement("Style", ss)
                w.WriteAttributeString("ID", ss, "header")
                w.WriteStartElement("Font", ss)
                w.WriteAttributeString("Bold", ss, "1")
                w.WriteEndElement()
                w.WriteEndElement()
                w.WriteStartElement("Style", ss)
                w.WriteAttributeString("ID", ss, "date")
                w.WriteStartElement("NumberFormat", ss)
                w.WriteAttributeString("Format", ss, "Short Date")
                w.WriteEndElement()
                w.WriteEndElement()
                w.WriteEndElement()
                For Each sheet As Worksheet In m_Worksheets
                    w.WriteStartElement("Worksheet", ss)
                    w.WriteAttributeString("Name", ss, sheet.Name)
                    w.WriteStartElement("Table", ss)
                    Dim first As Boolean = True
                    For Each row As WorksheetRow In sheet.RowList
                        w.WriteStartElement("Row", ss)
                        For i As Integer = 0 To row.CellCount - 1
                            WriteCell(w, ss, row.Cells(i).Value, first)
                        Next
                        w.WriteEndElement()
                        first = False
                    Next
                    w.WriteEndElement()
                    w.WriteEndElement()
                Next
                w.WriteEndElement()
                w.WriteEndDocument()
            End Using
        End Sub

        Private Shared Sub WriteCell(ByVal w As XmlWriter, ByVal ss As String, ByVal value As Object, ByVal header As Boolean)
            w.WriteStartElement("Cell", ss)
            If header Then w.WriteAttributeString("StyleID", ss, "header")
            If TypeOf value Is Date Then w.WriteAttributeString("StyleID", ss, "date")
            If value IsNot Nothing AndAlso Not TypeOf value Is DBNull Then
                w.WriteStartElement("Data", ss)
                Select Case Type.GetTypeCode(value.GetType())
                    Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32, TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                        w.WriteAttributeString("Type", ss, "Number")
                        w.WriteString(Convert.ToString(value, CultureInfo.InvariantCulture))
                    Case TypeCode.DateTime
                        w.WriteAttributeString("Type", ss, "DateTime")
                        w.WriteString(DirectCast(value, Date).ToString("yyyy-MM-ddTHH:mm:ss.fff", CultureInfo.InvariantCulture))
                    Case TypeCode.Boolean
                        w.WriteAttributeString("Type", ss, "Boolean")
                        w.WriteString(If(CBool(value), "1", "0"))
                    Case Else
                        w.WriteAttributeString("Type", ss, "String")
                        w.WriteString(value.ToString())
                End Select
                w.WriteEndElement()
            End If
            w.WriteEndElement()
        End Sub
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinGrid.ExcelExport

    Public Class UltraGridExcelExporter
        Inherits System.ComponentModel.Component

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        ''' <summary>
        ''' Writes the grid's visible columns (captions in the first row) and visible rows to a new
        ''' workbook, saves it to the file and returns it. Values go in as numbers, dates, booleans or
        ''' text; a column with a value list gets the list's display text.
        ''' </summary>
        Public Function Export(ByVal grid As UltraGrid, ByVal fileName As String) As Infragistics.Excel.Workbook
            Dim book As New Infragistics.Excel.Workbook()
            Dim name As String = "Sheet1"
            If grid.Rows.Count > 0 OrElse grid.DisplayLayout.Bands.Count > 0 Then name = grid.RootBand.Key
            Dim sheet As Infragistics.Excel.Worksheet = book.AddWorksheet(SheetName(name))
            Dim columns As List(Of UltraGridColumn) = grid.VisibleColumns()
            For i As Integer = 0 To columns.Count - 1
                sheet.Rows(0).Cells(i).Value = columns(i).Header.Caption
            Next
            Dim r As Integer = 1
            ' Only the root band's rows are written here. Infragistics also exports the rows of
            ' child bands beneath their parent rows.
            For Each row As UltraGridRow In grid.Rows
                If row.Hidden Then Continue For
                For i As Integer = 0 To columns.Count - 1
                    Dim cell As UltraGridCell = row.Cells(columns(i))
                    If columns(i).ValueList IsNot Nothing Then
                        sheet.Rows(r).Cells(i).Value = cell.Text
                    Else
                        Dim v As Object = cell.Value
                        sheet.Rows(r).Cells(i).Value = If(TypeOf v Is Byte(), Nothing, v)
                    End If
                Next
                r += 1
            Next
            book.Save(fileName)
            Return book
        End Function

        ''' <summary>A sheet name as spreadsheet programs accept it (at most 31 characters, none of : \ / ? * [ ]).</summary>
        Private Shared Function SheetName(ByVal name As String) As String
            If String.IsNullOrEmpty(name) Then Return "Sheet1"
            For Each c As Char In ":\/?*[]"
                name = name.Replace(c, "_"c)
            Next
            If name.Length > 31 Then name = name.Substring(0, 31)
            Return name
        End Function
    End Class

End Namespace
