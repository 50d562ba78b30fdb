' Declares the fields of a composite UI smart part that shows one asset record as a form of
' captioned editors in a table layout. The fields fall into two groups. The first is the widgets:
' a context menu, a tooltip, error helpers, a binding source and a label/editor pair per field.
' The second is private state: a controller, a typed dataset, a current typed row, a mode and a
' row of foreign keys.
Imports Deklarit.Practices.CompositeUI
Imports DeKlarit.Resources
Imports Deklarit.Win
Imports Infragistics.Win.UltraWinGrid
Imports ZenlaRix

Namespace SmartParts
<Microsoft.Practices.CompositeUI.SmartParts.SmartPart()> _
Partial Public Class eaAssetFormUserControl
    Inherits System.Windows.Forms.UserControl
    Implements IBusinessComponentUserControl

    ''' <summary>
    ''' The context menu holds one declared item, and WithEvents on both lets Handles clauses react
    ''' to that item's click.
    ''' </summary>
    Private WithEvents contextMenu1 As ContextMenu
    Private WithEvents SetNullItem As MenuItem
    Private WithEvents toolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Two error helpers are kept side by side: a standard ErrorProvider and a Deklarit
    ''' ErrorProviderValidator.
    ''' </summary>
    Private WithEvents errorProvider1 As System.Windows.Forms.ErrorProvider
    Private WithEvents errorProviderValidator1 As Deklarit.Win.ErrorProviderValidator
	''' <summary>
	''' This is the single binding source declared for the form; it is private, so derived classes
	''' cannot reach it directly.
	''' </summary>
	Private bindingSourceeaAsset As BindingSource
    ''' <summary>
    ''' The layout panel is Protected but not WithEvents, so Handles clauses cannot be attached to
    ''' its events.
    ''' </summary>
    Protected layoutManagerformeaAsset As TableLayoutPanel
    ''' <summary>
    ''' SiteID gets two labels and no editor, while every other field pairs a caption label with an
    ''' input control.
    ''' </summary>
    Protected WithEvents label1SiteID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents labelSiteID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents label1LocationID As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' Editor types follow the field kind: numeric editors for the ID fields and user-defined 7 to
    ''' 10, text editors for the serial number, additional info and user-defined 1 to 6.
    ''' </summary>
    Protected WithEvents textLocationID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1DepartmentID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textDepartmentID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1AssetSerialNo As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textAssetSerialNo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1ConditionID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textConditionID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1AssetAdditionalInfo As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textAssetAdditionalInfo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1MaintenanceID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textMaintenanceID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1AssetUserDefined1 As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textAssetUserDefined1 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1AssetUserDefined3 As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textAssetUserDefined3 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1AssetUserDefined2 As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textAssetUserDefined2 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1AssetUserDefined4 As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textAssetUserDefined4 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1AssetUserDefined5 As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textAssetUserDefined5 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1AssetUserDefined6 As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textAssetUserDefined6 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1AssetUserDefined7 As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textAssetUserDefined7 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1AssetUserDefined8 As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textAssetUserDefined8 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1AssetUserDefined9 As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textAssetUserDefined9 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1AssetUserDefined10 As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textAssetUserDefined10 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1AssetUserDefined11 As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' User-defined fields 11 and 12 are the only ones edited through date-time editors.
    ''' </summary>
    Protected WithEvents datePickerAssetUserDefined11 As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Protected WithEvents label1AssetUserDefined12 As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents datePickerAssetUserDefined12 As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor

    ''' <summary>
    ''' Unlike the Protected controls above, these state fields are Private, so subclasses see only
    ''' the widgets.
    ''' </summary>
    Private m_Controller As Controllers.eaAssetController
	Private dseaAssetDataSet1 As eaAssetDataSet
	Private m_BaseMethods As GenericFormClass
	''' <summary>
	''' The current row is typed to the same dataset class as the field above, while the foreign-key
	''' row below is a plain DataRow.
	''' </summary>
	Private m_CurrentRow As eaAssetDataSet.eaAssetRow
	Private m_Mode As DeklaritMode
	Private m_ForeignKeys As DataRow
End Class
End Namespace
