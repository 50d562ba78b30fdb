Imports System.Reflection
Imports Xunit

''' <summary>
''' The client's texts: NetAdvantage.StringResources (a Friend class, so read by reflection) reads
''' each key from the embedded resources "StringResources".
''' </summary>
Public Class StringResourcesTests

    Private Shared Function Text(ByVal key As String) As String
        Dim resources As Type = Type.GetType("NetAdvantage.StringResources, NetAdvantage", True)
        Return CStr(resources.GetProperty(key, BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing, Nothing))
    End Function

    ''' <summary>A key of each partial file of the class reads back a text; a component's Name is its own name, the prefix of its permissions.</summary>
    <Fact>
    Public Sub EachPartOfTheClassReadsItsTexts()
        Assert.Equal("eaSite", Text("eaSiteName"))
        For Each key As String In New String() {"vwCommsContactsDescription", "xPostcodesPostcodeNumberDescription", _
                "eaAssetDescription", "MenuBusinessComponentsFolderMenu", "sMaintenanceEntrystrSiteNameParameter", _
                "vwMaintenanceCompanyName", "vwReportLocationSiteDescriptionDescription"}
            Assert.False(String.IsNullOrEmpty(Text(key)), key)
        Next
    End Sub

End Class
