Namespace Passwordstate

    Public Class Common

        ''' <summary>Sends a request with no signed-in user to sign in, and back to path afterwards.</summary>
        Public Shared Sub QuerySessionStatus(path As String)
            If String.IsNullOrEmpty(UserID()) Then
                HttpContext.Current.Response.Redirect("~/signin.aspx?ReturnUrl=" & HttpUtility.UrlEncode(path))
            End If
        End Sub

        ''' <summary>The site's stored styling in a style element, or an empty string when none is stored.</summary>
        Public Shared Function ReturnCSSStyling() As String
            Dim table As DataTable = Query("SELECT cssstyling FROM systemsettings WHERE cssstyling <> ''")
            If table.Rows.Count = 0 Then Return ""
            Return "<style type=""text/css"">" & table.Rows(0)("cssstyling") & "</style>"
        End Function

    End Class

End Namespace
