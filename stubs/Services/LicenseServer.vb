' Stand-in for the maker's licence service, which can't be had here: it refuses every key.
Namespace Stubs

    Public Class LicenseServer
        Public Shared Function IsValid(moduleName As String, licenseKey As String) As Boolean
            Return False
        End Function
    End Class

End Namespace
