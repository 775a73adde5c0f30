' The page's jobs, through the served page: sign in, open it, post back, read the HTML and the database.
Public Class PageTests

    ''' <summary>
    ''' The second SignIn argument sets the missing-role rule. With True every node stays, but those
    ''' for roles not granted are disabled, carry RoleTip and render dark grey and italic. With
    ''' False they are left out of the HTML.
    ''' </summary>
    <Fact>
    Public Sub NodesForMissingRolesAreGreyedOrHidden()
        SetSharedRows()
        Dim roles As String() = {"PS Auditing Graphs", "PR Reporting"}
        Dim shown As Dictionary(Of String, TreeNode) = Browser.SignIn(NewUser(), True, roles).Nodes()
        ' Role names match whole: "PS Auditing Graphs" does not grant "PS Auditing".
        Assert.False(shown("PS Auditing").Enabled)
        Assert.Equal(RoleTip, shown("PS Auditing").Title)
        Assert.Contains("color:DarkGray", shown("PS Auditing").Style)
        Assert.Contains("font-style:italic", shown("PS Auditing").Style)
        Assert.True(shown("PS Auditing Graphs").Enabled)
        Assert.True(shown("PR Reporting").Enabled)
        Assert.False(shown("PR Auditing").Enabled)

        Dim hidden As Dictionary(Of String, TreeNode) = Browser.SignIn(NewUser(), False, roles).Nodes()
        Assert.False(hidden.ContainsKey("PS Auditing"))
        Assert.False(hidden.ContainsKey("PR Auditing"))
        Assert.True(hidden("PS Auditing Graphs").Enabled)
        Assert.True(hidden("PR Reporting").Enabled)
    End Sub

    ''' <summary>
    ''' Section 3 disappears only when the user has no PR role and the second argument is False.
    ''' With True it stays, and every PR node carries RoleTip.
    ''' </summary>
    <Fact>
    Public Sub PasswordResetSectionIsHiddenOnlyWithoutPRRolesAndWithMenusHidden()
        SetSharedRows()
        Assert.False(Browser.SignIn(NewUser(), False, {"PS Auditing"}).Nodes().ContainsKey("3"))
        Assert.True(Browser.SignIn(NewUser(), False, {"PR Verification Policies"}).Nodes().ContainsKey("3"))
        Dim greyed As Dictionary(Of String, TreeNode) = Browser.SignIn(NewUser(), True, {"PS Auditing"}).Nodes()
        Assert.True(greyed.ContainsKey("3"))
        Assert.All(PRNodes, Sub(value) Assert.Equal(RoleTip, greyed(value).Title))
    End Sub

    ''' <summary>
    ''' A section with no stored row opens expanded. The first user stored rows for sections 1 and 3
    ''' and the second for section 2, giving False, True, False and True, False, True. Neither sees
    ''' the other's rows, because QueryAdminTreeViewStatus filters by userid.
    ''' </summary>
    <Fact>
    Public Sub EachSectionRestoresItsUsersStoredState()
        SetSharedRows()
        Dim first As String = NewUser(), second As String = NewUser()
        Sql("INSERT INTO admintreeviewstatus VALUES (@p0, 1, false), (@p0, 3, false), (@p1, 2, false)", first, second)
        Dim nodes As Dictionary(Of String, TreeNode) = Browser.SignIn(first, True, {"RS Site Locations"}).Nodes()
        Assert.Equal({False, True, False}, {nodes("1").Expanded, nodes("2").Expanded, nodes("3").Expanded})
        ' Children of a collapsed section are not rendered, so PS Auditing under collapsed section
        ' 1 is absent while RS Site Locations under open section 2 is present.
        Assert.False(nodes.ContainsKey("PS Auditing"))
        Assert.True(nodes.ContainsKey("RS Site Locations"))
        nodes = Browser.SignIn(second, True, {}).Nodes()
        Assert.Equal({True, False, True}, {nodes("1").Expanded, nodes("2").Expanded, nodes("3").Expanded})
    End Sub

    <Fact>
    Public Sub PasswordResetLicenceDisablesItsNodesAndSetsItsMarker()
        SetSharedRows(audited:=False)
        ' With no Password Reset Portal key, ValidateModule gives 4. The page shows this as
        ' PRWizardTip on every PR node and as 4 in the PasswordResetHome field.
        Dim page As Browser = Browser.SignIn(NewUser(), True, PRNodes)
        Assert.All(PRNodes, Sub(value) Assert.Equal(PRWizardTip, page.Nodes()(value).Title))
        Assert.Equal("4", page.Inputs()("PasswordResetHome"))

        ' A stored key is refused by the licence service here, so ValidateModule gives 3. The
        ' nodes are disabled with ExpiredTip even though audit rows exist.
        SetSharedRows(prKey:="stored key", audited:=True)
        page.Open()
        Assert.All(PRNodes, Sub(value) Assert.False(page.Nodes()(value).Enabled))
        Assert.Equal(ExpiredTip, page.Nodes()("PR Auditing").Title)
        Assert.Equal("3", page.Inputs()("PasswordResetHome"))
        ' With the second argument False, the refused nodes are left out but section 3 itself is
        ' kept.
        Dim hidden As Dictionary(Of String, TreeNode) = Browser.SignIn(NewUser(), False, PRNodes).Nodes()
        Assert.True(hidden.ContainsKey("3"))
        Assert.False(hidden.ContainsKey("PR Auditing"))
    End Sub

    ''' <summary>
    ''' Audit rows alone keep the portal usable. ValidateModule still gives 4 for the missing key,
    ''' yet the nodes stay enabled and the field reads 0.
    ''' </summary>
    <Fact>
    Public Sub WithoutAKeyAnAuditedPasswordResetPortalStaysUsable()
        SetSharedRows(audited:=True)
        Dim page As Browser = Browser.SignIn(NewUser(), True, PRNodes)
        Assert.All(PRNodes, Sub(value) Assert.True(page.Nodes()(value).Enabled))
        Assert.Equal("0", page.Inputs()("PasswordResetHome"))
    End Sub

    ''' <summary>
    ''' With no Remote Site key (4), Site Locations is disabled with the wizard message, and with
    ''' the second argument False section 2 is dropped. A refused key (3) leaves the node enabled
    ''' and only changes the field.
    ''' </summary>
    <Fact>
    Public Sub RemoteSiteLicenceDisablesOrHidesSiteLocations()
        SetSharedRows()
        Dim page As Browser = Browser.SignIn(NewUser(), True, {"RS Site Locations"})
        Assert.False(page.Nodes()("RS Site Locations").Enabled)
        Assert.Equal("You must click on Remote Site Administration and complete the initial Setup Wizard", page.Nodes()("RS Site Locations").Title)
        Assert.Equal("4", page.Inputs()("RemoteSitesHome"))
        Assert.False(Browser.SignIn(NewUser(), False, {"RS Site Locations"}).Nodes().ContainsKey("2"))

        SetSharedRows(rsKey:="stored key")
        page.Open()
        Assert.True(page.Nodes()("RS Site Locations").Enabled)
        Assert.Equal("3", page.Inputs()("RemoteSitesHome"))
    End Sub

    <Fact>
    Public Sub EmergencyAccessSeesEverySectionExpandedWithOnlyLicenceRules()
        SetSharedRows(audited:=False)
        ' This fixed user id persists between runs, so ON CONFLICT keeps the insert repeatable.
        ' Its collapsed row for section 1 must be ignored.
        Sql("INSERT INTO admintreeviewstatus VALUES ('Passwordstate\EmergencyAccess', 1, false) ON CONFLICT (userid, node) DO UPDATE SET expanded = false")
        Dim page As Browser = Browser.SignIn("Passwordstate\EmergencyAccess", True, {})
        Dim nodes As Dictionary(Of String, TreeNode) = page.Nodes()
        ' This user gets all three sections open and no role checks: PS Auditing is enabled with
        ' no roles. The licence rules still disable Site Locations and set PRWizardTip.
        Assert.Equal({True, True, True}, {nodes("1").Expanded, nodes("2").Expanded, nodes("3").Expanded})
        Assert.True(nodes("PS Auditing").Enabled)
        Assert.False(nodes("RS Site Locations").Enabled)
        Assert.Equal(PRWizardTip, nodes("PR Auditing").Title)
    End Sub

    ''' <summary>
    ''' Section 1 is selected by default. SelectNode picks another node, and since the tree allows
    ''' one selection, the earlier node is cleared each time.
    ''' </summary>
    <Fact>
    Public Sub SelectNodeSelectsItsNode()
        SetSharedRows()
        Dim page As Browser = Browser.SignIn(NewUser(), True, {})
        Assert.True(page.Nodes()("1").Selected)
        Assert.True(page.Open(PagePath & "?SelectNode=PRAdministration").Nodes()("3").Selected)
        Assert.False(page.Nodes()("1").Selected)
        Assert.True(page.Open(PagePath & "?SelectNode=LicenseInformation").Nodes()("PS License Information").Selected)
        Assert.False(page.Nodes()("3").Selected)
    End Sub

    <Fact>
    Public Sub OnlyTheUsersInProgressRecordingsAreEnded()
        SetSharedRows()
        Dim user As String = NewUser(), other As String = NewUser(), unpermitted As String = NewUser()
        ' The user has two in-progress rows and one finished row. The other and unpermitted users
        ' have one in-progress row each.
        Sql("INSERT INTO sessionrecordings (userid, inprogress, endtime) VALUES (@p0, true, NULL), (@p0, true, NULL), " &
            "(@p0, false, '2020-01-01'), (@p1, true, NULL), (@p2, true, NULL)", user, other, unpermitted)
        ' Recordings end only on a sign-in with both RecordSessions and HostsTab set. The two
        ' unpermitted sign-ins each lack one of them.
        Browser.SignIn(user, True, {}, recordSessions:=True, hostsTab:=True)
        Browser.SignIn(unpermitted, True, {}, recordSessions:=True, hostsTab:=False)
        Browser.SignIn(unpermitted, True, {}, recordSessions:=False, hostsTab:=True)
        ' The user's two in-progress rows ended within the last minute. The finished row keeps its
        ' old end time, because EndAllInProgressSessionRecordingsForUser updates only in-progress
        ' rows. The other two users' rows are untouched.
        Assert.Equal(2L, Sql("SELECT count(*) FROM sessionrecordings WHERE userid = @p0 AND NOT inprogress AND endtime > now() - interval '1 minute'", user))
        Assert.Equal(1L, Sql("SELECT count(*) FROM sessionrecordings WHERE userid = @p0 AND endtime = '2020-01-01'", user))
        Assert.Equal(2L, Sql("SELECT count(*) FROM sessionrecordings WHERE userid IN (@p0, @p1) AND inprogress AND endtime IS NULL", other, unpermitted))
    End Sub

    <Fact>
    Public Sub UnsignedRequestSignsInAndComesBackWithTheStoredStyling()
        SetSharedRows(styling:=".site { color: teal; }")
        ' Signed out, QuerySessionStatus sends the request to /signin.aspx with the page path as
        ' ReturnUrl, which the sign-in form keeps in a hidden field.
        Dim page As Browser = New Browser().Open()
        Assert.Equal("/signin.aspx", page.Url.AbsolutePath)
        Assert.Equal(PagePath, page.Inputs()("ReturnUrl"))
        page = Browser.SignIn(NewUser(), True, {})
        Assert.Equal(PagePath, page.Url.AbsolutePath)
        ' The style element from ReturnCSSStyling must come before the page's next style element.
        Assert.Matches("<style type=""text/css"">.site { color: teal; }</style>\s*<style", page.Html)
        ' With no styling stored, the query finds no row and ReturnCSSStyling gives an empty
        ' string.
        SetSharedRows()
        Assert.DoesNotContain(".site", page.Open().Html)
    End Sub

    <Fact>
    Public Sub SectionToggleStoresTheStateAndKeepsWhatTheFirstLoadSet()
        SetSharedRows(audited:=False)
        Dim user As String = NewUser()
        Dim page As Browser = Browser.SignIn(user, False, {"PR Reporting"})
        ' The tree posts a node's index in AllNodes order. Index 0 is section 1, which starts
        ' expanded, so this toggle collapses it and UpdateTreeViewExpandStatus stores false.
        page.PostBack("RadTreeView1", "0")
        Assert.False(CBool(Sql("SELECT expanded FROM admintreeviewstatus WHERE userid = @p0 AND node = 1", user)))
        Dim nodes As Dictionary(Of String, TreeNode) = page.Nodes()
        ' Nodes left out on the first load stay out after the postback, because their Visible
        ' setting travels in the tree's view state.
        Assert.False(nodes("1").Expanded)
        Assert.False(nodes.ContainsKey("2"))
        Assert.False(nodes.ContainsKey("PR Reporting"))
        Assert.True(nodes("3").Expanded)

        ' Toggling again expands section 1. The ON CONFLICT upsert updates the same row, so the
        ' user still has just one.
        page.PostBack("RadTreeView1", "0")
        Assert.True(CBool(Sql("SELECT expanded FROM admintreeviewstatus WHERE userid = @p0 AND node = 1", user)))
        Assert.True(page.Nodes()("1").Expanded)
        ' Expanding section 1 renders its children again, but PS Auditing stays out since the user
        ' lacks its role.
        Assert.False(page.Nodes().ContainsKey("PS Auditing"))
        Assert.Equal(1L, Sql("SELECT count(*) FROM admintreeviewstatus WHERE userid = @p0", user))

        ' A postback on a fresh sign-in must keep the tooltip, the italic style and the field
        ' value that the first load set.
        page = Browser.SignIn(NewUser(), True, {"PR Reporting"}).PostBack("RadTreeView1", "0")
        Assert.Equal(PRWizardTip, page.Nodes()("PR Reporting").Title)
        Assert.Contains("font-style:italic", page.Nodes()("PR Reporting").Style)
        Assert.Equal("4", page.Inputs()("PasswordResetHome"))
    End Sub

    <Fact>
    Public Sub AjaxRequestsSelectOrReload()
        SetSharedRows()
        ' Each argument reaches the page's AjaxRequest handler through
        ' RadAjaxManager.RaisePostBackEvent. RefreshAdminTree reloads with section 1 selected. The
        ' other two redirect with a SelectNode query that selects the matching node.
        Dim page As Browser = Browser.SignIn(NewUser(), True, {}).Open(PagePath & "?SelectNode=PRAdministration")
        page.PostBack("RadAjaxManager1", "RefreshAdminTree")
        Assert.True(page.Nodes()("1").Selected)
        Assert.False(page.Nodes()("3").Selected)
        page.PostBack("RadAjaxManager1", "Refresh_Licenses")
        Assert.Equal("?SelectNode=LicenseInformation", page.Url.Query)
        Assert.True(page.Nodes()("PS License Information").Selected)
        page.PostBack("RadAjaxManager1", "RefreshPR_Administration")
        Assert.Equal("?SelectNode=PRAdministration", page.Url.Query)
        Assert.True(page.Nodes()("3").Selected)
    End Sub

    <Fact>
    Public Sub TwoLoadsInASessionGiveTheSameTooltips()
        ' Runs once without and once with a stored Remote Site key. The tooltips from a second
        ' load in the same session must match the first, and RoleTip and PRWizardTip must still be
        ' there.
        For Each key As String In {Nothing, "stored key"}
            SetSharedRows(rsKey:=key, audited:=False)
            Dim page As Browser = Browser.SignIn(NewUser(), True, {})
            Dim first As String = String.Join("|", page.Nodes().Values.Select(Function(node) node.Title))
            Assert.Equal(first, String.Join("|", page.Open().Nodes().Values.Select(Function(node) node.Title)))
            Assert.Equal(RoleTip, page.Nodes()("PS Auditing").Title)
            Assert.Equal(PRWizardTip, page.Nodes()("PR Auditing").Title)
        Next
    End Sub

End Class
