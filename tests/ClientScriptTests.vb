' The page's client script, driven in headless Chromium against the served page.
Public Class ClientScriptTests
    Implements IDisposable

    ''' <summary>
    ''' One headless Chromium, opened in the constructor and quit in Dispose. Browser logging at
    ''' every level lets the script-error test read the console.
    ''' </summary>
    Private ReadOnly driver As Chrome.ChromeDriver

    Public Sub New()
        Dim options As New Chrome.ChromeOptions With {.BinaryLocation = "/usr/bin/chromium"}
        options.AddArguments("--headless", "--no-sandbox", "--disable-gpu", "--disable-background-networking", "--disable-component-update", "--no-first-run")
        options.SetLoggingPreference(LogType.Browser, LogLevel.All)
        driver = New Chrome.ChromeDriver(Chrome.ChromeDriverService.CreateDefaultService("/usr/bin", "chromedriver"), options)
        ' FindElement retries for up to ten seconds, which covers a click made while a navigation
        ' is still loading.
        driver.Manage().Timeouts().ImplicitWait = TimeSpan.FromSeconds(10)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        driver.Quit()
    End Sub

    Private Function Run(script As String, ParamArray args As Object()) As Object
        Return driver.ExecuteScript(script, args)
    End Function

    ''' <summary>
    ''' Opening the page signed out lands on the sign-in form, because QuerySessionStatus redirects
    ''' when the session holds no UserID. The script fills UserID and Roles (one role per line) and
    ''' submits, and the form's redirect to ReturnUrl brings the browser back to the page, which is
    ''' what the wait detects.
    ''' </summary>
    Private Sub SignIn(roles As String)
        driver.Navigate().GoToUrl(BaseUrl & PagePath)
        Run("var form = document.forms[0]; form.UserID.value = arguments[0]; form.Roles.value = arguments[1]; form.submit();", NewUser(), roles)
        WaitFor(Function() driver.Url.EndsWith(PagePath))
    End Sub

    Private Sub Click(value As String)
        ' The child combinators pick the text span of this node only, not the span of a node
        ' nested inside it.
        driver.FindElement(By.CssSelector("li[data-value='" & value & "'] > .rtTop > .rtIn")).Click()
    End Sub

    ''' <summary>
    ''' Polls every 100 ms and fails, showing the current URL, once ten seconds pass without the
    ''' condition holding.
    ''' </summary>
    Private Sub WaitFor(condition As Func(Of Boolean))
        Dim deadline As Date = Date.Now.AddSeconds(10)
        Do Until condition()
            Assert.True(Date.Now < deadline, "timed out at " & driver.Url)
            Threading.Thread.Sleep(100)
        Loop
    End Sub

    ''' <summary>
    ''' A stored Remote Site key comes back from ValidateModule as 3, because the licence service
    ''' here refuses every key. The Password Reset Portal has no key and no audit rows, so it gives
    ''' 4. Expected: an ungranted node does nothing, a granted one opens its page, section 3 opens
    ''' its wizard, and section 2 shows ExpiredTip in an alert and stays put. Once audit rows exist,
    ''' section 3 opens its own page.
    ''' </summary>
    <Fact>
    Public Sub NodeClicksOpenPagesByTheRuleAndHonourTheMarkers()
        SetSharedRows(rsKey:="stored key", audited:=False)
        SignIn("PS Auditing")
        Dim page As String = driver.Url
        Click("PS Account Discovery")
        Assert.Equal(page, driver.Url)
        Click("PS Auditing")
        Assert.EndsWith("/administration/PSAuditing.aspx", driver.Url)
        driver.Navigate().GoToUrl(page)
        Click("3")
        Assert.EndsWith("/administration/3SetupWizard.aspx", driver.Url)
        driver.Navigate().GoToUrl(page)
        Click("2")
        Assert.Equal(ExpiredTip, driver.SwitchTo().Alert().Text)
        driver.SwitchTo().Alert().Accept()
        Assert.Equal(page, driver.Url)
        SetSharedRows(audited:=True)
        driver.Navigate().GoToUrl(page)
        Click("3")
        Assert.EndsWith("/administration/3.aspx", driver.Url)
    End Sub

    <Fact>
    Public Sub HighlightNodesMarksOnlyTheListedNodesWithNoScriptOrFileError()
        SetSharedRows()
        SignIn("")
        ' Collects the data-value of the node around each highlighted element, in document order,
        ' joined by bars.
        Dim marked As String = "return Array.prototype.map.call(document.querySelectorAll('.highlightedNode'), function (e) { return e.closest('li').getAttribute('data-value'); }).join('|');"
        Run("highlightNodes(['PS Auditing', 'PR Auditing'])")
        Assert.Equal("PS Auditing|PR Auditing", Run(marked))
        ' A second call replaces the earlier marks rather than adding to them.
        Run("highlightNodes(['PS Reporting'])")
        Assert.Equal("PS Reporting", Run(marked))
        ' A broken image has a naturalWidth of 0, so this also proves every icon loaded, each 16
        ' pixels wide.
        Assert.Equal(True, Run("return typeof jQuery == 'function' && getComputedStyle(document.querySelector('.mainPanel')).overflow == 'auto' && Array.prototype.every.call(document.images, function (i) { return i.naturalWidth == 16; });"))
        ' A severe console entry means a script error or a failed file. The browser's own favicon
        ' request is left out.
        Assert.Empty(driver.Manage().Logs.GetLog(LogType.Browser).Where(Function(entry) entry.Level = LogLevel.Severe AndAlso Not entry.Message.Contains("favicon")))
    End Sub

    <Fact>
    Public Sub RefreshFunctionsReachTheServer()
        SetSharedRows()
        SignIn("")
        ' RefreshTree posts its argument to the AJAX manager, whose AjaxRequest handler answers
        ' these two with a redirect carrying SelectNode.
        Run("RefreshTree('Refresh_Licenses')")
        WaitFor(Function() driver.Url.EndsWith("?SelectNode=LicenseInformation"))
        Assert.Equal("PS License Information", driver.FindElement(By.CssSelector("li.rtSelected")).GetAttribute("data-value"))
        Run("RefreshTree('RefreshPR_Administration')")
        WaitFor(Function() driver.Url.EndsWith("?SelectNode=PRAdministration"))
        Assert.Equal("3", driver.FindElement(By.CssSelector("li.rtSelected")).GetAttribute("data-value"))
        ' RefreshAdminTree returns false at once. The reload it starts ends with section 1
        ' selected, so the check polls until then.
        Assert.Equal(False, Run("return RefreshAdminTree();"))
        WaitFor(Function() CStr(Run("var node = document.querySelector('li.rtSelected'); return node && node.getAttribute('data-value');")) = "1")
    End Sub

End Class
