' Builds the administration navigation tree in a Telerik RadTreeView and decides, for each
' request, which nodes the user may use and how the three root nodes are expanded. On the first
' GET, Page_Load greys out or hides nodes that the user's Security Administrator roles do not
' cover and restores each root's saved expand state. It then runs the two module licence checks
' last, so their status is the value left in Session("ValidStatus"). HideOrDisableNode does the
' per-node work, choosing between disabling and hiding from Session("ShowSecAdminMenus") and
' taking its tooltip from Session("ValidStatus"). Expand and collapse events save the new state
' and then re-read it, and Ajax requests either re-render the tree or redirect back with a
' SelectNode query string.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Security
Imports System.Web.Security
Imports Telerik.Web.UI
Imports Passwordstate

Partial Class navigation_administration
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        ' All of the tree set-up runs only on a non-postback load, so tree events and Ajax calls
        ' do not repeat the role and licence checks.
        If Not Page.IsPostBack Then

            Common.QuerySessionStatus(Page.Request.Url.AbsolutePath)

            ' The styling string is placed in the head literal after a newline.
            litHead.Text = Environment.NewLine & Common.ReturnCSSStyling()


            ' The top-level node is selected first, so a SelectNode query string handled further
            ' down can still choose a different node.
            RadTreeView1.FindNodeByText("Passwordstate Administration").Selected = True

            ' The emergency-access account skips the role filtering and the saved expand state. It
            ' gets only the licence checks, and all three root nodes are forced open.
            If Session("UserID") <> "Passwordstate\EmergencyAccess" Then

                ' ShowHideTreeNodes must run before the licence methods. The site-location check
                ' runs last, so its status is the one left in Session("ValidStatus") after the
                ' page loads.
                ShowHideTreeNodes()
                ExpandCollapseNodes()
                EnableDisableResetPortalTreeNodes()
                EnableDisableSiteLocationTreeNodes()

                ' These values arrive through the redirects in RadAjaxManager1_AjaxRequest.
                ' "PRAdministration" selects node value "3", the same root that ShowHideTreeNodes
                ' hides when no PR role is held.
                If Request.QueryString("SelectNode") = "PRAdministration" Then
                    RadTreeView1.FindNodeByValue("3").Selected = True
                End If

                If Request.QueryString("SelectNode") = "LicenseInformation" Then
                    ' Node values equal the role names that HideOrDisableNode looks up, so the
                    ' licence node is found by its role name.
                    RadTreeView1.FindNodeByValue("PS License Information").Selected = True
                End If

                ' End any in progress Remote Session Recordings, which there shouldn't be but just in case something unexpected was closed
                If Session("RecordSessions") = "True" And Session("HostsTabPermissions") = "True" Then
                    SessionRecording.EndAllInProgressSessionRecordingsForUser()
                End If

            Else

                ' Nodes of the reset portal and remote sites are still disabled or hidden by
                ' licence status for this account, even though no role checks ran.
                EnableDisableResetPortalTreeNodes()
                EnableDisableSiteLocationTreeNodes()
                RadTreeView1.FindNodeByText("Passwordstate Administration").Expanded = True
                RadTreeView1.FindNodeByText("Remote Site Administration").Expanded = True
                RadTreeView1.FindNodeByText("Password Reset Portal Administration").Expanded = True

            End If

        End If

    End Sub


    ''' <summary>
    ''' Each known argument is tested in turn, and an unrecognised argument changes nothing.
    ''' </summary>
    Protected Sub RadAjaxManager1_AjaxRequest(sender As Object, e As AjaxRequestEventArgs) Handles RadAjaxManager1.AjaxRequest
        If e.Argument = "RefreshAdminTree" Then
            RadTreeView1.FindNodeByText("Passwordstate Administration").Selected = True
            ' Registering the tree as a control updated by the manager makes this Ajax response
            ' re-render it with the new selection.
            RadAjaxManager1.AjaxSettings.AddAjaxSetting(RadAjaxManager1, RadTreeView1)
        End If

        If e.Argument = "Refresh_Licenses" Then
            ' The redirect produces a fresh non-postback load, so every check in Page_Load runs
            ' again and the SelectNode value is honoured, except for the emergency-access account,
            ' whose branch never reads it.
            Response.Redirect("administration.aspx?SelectNode=LicenseInformation")
        End If

        If e.Argument = "RefreshPR_Administration" Then
            Response.Redirect("administration.aspx?SelectNode=PRAdministration")
        End If
    End Sub


    ''' <summary>
    ''' Applies the stored expanded or collapsed state to the three root nodes, matching them by
    ''' their text. Rows are keyed by the node numbers "1" to "3".
    ''' </summary>
    Sub ExpandCollapseNodes()

        Dim dt As DataTable = SecurityAdmin.QueryAdminTreeViewStatus()

        ' Every root defaults to expanded. For example, rows (1, False) and (3, True) give root 1
        ' collapsed, root 2 expanded by default and root 3 expanded.
        Dim sNode1 As Boolean = True
        Dim sNode2 As Boolean = True
        Dim sNode3 As Boolean = True

        If dt.Rows.Count = 0 Then
            ' All nodes set to true
        Else
            ' Rows with any other node number are ignored. If a number appears twice, the last row
            ' read wins.
            For Each dr As DataRow In dt.Rows
                If dr("Node").ToString() = "1" Then
                    sNode1 = dr("Expanded")
                End If
                If dr("Node").ToString() = "2" Then
                    sNode2 = dr("Expanded")
                End If
                If dr("Node").ToString() = "3" Then
                    sNode3 = dr("Expanded")
                End If
            Next
        End If
        dt.Dispose()

        RadTreeView1.FindNodeByText("Passwordstate Administration").Expanded = sNode1
        RadTreeView1.FindNodeByText("Remote Site Administration").Expanded = sNode2
        RadTreeView1.FindNodeByText("Password Reset Portal Administration").Expanded = sNode3

    End Sub

    ''' <summary>
    ''' Each check passes a role name and Session("Roles") to QueryIfSecurityAdminRole. When the
    ''' role is missing, the node whose value equals that role name is disabled or hidden.
    ''' </summary>
    Sub ShowHideTreeNodes()

        ' Becomes true if the user holds any one of the eleven PR roles checked below, and it
        ' decides whether root "3" can be hidden.
        Dim PRModulePermissions As Boolean = False
        ' A status left by an earlier request would turn the role tooltips into licence ones.
        Session.Remove("ValidStatus")

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS Account Discovery", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS Account Discovery")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS Active Directory Domains", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS Active Directory Domains")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS Auditing", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS Auditing")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS Auditing Graphs", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS Auditing Graphs")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS Authorized Web Servers", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS Authorized Web Servers")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS Backups and Upgrades", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS Backups and Upgrades")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS Bad Passwords", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS Bad Passwords")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS Browser Extension Settings", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS Browser Extension Settings")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS Email Notification Groups", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS Email Notification Groups")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS Email Templates", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS Email Templates")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS Emergency Access", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS Emergency Access")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS Encryption Keys", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS Encryption Keys")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS Error Console", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS Error Console")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS Export All Passwords", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS Export All Passwords")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS High Availability Nodes", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS High Availability Nodes")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS Host Types & Operating Systems", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS Host Types & Operating Systems")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS Images and Account Types", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS Images and Account Types")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS License Information", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS License Information")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS Menu Access", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS Menu Access")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS Password Folders", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS Password Folders")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS Password Generator Policies", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS Password Generator Policies")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS Password Lists", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS Password Lists")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS Password List Templates", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS Password List Templates")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS PowerShell Scripts", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS PowerShell Scripts")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS Password Strength Policies", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS Password Strength Policies")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS Privileged Account Credentials", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS Privileged Account Credentials")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS Remote Sessions", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS Remote Sessions")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS Reporting", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS Reporting")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS Security Administrators", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS Security Administrators")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS Security Groups", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS Security Groups")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS System Settings", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS System Settings")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS User Accounts", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS User Accounts")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PS User Account Policies", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PS User Account Policies")
        End If

        ' In hide mode, HideOrDisableNode also hides node "2" for this role.
        If Not SecurityAdmin.QueryIfSecurityAdminRole("RS Site Locations", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("RS Site Locations")
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PR Active Directory Domains", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PR Active Directory Domains")
        Else
            PRModulePermissions = True
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PR Auditing", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PR Auditing")
        Else
            PRModulePermissions = True
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PR Auditing Graphs", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PR Auditing Graphs")
        Else
            PRModulePermissions = True
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PR Bad Passwords", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PR Bad Passwords")
        Else
            PRModulePermissions = True
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PR Password Policies", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PR Password Policies")
        Else
            PRModulePermissions = True
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PR Privileged Account Credentials", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PR Privileged Account Credentials")
        Else
            PRModulePermissions = True
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PR Reporting", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PR Reporting")
        Else
            PRModulePermissions = True
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PR Security Groups", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PR Security Groups")
        Else
            PRModulePermissions = True
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PR System Settings", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PR System Settings")
        Else
            PRModulePermissions = True
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PR User Account Management", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PR User Account Management")
        Else
            PRModulePermissions = True
        End If

        If Not SecurityAdmin.QueryIfSecurityAdminRole("PR Verification Policies", HttpContext.Current.Session("Roles")) Then
            HideOrDisableNode("PR Verification Policies")
        Else
            PRModulePermissions = True
        End If


        ' Root "3" is hidden only when none of the PR roles is held and ShowSecAdminMenus is
        ' exactly "False". In disable mode the root stays visible and its children are greyed out
        ' instead.
        If Not PRModulePermissions And Session("ShowSecAdminMenus") = "False" Then
            RadTreeView1.FindNodeByValue("3").Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Applies the reset portal licence and auditing state to the eleven PR nodes. Because it runs
    ''' after ShowHideTreeNodes, a node missing both the role and the licence ends up with the
    ''' licence tooltip, since the later call overwrites the earlier one.
    ''' </summary>
    Sub EnableDisableResetPortalTreeNodes()
        Dim TempValidStatus As Integer = PasswordResetPortal.License.ValidateLicenseKey()
        ' This must be set before the HideOrDisableNode calls below, so their tooltips reflect
        ' this module's licence status. ShowHideTreeNodes clears it first, so the calls made
        ' there give the role tooltip.
        Session("ValidStatus") = TempValidStatus
        ' PasswordResetHome ends as "3" for licence status 3, as "4" when auditing is absent, and
        ' as "0" otherwise.
        PasswordResetHome.Text = "0"

        ' With status 3, the stored ValidStatus of 3 gives every PR node the expired-subscription
        ' tooltip. Exit Sub then skips the auditing check.
        If TempValidStatus = 3 Then
            HideOrDisableNode("PR Active Directory Domains")
            HideOrDisableNode("PR Auditing")
            HideOrDisableNode("PR Auditing Graphs")
            HideOrDisableNode("PR Bad Passwords")
            HideOrDisableNode("PR Password Policies")
            HideOrDisableNode("PR Privileged Account Credentials")
            HideOrDisableNode("PR Reporting")
            HideOrDisableNode("PR Security Groups")
            HideOrDisableNode("PR System Settings")
            HideOrDisableNode("PR User Account Management")
            HideOrDisableNode("PR Verification Policies")

            PasswordResetHome.Text = "3"
            Exit Sub
        End If

        ' Without auditing, the same eleven nodes are disabled, but their tooltip follows the
        ' licence status stored above. It shows the setup-wizard text only if that status was 4,
        ' and the role message for any other status.
        Dim ModulePermissions As Boolean = PasswordResetPortal.Audit.HasAuditing()

        If Not ModulePermissions Then
            HideOrDisableNode("PR Active Directory Domains")
            HideOrDisableNode("PR Auditing")
            HideOrDisableNode("PR Auditing Graphs")
            HideOrDisableNode("PR Bad Passwords")
            HideOrDisableNode("PR Password Policies")
            HideOrDisableNode("PR Privileged Account Credentials")
            HideOrDisableNode("PR Reporting")
            HideOrDisableNode("PR Security Groups")
            HideOrDisableNode("PR System Settings")
            HideOrDisableNode("PR User Account Management")
            HideOrDisableNode("PR Verification Policies")

            PasswordResetHome.Text = "4"
        End If
    End Sub


    ''' <summary>
    ''' Only status 4 disables "RS Site Locations", using the setup-wizard tooltip. Status 3 sets
    ''' RemoteSitesHome to "3" but leaves the node untouched, and any other status leaves the label
    ''' at "0".
    ''' </summary>
    Sub EnableDisableSiteLocationTreeNodes()
        Dim TempValidStatus As Integer = License.ValidateRemoteSiteLicenseKey()
        ' This overwrites the reset portal status stored just before, so later tooltips for "RS
        ' Site Locations" reflect the remote-site licence.
        Session("ValidStatus") = TempValidStatus
        RemoteSitesHome.Text = "0"

        If TempValidStatus = 4 Then
            HideOrDisableNode("RS Site Locations")
            RemoteSitesHome.Text = "4"
        End If

        If TempValidStatus = 3 Then
            RemoteSitesHome.Text = "3"
        End If
    End Sub


    ''' <summary>
    ''' The named value must exist in the tree, because every branch dereferences the result of
    ''' FindNodeByValue. ShowSecAdminMenus set to "True" keeps the node visible but greyed, italic
    ''' and disabled, and any other value hides it.
    ''' </summary>
    Sub HideOrDisableNode(ByVal NodeName As String)
        If Session("ShowSecAdminMenus") = "True" Then
            RadTreeView1.FindNodeByValue(NodeName).Enabled = False
            RadTreeView1.FindNodeByValue(NodeName).ForeColor = Drawing.Color.DarkGray
            RadTreeView1.FindNodeByValue(NodeName).Font.Italic = True

            If NodeName = "RS Site Locations" Then
                ' The stored status is an Integer compared against "4" and "3". After
                ' ShowHideTreeNodes removes it, neither comparison matches, so the role tooltip is
                ' chosen.
                If Session("ValidStatus") = "4" Then
                    RadTreeView1.FindNodeByValue(NodeName).ToolTip = "You must click on Remote Site Administration and complete the initial Setup Wizard"
                ElseIf Session("ValidStatus") = "3" Then
                    RadTreeView1.FindNodeByValue(NodeName).ToolTip = "Your subscription to this module has expired, preventing access to these menus"
                Else
                    RadTreeView1.FindNodeByValue(NodeName).ToolTip = "You do not have the correct Security Administrator role to access this menu"
                End If
            Else
                ' Every node other than "RS Site Locations" gets the reset portal setup-wizard
                ' text when the status is 4.
                If Session("ValidStatus") = "4" Then
                    RadTreeView1.FindNodeByValue(NodeName).ToolTip = "You must click on Password Reset Portal Administration and complete the initial Setup Wizard"
                ElseIf Session("ValidStatus") = "3" Then
                    RadTreeView1.FindNodeByValue(NodeName).ToolTip = "Your subscription to this module has expired, preventing access to these menus"
                Else
                    RadTreeView1.FindNodeByValue(NodeName).ToolTip = "You do not have the correct Security Administrator role to access this menu"
                End If
            End If
        Else
            RadTreeView1.FindNodeByValue(NodeName).Visible = False

            If NodeName = "RS Site Locations" Then
                ' Hiding this node also hides node value "2", so no empty parent remains in hide
                ' mode.
                RadTreeView1.FindNodeByValue("2").Visible = False
            End If
        End If
    End Sub


    ''' <summary>
    ''' Saves the new state under the node's numeric value and then re-applies the stored state to
    ''' all three roots.
    ''' </summary>
    Private Sub RadTreeView1_NodeCollapse(ByVal sender As Object, ByVal e As RadTreeNodeEventArgs) Handles RadTreeView1.NodeCollapse
        ' An unset PassiveNode compares equal to False, so the state is saved. When PassiveNode is
        ' True nothing is saved, and the re-read in ExpandCollapseNodes restores the previously
        ' stored state over the user's toggle.
        If Session("PassiveNode") = False Then
            SecurityAdmin.UpdateTreeViewExpandStatus(CInt(e.Node.Value), e.Node.Expanded)
        End If
        ExpandCollapseNodes()
    End Sub


    ''' <summary>
    ''' Mirrors the collapse handler. CInt on e.Node.Value requires an expandable node to carry a
    ''' numeric value such as "1", "2" or "3".
    ''' </summary>
    Private Sub RadTreeView1_NodeExpand(ByVal sender As Object, ByVal e As RadTreeNodeEventArgs) Handles RadTreeView1.NodeExpand
        If Session("PassiveNode") = False Then
            SecurityAdmin.UpdateTreeViewExpandStatus(CInt(e.Node.Value), e.Node.Expanded)
        End If
        ExpandCollapseNodes()
    End Sub

End Class
