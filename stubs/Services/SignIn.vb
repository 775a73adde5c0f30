' Stand-in for the larger application's sign-in, which is not part of this code: a small form that
' stores the signed-in user's values in the session and returns to the path it was given.
Namespace Stubs

    Public Class SignIn
        Implements IHttpHandler, SessionState.IRequiresSessionState

        Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
            Get
                Return True
            End Get
        End Property

        Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
            Dim request As HttpRequest = context.Request
            Dim returnUrl As String = If(request("ReturnUrl"), "navigation/administration.aspx")
            If request.HttpMethod = "POST" Then
                Dim session As SessionState.HttpSessionState = context.Session
                session("UserID") = request.Form("UserID")
                session("Roles") = If(request.Form("Roles"), "").Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                For Each name As String In {"ShowSecAdminMenus", "RecordSessions", "HostsTabPermissions"}
                    session(name) = request.Form(name)
                Next
                context.Response.Redirect(returnUrl)
            End If
            Dim choice As String = "<select name=""{0}""><option>True</option><option>False</option></select> {0}<br/>"
            context.Response.Write("<html><body><form method=""post""><input type=""hidden"" name=""ReturnUrl"" value=""" & HttpUtility.HtmlAttributeEncode(returnUrl) & """/>" &
                "User id <input name=""UserID""/><br/>Roles, one a line<br/><textarea name=""Roles"" rows=""8"" cols=""40""></textarea><br/>" &
                String.Format(choice, "ShowSecAdminMenus") & String.Format(choice, "RecordSessions") & String.Format(choice, "HostsTabPermissions") &
                "<input type=""submit"" value=""Sign in""/></form></body></html>")
        End Sub
    End Class

End Namespace
