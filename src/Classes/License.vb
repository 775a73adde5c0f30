Namespace Passwordstate

    Public Class License

        Public Shared Function ValidateRemoteSiteLicenseKey() As Integer
            Return ValidateModule("RemoteSite")
        End Function

        ''' <summary>
        ''' 4 when no key is stored for the module (its setup wizard was never completed), 3 when the
        ''' licence service refuses the stored key, 0 when it accepts it.
        ''' </summary>
        Friend Shared Function ValidateModule(moduleName As String) As Integer
            Dim table As DataTable = Query("SELECT licensekey FROM licensekeys WHERE module = @p0 AND licensekey <> ''", moduleName)
            If table.Rows.Count = 0 Then Return 4
            Return If(Stubs.LicenseServer.IsValid(moduleName, table.Rows(0)("licensekey")), 0, 3)
        End Function

    End Class

End Namespace
