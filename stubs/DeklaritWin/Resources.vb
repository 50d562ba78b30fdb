' Stand-in for the generator vendor's runtime texts (Deklarit.Resources.Resources): the captions of
' the standard commands and the words that the list screens put in their titles. Plain English
' texts; a Module, so that files importing Deklarit.Resources may also name a text without the
' class name (toolExport, Tasks).
Namespace Deklarit.Resources

    Public Module Resources

        Public ReadOnly Property Tasks() As String
            Get
                Return "Tasks"
            End Get
        End Property

        Public ReadOnly Property toolDisplay() As String
            Get
                Return "View"
            End Get
        End Property

        Public ReadOnly Property toolInsert() As String
            Get
                Return "New"
            End Get
        End Property

        Public ReadOnly Property toolUpdate() As String
            Get
                Return "Edit"
            End Get
        End Property

        Public ReadOnly Property toolDelete() As String
            Get
                Return "Delete"
            End Get
        End Property

        Public ReadOnly Property toolCopy() As String
            Get
                Return "Copy"
            End Get
        End Property

        Public ReadOnly Property toolRefresh() As String
            Get
                Return "Refresh"
            End Get
        End Property

        Public ReadOnly Property toolLoadAll() As String
            Get
                Return "Load all"
            End Get
        End Property

        Public ReadOnly Property toolPrint() As String
            Get
                Return "Print"
            End Get
        End Property

        Public ReadOnly Property toolExport() As String
            Get
                Return "Export"
            End Get
        End Property

        Public ReadOnly Property toolExportExcel() As String
            Get
                Return "Excel"
            End Get
        End Property

        Public ReadOnly Property toolRelations() As String
            Get
                Return "Relationships"
            End Get
        End Property

        ''' <summary>Title of a list screen; callers append the component's description.</summary>
        Public ReadOnly Property WorkWithTitle() As String
            Get
                Return "Work with"
            End Get
        End Property

        ''' <summary>Title of a data provider's screen; callers append its description.</summary>
        Public ReadOnly Property Providerfor() As String
            Get
                Return "Provider for"
            End Get
        End Property

        Public ReadOnly Property Workwith() As String
            Get
                Return "Work with"
            End Get
        End Property

        Public ReadOnly Property [Select]() As String
            Get
                Return "Select"
            End Get
        End Property

        Public ReadOnly Property [For]() As String
            Get
                Return "for"
            End Get
        End Property

        ' Texts of the runtime's own screens (form tool bar, selection dialog, messages).
        Friend Const toolSave As String = "Save"
        Friend Const toolSaveAndClose As String = "Save and close"
        Friend Const toolSaveAndNew As String = "Save and new"
        Friend Const toolDeleteInstance As String = "Delete"
        Friend Const toolClose As String = "Close"
        Friend Const toolNew As String = "New"
        Friend Const toolSelect As String = "Select"
        Friend Const toolCancel As String = "Cancel"
        Friend Const SetNull As String = "Set Null"
        Friend Const ConfirmDelete As String = "Delete the selected record?"
        Friend Const NothingToSave As String = "There are no changes to save."

    End Module

End Namespace
