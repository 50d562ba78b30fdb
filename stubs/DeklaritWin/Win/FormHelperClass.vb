' Stand-in for the generator vendor's form helpers (DeKlarit.Win.Helper.FormHelperClass): the
' describing text of a record, for screen titles, and the setting of an editor from a text.
Imports System.Globalization
Imports System.Windows.Forms

Namespace Deklarit.Win.Helper

    Public NotInheritable Class FormHelperClass

        Private Sub New()
        End Sub

        ''' <summary>The text of row's first describing column (a text column whose name ends in
        ''' Description or Name); "" for no row or no such value.</summary>
        Public Shared Function GetDescription(ByVal row As DataRow) As String
            If row Is Nothing OrElse row.RowState = DataRowState.Deleted OrElse row.RowState = DataRowState.Detached Then Return ""
            For Each column As DataColumn In row.Table.Columns
                If column.DataType IsNot GetType(String) Then Continue For
                If column.ColumnName.EndsWith("Description", StringComparison.OrdinalIgnoreCase) OrElse column.ColumnName.EndsWith("Name", StringComparison.OrdinalIgnoreCase) Then
                    If Not row.IsNull(column) Then Return CStr(row(column))
                End If
            Next
            Return ""
        End Function

        ''' <summary>Sets control's value to text converted to dataType (its Value property when it
        ''' has one, its Text otherwise).</summary>
        Public Shared Sub SetValue(ByVal control As Control, ByVal text As String, ByVal dataType As Type)
            Dim value As Object = text
            If dataType IsNot Nothing AndAlso dataType IsNot GetType(String) AndAlso text IsNot Nothing Then
                value = Convert.ChangeType(text, dataType, CultureInfo.CurrentCulture)
            End If
            Dim valueProperty As Reflection.PropertyInfo = FindProperty(control, "Value")
            If valueProperty IsNot Nothing AndAlso valueProperty.CanWrite Then
                valueProperty.SetValue(control, value, Nothing)
            Else
                control.Text = If(text, "")
            End If
        End Sub

        ''' <summary>The most derived public property name of instance (Nothing when none).</summary>
        Friend Shared Function FindProperty(ByVal instance As Object, ByVal name As String) As Reflection.PropertyInfo
            Dim t As Type = instance.GetType()
            While t IsNot Nothing
                For Each p As Reflection.PropertyInfo In t.GetProperties(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.DeclaredOnly)
                    If p.Name = name AndAlso p.GetIndexParameters().Length = 0 Then Return p
                Next
                t = t.BaseType
            End While
            Return Nothing
        End Function

    End Class

End Namespace
