' Provides a selection-list work item for eaMobileNewAsset that wraps a filtered view, an optional
' unfiltered view and, on request, a standard set of record commands. The three constructors form
' a chain. The parameterless one creates an eaMobileNewAssetWorkWith control and asks for
' commands, and the two-argument one fills in Nothing for the unfiltered view. Only the
' three-argument constructor calls the base class and decides whether to register commands. A
' caller that passes False gets a list to which this class adds no commands.
Namespace WorkItems
''' <summary>
''' Uses the non-generic selection-list base, so views are passed in as plain Control values rather
''' than through a type argument.
''' </summary>
Public Class eaMobileNewAssetSelectionListWorkItem
    Inherits Deklarit.Practices.CompositeUI.WorkItems.SelectionListWorkItemBase

    ''' <summary>
    ''' Every call builds a new eaMobileNewAssetWorkWith control, so two lists created this way
    ''' never share a view instance.
    ''' </summary>
    Public Sub New()
        Me.New(New NetAdvantage.SmartParts.eaMobileNewAssetWorkWith, True)
    End Sub

    ''' <summary>
    ''' Forwards with Nothing as the unfiltered view, so how this overload behaves depends on how
    ''' the base treats a missing second view.
    ''' </summary>
    Public Sub New(ByVal filteredView As System.Windows.Forms.Control, ByVal addCRUDCommands As Boolean)
        Me.New(filteredView, Nothing, addCRUDCommands)
    End Sub

    ''' <summary>
    ''' Every constructor path ends here. The base receives both views before Me.Site is read for
    ''' the command paths below.
    ''' </summary>
    Public Sub New(ByVal filteredView As System.Windows.Forms.Control, ByVal unfilteredView As System.Windows.Forms.Control, ByVal addCrudCommands As Boolean)
        MyBase.New(filteredView, unfilteredView)

        ' When addCrudCommands is False the whole block is skipped, leaving
        ' UICommandDefinitionContainer without any entries from this class.
        If addCrudCommands Then
            ' Registers eleven definitions through a List that keeps the array's order. Each path
            ' is computed once from Me.Site plus ".Tasks" or ".Export", so a Site of "S" yields
            ' "S.Tasks". Copy reuses the Insert string, and only View combines a Select part with
            ' a "!"-prefixed Update part. Refresh, FillAll, Print and ExportExcel all carry the
            ' Select string. Keys.Control Or Keys.P forms one combined key value for Print, and
            ' Insert, Delete, F5 and F6 are bound to Insert, Delete, Refresh and FillAll.
            Me.UICommandDefinitionContainer.Add( _
                (New System.Collections.Generic.List(Of Deklarit.Practices.CompositeUI.UICommandDefinition)( _
                             New Deklarit.Practices.CompositeUI.UICommandDefinition() { _
                                 New Deklarit.Practices.CompositeUI.UICommandDefinition("View", _
                                    Deklarit.Resources.Resources.toolDisplay, _
                                    String.Concat(Me.Site, ".Tasks"), _
                                    15, Nothing, _
                                    "eaMobileNewAsset.Select;!eaMobileNewAsset.Update"), _
                                 New Deklarit.Practices.CompositeUI.UICommandDefinition("Insert", _
                                    Deklarit.Resources.Resources.toolInsert, _
                                    String.Concat(Me.Site, ".Tasks"), _
                                    0, System.Windows.Forms.Keys.Insert, _
                                    "eaMobileNewAsset.Insert"), _
                                 New Deklarit.Practices.CompositeUI.UICommandDefinition("Update", _
                                    Deklarit.Resources.Resources.toolUpdate, _
                                    String.Concat(Me.Site, ".Tasks"), _
                                    1, Nothing, _
                                    "eaMobileNewAsset.Update"), _
                                 New Deklarit.Practices.CompositeUI.UICommandDefinition("Delete", _
                                    Deklarit.Resources.Resources.toolDelete, _
                                    String.Concat(Me.Site, ".Tasks"), _
                                    2, System.Windows.Forms.Keys.Delete, _
                                    "eaMobileNewAsset.Delete"), _
                                 New Deklarit.Practices.CompositeUI.UICommandDefinition("Copy", _
                                    Deklarit.Resources.Resources.toolCopy, _
                                    String.Concat(Me.Site, ".Tasks"), _
                                    12, Nothing, _
                                    "eaMobileNewAsset.Insert"), _
                                 New Deklarit.Practices.CompositeUI.UICommandDefinition("Refresh", _
                                    Deklarit.Resources.Resources.toolRefresh, _
                                    String.Concat(Me.Site, ".Tasks"), _
                                    3, System.Windows.Forms.Keys.F5, _
                                    "eaMobileNewAsset.Select"), _
                                 New Deklarit.Practices.CompositeUI.UICommandDefinition("FillAll", _
                                    Deklarit.Resources.Resources.toolLoadAll, _
                                    String.Concat(Me.Site, ".Tasks"), _
                                    9, System.Windows.Forms.Keys.F6, _
                                    "eaMobileNewAsset.Select"), _
                                 New Deklarit.Practices.CompositeUI.UICommandDefinition("Print", _
                                    Deklarit.Resources.Resources.toolPrint, _
                                    String.Concat(Me.Site, ".Tasks"), _
                                    5, (System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), _
                                    "eaMobileNewAsset.Select"), _
                                 New Deklarit.Practices.CompositeUI.UICommandDefinition("Export", _
                                    Deklarit.Resources.Resources.toolExport, _
                                    Me.Site, False, True, _
                                    Deklarit.Practices.CompositeUI.DeklaritMode.Default), _
                                 New Deklarit.Practices.CompositeUI.UICommandDefinition("ExportExcel", _
                                    Deklarit.Resources.Resources.toolExportExcel, _
                                    String.Concat(Me.Site, ".Export"), _
                                    8, Nothing, _
                                    "eaMobileNewAsset.Select"), _
                                 New Deklarit.Practices.CompositeUI.UICommandDefinition("Relationships", _
                                    Deklarit.Resources.Resources.toolRelations, _
                                    Me.Site, False, True, _
                                    Deklarit.Practices.CompositeUI.DeklaritMode.Default)})))
        End If
    End Sub

End Class
End Namespace
