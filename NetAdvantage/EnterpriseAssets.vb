Namespace Global.Deklarit.EnterpriseAssets

    ' The business components by the names that their work items give their command sites and
    ' permissions ("<SiteName>.Select", "<SiteName>.Insert", ...): only those that the work items name.

    Public NotInheritable Class eaAsset
        Public Const SiteName As String = "eaAsset"
    End Class

    Public NotInheritable Class eaCondition
        Public Const SiteName As String = "eaCondition"
    End Class

    Public NotInheritable Class eaDepreciation
        Public Const SiteName As String = "eaDepreciation"
    End Class

    Public NotInheritable Class eaDepreciationClass
        Public Const SiteName As String = "eaDepreciationClass"
    End Class

    Public NotInheritable Class eaDepreciationClassMethod
        Public Const SiteName As String = "eaDepreciationClassMethod"
    End Class

    Public NotInheritable Class eaMobileMaintenance
        Public Const SiteName As String = "eaMobileMaintenance"
    End Class

End Namespace
