' Stand-in for the generator vendor's screen contracts (Deklarit.Practices.CompositeUI): the list
' view that a work-with or selection work item shows (IFilteredView) and the edit form user control
' that a form definition hosts (IBusinessComponentUserControl).
Namespace Deklarit.Practices.CompositeUI

    ''' <summary>A list screen: told how it is used and which fill method and row filter it, it
    ''' fills itself when it loads; in selection mode it keeps the row the user picked.</summary>
    Public Interface IFilteredView
        WriteOnly Property WorkWithMode() As WorkWithMode
        WriteOnly Property FillMethod() As String
        WriteOnly Property FillByRow() As DataRow
        ReadOnly Property SelectedRow() As DataRow
    End Interface

    ''' <summary>An edit form's user control.</summary>
    Public Interface IBusinessComponentUserControl
        Property Mode() As DeklaritMode
        ''' <summary>Runs once the control is built: registers what it offers to other parts.</summary>
        Sub RegisterUserControls()
        ''' <summary>Binds to the controller's data set and sets up the form for mode; foreignKeys
        ''' holds the key values of the parent record, isCopy a copy of an existing record.</summary>
        Sub Initialize(ByVal mode As DeklaritMode, ByVal foreignKeys As DataRow, ByVal isCopy As Boolean)
        ''' <summary>Binds again to the controller's data set.</summary>
        Sub ChangeBinding()
        ''' <summary>Runs after a successful update (a saved new record becomes an existing one).</summary>
        Sub ResumeBindingPostUpdate()
    End Interface

End Namespace
