Namespace SmartParts
Partial Class eaAssetFormUserControl
    Inherits System.Windows.Forms.UserControl

    Protected WithEvents label1AssetUserDefined13 As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents datePickerAssetUserDefined13 As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Protected WithEvents label1AssetUserDefined14 As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents datePickerAssetUserDefined14 As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Protected WithEvents label1AssetUserDefined15 As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents datePickerAssetUserDefined15 As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Protected WithEvents label1AssetTypeID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textAssetTypeID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1AssetNo As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textAssetNo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1AssetIsDisposed As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents checkAssetIsDisposed As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Protected WithEvents label1AssetPictureBlob As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents labelAssetPicture As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents label1AssetIsMaintained As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents checkAssetIsMaintained As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Protected WithEvents label1AssetDueBackDate As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents datePickerAssetDueBackDate As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Protected WithEvents label1AssetIsCheckedOut As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents checkAssetIsCheckedOut As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Protected WithEvents label1AssetNextMaintenance As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents datePickerAssetNextMaintenance As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Private components As System.ComponentModel.IContainer

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
End Namespace
