Namespace Passwordstate.PasswordResetPortal

    Public Class License

        Public Shared Function ValidateLicenseKey() As Integer
            Return Passwordstate.License.ValidateModule("PasswordResetPortal")
        End Function

    End Class

    Public Class Audit

        ''' <summary>True when the Password Reset Portal's audit trail holds any record.</summary>
        Public Shared Function HasAuditing() As Boolean
            Return Query("SELECT 1 FROM pr_auditing LIMIT 1").Rows.Count > 0
        End Function

    End Class

End Namespace
