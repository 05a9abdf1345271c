' Constants for the service product ID, the key multiplier and a limit.
Namespace SongListGenerator
Module modWebServicesAppData
    Public Const ProductID As String = "SLG4"
    Public Const LicenseAlgorithmNumber As Integer = 1944
    Public Const UnLicensedLimit As Integer = 1000
End Module
End Namespace
