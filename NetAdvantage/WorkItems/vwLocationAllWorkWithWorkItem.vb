' Work item type that FillData requires the controller's work item to be.
Namespace WorkItems
<Microsoft.Practices.CompositeUI.SmartParts.SmartPart()> _
Public Class vwLocationAllWorkWithWorkItem
    Inherits vwLocationAllBaseWorkItem

End Class
End Namespace
