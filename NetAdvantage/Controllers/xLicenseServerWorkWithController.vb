' List controller for license servers. It only fills its dataset from a key dictionary and has no
' link commands.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports ZenlaRix

Namespace Controllers
Public Class xLicenseServerWorkWithController

    Inherits WorkWithControllerBase(Of WorkItems.xLicenseServerWorkItem, ZenlaRix.xLicenseServerDataSet)

    Public KeysRow As ZenlaRix.xLicenseServerDataSet.xLicenseServerRow


#Region "Methods"

    Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
        ' Unlike the other list controllers, the key here is text: "LicenseServerKey" is converted
        ' with CStr rather than CLng.
        DataAdapterFactory.GetxLicenseServerDataAdapter.Fill(CType(dataSet, ZenlaRix.xLicenseServerDataSet), CStr(row("LicenseServerKey")))
    End Sub

#End Region

End Class
End Namespace
