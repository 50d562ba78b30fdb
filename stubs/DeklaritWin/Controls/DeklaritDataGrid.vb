' Stand-in for the generator vendor's data grid (Deklarit.Controls.DeklaritDataGrid): the grid that
' the lists' own data grids are, on the Infragistics stand-in's UltraGrid, and the designer's list of
' fill methods for a grid's FillMethod property.
Imports System.ComponentModel

Namespace Deklarit.Controls

    Public Class DeklaritDataGrid
        Inherits Infragistics.Win.UltraWinGrid.UltraGrid

        ''' <summary>Offers as FillMethod values "Fill" and the names of the public Fill... methods of
        ''' the edited object and of its DataGrid.</summary>
        Public Class FillMethodsConverter
            Inherits StringConverter

            Public Overrides Function GetStandardValuesSupported(ByVal context As ITypeDescriptorContext) As Boolean
                Return True
            End Function

            Public Overrides Function GetStandardValues(ByVal context As ITypeDescriptorContext) As StandardValuesCollection
                Dim names As New List(Of String)
                names.Add("Fill")
                If context IsNot Nothing AndAlso context.Instance IsNot Nothing Then
                    AddFillMethods(context.Instance.GetType(), names)
                    Dim gridProperty As Reflection.PropertyInfo = context.Instance.GetType().GetProperty("DataGrid", Type.EmptyTypes)
                    If gridProperty IsNot Nothing Then AddFillMethods(gridProperty.PropertyType, names)
                End If
                Return New StandardValuesCollection(names)
            End Function

            Private Shared Sub AddFillMethods(ByVal type As Type, ByVal names As List(Of String))
                For Each method As Reflection.MethodInfo In type.GetMethods(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
                    If method.Name.StartsWith("Fill", StringComparison.Ordinal) AndAlso Not method.IsSpecialName AndAlso Not names.Contains(method.Name) Then names.Add(method.Name)
                Next
            End Sub
        End Class

    End Class

End Namespace
