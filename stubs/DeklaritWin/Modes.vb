' Stand-in for the generator vendor's screen modes (Deklarit.Practices.CompositeUI.DeklaritMode and
' WorkWithMode). The project's files name the same mode by several words; each word is a member
' here with the value of the mode that its callers use it for.
Namespace Deklarit.Practices.CompositeUI

    ''' <summary>
    ''' The mode of an edit form, and on a command definition the form mode in which the command is
    ''' enabled (None: always; groups and menu folders pass None under the names Normal, Active,
    ''' WinForms or Default).
    ''' </summary>
    Public Enum DeklaritMode
        None = 0
        Normal = 0
        Active = 0
        WinForms = 0
        [Default] = 0

        ''' <summary>A new record.</summary>
        Insert = 1
        Add = 1
        AddMode = 1
        AddNewMode = 1
        [New] = 1

        ''' <summary>An existing record, open for changes (also the mode a form takes once its new
        ''' record is saved, and the mode of the New/View commands of a form).</summary>
        Update = 2
        Edit = 2
        Change = 2
        Modify = 2
        Modified = 2
        Inserted = 2
        AddNewInstance = 2
        SimpleEdit = 2
        BrowseDetail = 2
        FullMode = 2
        Selection = 2
        FormCall = 2
        AsRelatedForm = 2
        Details = 2
        Enabled = 2
        RowSelected = 2

        ''' <summary>An existing record, shown to be deleted.</summary>
        Delete = 3

        ''' <summary>An existing record, shown read-only.</summary>
        [Select] = 4
        Display = 4
    End Enum

    ''' <summary>How a list screen is used: to work with its records, or to pick one.</summary>
    Public Enum WorkWithMode
        WorkWith = 0
        Selection = 1
        [Select] = 1
        SelectMode = 1
        SelectOne = 1
        SelectRow = 1
        ChooseMode = 1
        FindView = 1
        Browse = 1
    End Enum

End Namespace
