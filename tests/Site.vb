' The application as the README's test command serves it, its database, and a browser session
' that signs in through the sign-in stand-in and posts back as the page's own script does.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Site
    ''' <summary>
    ''' The port comes from the PORT environment variable and falls back to 8088 when it is unset;
    ''' the host is always the loopback address.
    ''' </summary>
    Public ReadOnly BaseUrl As String = "http://127.0.0.1:" & If(Environment.GetEnvironmentVariable("PORT"), "8088")
    Public Const PagePath As String = "/navigation/administration.aspx"
    Public Const RoleTip As String = "You do not have the correct Security Administrator role to access this menu"
    Public Const ExpiredTip As String = "Your subscription to this module has expired, preventing access to these menus"
    Public Const PRWizardTip As String = "You must click on Password Reset Portal Administration and complete the initial Setup Wizard"
    ''' <summary>
    ''' Values of the PR nodes in alphabetical order, each spelled as the tree's data-value
    ''' attribute.
    ''' </summary>
    Public ReadOnly PRNodes As String() = {"PR Active Directory Domains", "PR Auditing", "PR Auditing Graphs", "PR Bad Passwords",
        "PR Password Policies", "PR Privileged Account Credentials", "PR Reporting", "PR Security Groups", "PR System Settings",
        "PR User Account Management", "PR Verification Policies"}

    Public Function Sql(text As String, ParamArray values As Object()) As Object
        Using connection As New Npgsql.NpgsqlConnection("Host=localhost;Database=admintree;Username=admintree;Password=admintree")
            connection.Open()
            Using command As New Npgsql.NpgsqlCommand(text, connection)
                For i As Integer = 0 To values.Length - 1
                    command.Parameters.AddWithValue("p" & i, values(i))
                Next
                Return command.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>Sets the rows that every user shares: licence keys, audit records and styling.</summary>
    Public Sub SetSharedRows(Optional prKey As String = Nothing, Optional rsKey As String = Nothing, Optional audited As Boolean = True, Optional styling As String = Nothing)
        ' All three tables are emptied first, so each call starts from a known state. A call with
        ' no arguments leaves no keys and no styling, but still one audit row, because audited
        ' defaults to True.
        Sql("DELETE FROM licensekeys; DELETE FROM pr_auditing; DELETE FROM systemsettings")
        If prKey IsNot Nothing Then Sql("INSERT INTO licensekeys VALUES ('PasswordResetPortal', @p0)", prKey)
        If rsKey IsNot Nothing Then Sql("INSERT INTO licensekeys VALUES ('RemoteSite', @p0)", rsKey)
        If audited Then Sql("INSERT INTO pr_auditing DEFAULT VALUES")
        If styling IsNot Nothing Then Sql("INSERT INTO systemsettings VALUES (@p0)", styling)
    End Sub

    Public Function NewUser() As String
        ' The "N" format gives 32 hex digits without hyphens, so each test signs in as a user no
        ' other test shares.
        Return "user-" & Guid.NewGuid().ToString("N")
    End Function
End Module

Public Class TreeNode
    ''' <summary>
    ''' Classes is the li class list, and Toggle is the class of the expand anchor, which is empty
    ''' when the node has none.
    ''' </summary>
    Public Value, Classes, Title, Style, Toggle As String

    Public ReadOnly Property Enabled As Boolean
        Get
            ' This is a substring test on the whole class string, not a match on one class token.
            Return Not Classes.Contains("rtDisabled")
        End Get
    End Property

    Public ReadOnly Property Selected As Boolean
        Get
            Return Classes.Contains("rtSelected")
        End Get
    End Property

    Public ReadOnly Property Expanded As Boolean
        Get
            ' A node without a toggle anchor has an empty Toggle, so it reads as not expanded.
            Return Toggle = "rtMinus"
        End Get
    End Property
End Class

Public Class Browser
    ''' <summary>
    ''' The one cookie container keeps the sign-in session across every request this browser sends.
    ''' </summary>
    Private ReadOnly client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})
    ''' <summary>
    ''' Html and Url hold the last response body and its final address after redirects, and every
    ''' page-reading method works on them.
    ''' </summary>
    Public Html As String
    Public Url As Uri

    ''' <summary>Opens the page, lands on the sign-in form, fills it in and returns to the page.</summary>
    Public Shared Function SignIn(user As String, menus As Boolean, roles As String(), Optional recordSessions As Boolean = False, Optional hostsTab As Boolean = False) As Browser
        ' Opening the page is expected to redirect to the sign-in form, whose own inputs are then
        ' overwritten and posted back to its address.
        Dim browser As Browser = New Browser().Open()
        Dim fields As Dictionary(Of String, String) = browser.Inputs()
        fields("UserID") = user
        fields("Roles") = String.Join(vbLf, roles)
        ' Booleans are converted implicitly to "True" or "False" when they are stored as form
        ' values.
        fields("ShowSecAdminMenus") = menus
        fields("RecordSessions") = recordSessions
        fields("HostsTabPermissions") = hostsTab
        browser.Post(browser.Url, fields)
        Return browser
    End Function

    Public Function Open(Optional path As String = PagePath) As Browser
        Send(New HttpRequestMessage(HttpMethod.Get, BaseUrl & path))
        Return Me
    End Function

    ''' <summary>Posts the form back with its fields, as __doPostBack(target, argument) does.</summary>
    Public Function PostBack(target As String, argument As String) As Browser
        Dim fields As Dictionary(Of String, String) = Inputs()
        fields("__EVENTTARGET") = target
        fields("__EVENTARGUMENT") = argument
        ' The form's action is decoded and resolved against the current Url, so a relative action
        ' works. With no form, the empty match posts back to Url itself.
        Post(New Uri(Url, WebUtility.HtmlDecode(Regex.Match(Html, "<form [^>]* action=""([^""]*)""").Groups(1).Value)), fields)
        Return Me
    End Function

    Public Function Inputs() As Dictionary(Of String, String)
        Dim fields As New Dictionary(Of String, String)
        ' Only double-quoted attributes preceded by a space are read. An input without a value
        ' maps to an empty string, and a later input with the same name overwrites an earlier one.
        For Each input As Match In Regex.Matches(Html, "<input [^>]*>")
            Dim value As Match = Regex.Match(input.Value, " value=""([^""]*)""")
            fields(Regex.Match(input.Value, " name=""([^""]*)""").Groups(1).Value) = WebUtility.HtmlDecode(value.Groups(1).Value)
        Next
        Return fields
    End Function

    ''' <summary>The rendered tree nodes by value; hidden nodes and the children of collapsed ones are absent.</summary>
    Public Function Nodes() As Dictionary(Of String, TreeNode)
        Dim found As New Dictionary(Of String, TreeNode)
        ' Singleline lets .*? span lines and stop at the nearest rtIn span. The toggle anchor,
        ' title and style are optional groups, and each is empty when it is absent.
        For Each m As Match In Regex.Matches(Html, "<li class=""([^""]*)"" data-value=""([^""]*)""><div class=""rtTop"">\s*<span class=""rtSp""></span>(?:<a class=""(\w+)"")?.*?<span (?:title=""([^""]*)"" )?class=""rtIn""(?: style=""([^""]*)"")?>", RegexOptions.Singleline)
            Dim value As String = WebUtility.HtmlDecode(m.Groups(2).Value)
            ' When two nodes share a value, the last one rendered wins.
            found(value) = New TreeNode With {.Value = value, .Classes = m.Groups(1).Value, .Toggle = m.Groups(3).Value, .Title = m.Groups(4).Value, .Style = m.Groups(5).Value}
        Next
        Return found
    End Function

    Private Sub Post(target As Uri, fields As Dictionary(Of String, String))
        Send(New HttpRequestMessage(HttpMethod.Post, target) With {.Content = New FormUrlEncodedContent(fields)})
    End Sub

    Private Sub Send(request As HttpRequestMessage)
        ' Url is set before the assertion, so a failing status still records the page, and the
        ' body becomes the failure message.
        Using response As HttpResponseMessage = client.SendAsync(request).Result
            Html = response.Content.ReadAsStringAsync().Result
            Url = response.RequestMessage.RequestUri
            Assert.True(response.IsSuccessStatusCode, Html)
        End Using
    End Sub
End Class
