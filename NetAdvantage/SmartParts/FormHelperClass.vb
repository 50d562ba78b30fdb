Imports Infragistics.Win.UltraWinEditors

Namespace SmartParts
    ''' <summary>
    ''' Helpers of the lists and filter screens: an editor given a value as text, and the description
    ''' of the row that a list is filtered by.
    ''' </summary>
    Public NotInheritable Class FormHelperClass

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Shows value (the text of a value of type dataType) in editor: a check editor is checked by
        ''' a true value, a numeric or date editor takes the value of its type (an empty text clears
        ''' it), another editor the text itself.
        ''' </summary>
        Public Shared Sub SetValue(ByVal editor As Control, ByVal value As String, ByVal dataType As Type)
            If TypeOf editor Is UltraCheckEditor Then
                CType(editor, UltraCheckEditor).Checked = value.Length > 0 AndAlso CBool(value)
            ElseIf TypeOf editor Is UltraNumericEditorBase Then
                CType(editor, UltraNumericEditorBase).Value = If(value.Length = 0, CObj(DBNull.Value), Convert.ChangeType(value, dataType))
            ElseIf TypeOf editor Is UltraDateTimeEditor Then
                CType(editor, UltraDateTimeEditor).Value = If(value.Length = 0, CObj(DBNull.Value), CDate(value))
            Else
                editor.Text = value
            End If
        End Sub

        ''' <summary>
        ''' The description of row: the value of the column that its data set names as its
        ''' description attribute ("Deklarit.DescriptionAttribute"); "" when the row, or its data set,
        ''' has none.
        ''' </summary>
        Public Shared Function GetDescription(ByVal row As DataRow) As String
            If row Is Nothing OrElse row.Table.DataSet Is Nothing Then Return ""
            Dim attribute As String = CStr(row.Table.DataSet.ExtendedProperties("Deklarit.DescriptionAttribute"))
            If String.IsNullOrEmpty(attribute) OrElse Not row.Table.Columns.Contains(attribute) Then Return ""
            Return row(attribute).ToString()
        End Function

    End Class
End Namespace
