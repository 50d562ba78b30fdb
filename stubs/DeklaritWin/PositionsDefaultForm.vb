' Stand-in for the generator vendor's image positions of the standard commands (Deklarit.Practices.
' CompositeUI.PositionsDefaultForm): the image number that a list's command definition passes in
' place of a plain number, with the numbers the other list work items pass for the same commands.
Namespace Deklarit.Practices.CompositeUI

    Public Enum PositionsDefaultForm
        Tasks_New = 0
        Tasks_Update = 1
        Tasks_Delete = 2
        Tasks_Refresh = 3
        Tasks_Print = 5
        Tasks_Export_Excel = 8
        ''' <summary>The Export group, shown with the image of its entry.</summary>
        Tasks_Export = 8
        Tasks_FillAll = 9
        ''' <summary>A related list under Relationships.</summary>
        Relationships_New = 11
        ''' <summary>The Relationships group, shown with the image of its entries.</summary>
        Relationships = 11
        Tasks_Copy = 12
        Tasks_View = 15
    End Enum

End Namespace
