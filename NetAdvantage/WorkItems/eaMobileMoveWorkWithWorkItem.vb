' Builds the command set for the eaMobileMove work-with screen: the constructor passes an entity
' name to the base class, then registers a fixed list of UI command definitions. All of it happens
' at construction, with the base constructor running first and the list added in a single call, so
' the commands exist once the object does. The parent strings arrange the definitions as a small
' tree: a Tasks group plus the Export and Relationships entries sit on Me.Site, the record
' commands sit on Me.Site plus ".Tasks", and the Excel export sits on Me.Site plus ".Export".
Namespace WorkItems
''' <summary>
''' The generic base is tied to the eaMobileMoveWorkWith smart part through the type argument, so
''' this class only supplies the entity name and the commands.
''' </summary>
Public Class eaMobileMoveWorkWithWorkItem
    Inherits Deklarit.Practices.CompositeUI.WorkItems.WorkWithWorkItemBase(Of NetAdvantage.SmartParts.eaMobileMoveWorkWith)

    ''' <summary>
    ''' Takes no arguments, so the entity name and every command are fixed here; changing which
    ''' commands appear means editing this list.
    ''' </summary>
    Public Sub New()
        ' The string passed here is also the prefix that begins each command's trailing string
        ' below, for example "eaMobileMove.Insert". Nothing in this code connects the two, so
        ' renaming the entity means changing both places.
        MyBase.New("eaMobileMove")
        ' The array becomes a List in the same order and is added in one call. Me.Site is read
        ' only after the base constructor has run, and each path string is computed once here: a
        ' Site of "S" gives "S.Tasks" and "S.Export", and later changes to Site do not reach them.
        ' Copy carries the same Insert string as Insert. View is the only entry whose string joins
        ' two parts with a semicolon, the second prefixed with "!". Keys.Control Or Keys.P merges
        ' modifier and key into one value for Print, while Insert, Delete, F5 and F6 go to Insert,
        ' Delete, Refresh and FillAll.
        Me.UICommandDefinitionContainer.Add( _
            (New System.Collections.Generic.List(Of Deklarit.Practices.CompositeUI.UICommandDefinition)( _
                         New Deklarit.Practices.CompositeUI.UICommandDefinition() { _
                             new Deklarit.Practices.CompositeUI.UICommandDefinition("Tasks", _
                                 Deklarit.Resources.Resources.Tasks, _
                                 Me.Site, _
                                 True), _
                             new Deklarit.Practices.CompositeUI.UICommandDefinition("View", _
                                 Deklarit.Resources.Resources.toolDisplay, _
                                 String.Concat(Me.Site, ".Tasks"), _
                                 15, _
                                 Nothing, _
                                 "eaMobileMove.Select;!eaMobileMove.Update"), _
                             new Deklarit.Practices.CompositeUI.UICommandDefinition("Insert", _
                                 Deklarit.Resources.Resources.toolInsert, _
                                 String.Concat(Me.Site, ".Tasks"), _
                                 0, _
                                 System.Windows.Forms.Keys.Insert, _
                                 "eaMobileMove.Insert"), _
                             new Deklarit.Practices.CompositeUI.UICommandDefinition("Update", _
                                 Deklarit.Resources.Resources.toolUpdate, _
                                 String.Concat(Me.Site, ".Tasks"), _
                                 1, _
                                 Nothing, _
                                 "eaMobileMove.Update"), _
                             new Deklarit.Practices.CompositeUI.UICommandDefinition("Delete", _
                                 Deklarit.Resources.Resources.toolDelete, _
                                 String.Concat(Me.Site, ".Tasks"), _
                                 2, _
                                 System.Windows.Forms.Keys.Delete, _
                                 "eaMobileMove.Delete"), _
                             new Deklarit.Practices.CompositeUI.UICommandDefinition("Copy", _
                                 Deklarit.Resources.Resources.toolCopy, _
                                 String.Concat(Me.Site, ".Tasks"), _
                                 12, _
                                 Nothing, _
                                 "eaMobileMove.Insert"), _
                             new Deklarit.Practices.CompositeUI.UICommandDefinition("Refresh", _
                                 Deklarit.Resources.Resources.toolRefresh, _
                                 String.Concat(Me.Site, ".Tasks"), _
                                 3, _
                                 System.Windows.Forms.Keys.F5, _
                                 "eaMobileMove.Select"), _
                             new Deklarit.Practices.CompositeUI.UICommandDefinition("FillAll", _
                                 Deklarit.Resources.Resources.toolLoadAll, _
                                 String.Concat(Me.Site, ".Tasks"), _
                                 9, _
                                 System.Windows.Forms.Keys.F6, _
                                 "eaMobileMove.Select"), _
                             new Deklarit.Practices.CompositeUI.UICommandDefinition("Print", _
                                 Deklarit.Resources.Resources.toolPrint, _
                                 String.Concat(Me.Site, ".Tasks"), _
                                 5, _
                                 (System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), _
                                 "eaMobileMove.Select"), _
                             new Deklarit.Practices.CompositeUI.UICommandDefinition("Export", _
                                 Deklarit.Resources.Resources.toolExport, _
                                 Me.Site, _
                                 False, _
                                 True, _
                                 Deklarit.Practices.CompositeUI.DeklaritMode.Default), _
                             new Deklarit.Practices.CompositeUI.UICommandDefinition("ExportExcel", _
                                 Deklarit.Resources.Resources.toolExportExcel, _
                                 String.Concat(Me.Site, ".Export"), _
                                 8, _
                                 Nothing, _
                                 "eaMobileMove.Select"), _
                             new Deklarit.Practices.CompositeUI.UICommandDefinition("Relationships", _
                                 Deklarit.Resources.Resources.toolRelations, _
                                 Me.Site, _
                                 False, _
                                 True, _
                                 Deklarit.Practices.CompositeUI.DeklaritMode.Default)})))

    End Sub
End Class
End Namespace
