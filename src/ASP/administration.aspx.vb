' Builds and renders an administration navigation page: a head with stylesheet, scripts, styles
' and an inline script block, then a form holding a script manager, an Ajax manager, an Ajax panel
' wrapping a three-root tree view, and two hidden text boxes. The constructor loads the shared
' string resource and file dependencies once. FrameworkInitialize points the page at that resource
' and runs the builder chain. Each builder creates one control, configures it, stores it in an
' inherited field when it is named, and returns it so its parent adds it in render order. All
' tracing calls go through reflected helpers that do nothing when the helper type is unavailable.
Namespace ASP
    ''' <summary>
    ''' Derives from the code-behind class, whose fields (litHead, RadTreeView1, RadAjaxManager1,
    ''' MainPanel and the others) are filled while the tree is built. Code in the base class
    ''' therefore sees live controls only after FrameworkInitialize has run.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class navigation_administration_aspx
        Inherits Global.navigation_administration

        ''' <summary>
        ''' Shared by every instance in the application domain. The constructor checks it so that
        ''' only the first instance reads the string resource and dependency list, and later
        ''' instances reuse the stored values.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the page's string resource, read once. FrameworkInitialize hands it to
        ''' SetStringResourcePointer, and the offset and length pairs in __RenderRadCodeBlock1 index
        ''' into it.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped form of the markup and code-behind paths. It is registered on each instance in
        ''' FrameworkInitialize, which ties the page to changes in those two files.
        ''' </summary>
        Private Shared __fileDependencies As Object
        ''' <summary>
        ''' These three initializers run once, when the type is first used. Each holds Nothing when
        ''' the helper type or the named method cannot be found, and the matching wrapper below then
        ''' skips the call, so the page works without the tracing library present.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")
        Private Shared __PageInspector_BeginRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("BeginRenderTracing")
        Private Shared __PageInspector_EndRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("EndRenderTracing")

        ''' <summary>
        ''' Sets the virtual path on every instance, performs the one-time shared setup guarded by
        ''' __initialized, and finally sets the script timeout.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            ' The app-relative path is what the page resolves '~' URLs against, such as the
            ' stylesheet href and the tree node icons. It has to match the page's real location.
            Me.AppRelativeVirtualPath = "~/navigation/administration.aspx"
            ' Only a construction that finds the flag unset takes this branch. The flag is set
            ' last, after both shared values are in place.
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' Dim dependencies(1) declares upper bound 1, which gives the two slots filled
                ' below: the markup file and its code-behind.
                Dim dependencies(1) As String
                dependencies(0) = "~/navigation/administration.aspx"
                dependencies(1) = "~/navigation/administration.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Runs on every construction, outside the one-time block. ASP.NET measures
            ' ScriptTimeout in seconds.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False turns off automatic binding of handlers by method name, such as
        ''' Page_Load. Page events then reach code-behind handlers only through explicit Handles
        ''' clauses or AddHandler.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Builds the opening literal: the doctype and the html start tag. Its trace span 212+150
        ''' ends at 362, exactly where Head1's span begins. Consecutive siblings' spans abut in this
        ''' way throughout the page.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.1//EN"" ""http://www.w3.org/TR/xhtml11/DTD/xhtml11.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 212, 150, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Resolves a public method of the tracing helper type by name. Type.GetType is called with
        ''' throwOnError False, so a missing assembly or type yields Nothing instead of an
        ''' exception. GetMethod likewise yields Nothing when no public method has that name. The
        ''' shared field initializers call this function, so an exception here would fail
        ''' initialization of the whole page type.
        ''' </summary>
        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
            Dim helperType As System.Type = System.Type.GetType("Microsoft.VisualStudio.Web.PageInspector.Runtime.WebForms.TraceHelpers, Microsoft.VisualStudio.Web.PageInspector.Tracing, Version=15.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                Return helperType.GetMethod(helperName)
            End If
            Return Nothing
        End Function

        ''' <summary>
        ''' Passes a builder's control and its markup span to the helper as {control, Nothing,
        ''' start, length, flag}. In this file the flag is True for literal text and False for
        ''' server controls. The helper is invoked as a shared method, which is why Nothing is the
        ''' Invoke target.
        ''' </summary>
        Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        ''' <summary>
        ''' Opens a traced span around one piece of render output, using {writer, page virtual path,
        ''' start, length, flag}. In __RenderRadCodeBlock1 every call is matched by an
        ''' EndRenderTracing on the same writer before the next one begins, so the spans never nest.
        ''' </summary>
        Private Sub __PageInspector_BeginRenderTracing(ByVal parameters As Object())
            If __PageInspector_BeginRenderTracingMethod IsNot Nothing Then
                __PageInspector_BeginRenderTracingMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        ''' <summary>
        ''' Closes the span opened by the latest BeginRenderTracing. It receives only the writer, so
        ''' begin/end pairs must stay balanced and in order whenever writes are added or moved.
        ''' </summary>
        Private Sub __PageInspector_EndRenderTracing(ByVal parameters As Object())
            If __PageInspector_EndRenderTracingMethod IsNot Nothing Then
                __PageInspector_EndRenderTracingMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        ''' <summary>
        ''' Creates the stylesheet link. Href keeps its '~' form because HtmlLink resolves
        ''' app-relative URLs against the page when rendering. The rel and type values are set as
        ''' plain attributes through IAttributeAccessor.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.HtmlControls.HtmlLink
            Dim __ctrl As New System.Web.UI.HtmlControls.HtmlLink()
            __ctrl.Href = "~/App_Themes/stylesheet-8000.css"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 398, 81, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Emits two script tags as fixed text. Unlike the link above, these src paths are
        ''' root-relative strings written unchanged, with no '~' resolution. They therefore point at
        ''' the host root whatever the application's virtual directory is.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "<script type=""text/javascript"" src=""/App_JScript/jquery-1.9.1.min.js""></script>" & vbCrLf & "<script type=""text/javascript"" src=""/App_JScript/cs_library-8397.min.js""></script>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 479, 167, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Creates the HtmlTitle inside the head. This builder gives it no text. Its span 646+15
        ''' ends at 661, two characters before litHead's span at 663.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As System.Web.UI.HtmlControls.HtmlTitle
            Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTitle()
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 646, 15, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Stores the Literal in the inherited litHead field before setting its ID, so base-class
        ''' code can give it markup at run time. Its Text renders between the title and the style
        ''' block.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllitHead() As System.Web.UI.WebControls.Literal
            Dim __ctrl As New System.Web.UI.WebControls.Literal()
            Me.litHead = __ctrl
            __ctrl.ID = "litHead"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 663, 43, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Fixed style block. highlightedNode sets the colours for highlighted tree nodes, and the
        ''' two RadTreeView rules set both the line height and the rtSp element height to the same
        ''' 15px. The span 706+253 ends at 959, where RadCodeBlock1 starts.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & " <style type=""text/css"">" & vbCrLf & "    .highlightedNode {" & vbCrLf & "        color: white;" & vbCrLf & "        background-color: #686e70;" & vbCrLf & "    }" & vbCrLf & vbCrLf & "    div.RadTreeView {" & vbCrLf & "        line-height: 15px;" & vbCrLf & "    }" & vbCrLf & vbCrLf & "    div.RadTreeView .rtSp {" & vbCrLf & "        height: 15px;" & vbCrLf & "    }" & vbCrLf & "</style>" & vbCrLf & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 706, 253, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' The code block gets a render delegate instead of child controls, so
        ''' __RenderRadCodeBlock1 produces its content each time it renders. This is what lets the
        ''' script include ClientID values, which exist only after the tree is built. Its span
        ''' 959+14111 ends at 15070, inside Head1's span, which ends at 362+14717=15079.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadCodeBlock1() As Telerik.Web.UI.RadCodeBlock
            Dim __ctrl As New Telerik.Web.UI.RadCodeBlock()
            Me.RadCodeBlock1 = __ctrl
            __ctrl.ID = "RadCodeBlock1"
            ' SetRenderMethodDelegate makes the control render through the delegate instead of its
            ' child collection. Any content for this block therefore has to be written by
            ' __RenderRadCodeBlock1 and not added as children.
            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__RenderRadCodeBlock1))
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 959, 14111, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Writes the inline page script by alternating slices of the page's string resource with
        ''' values only known per request, namely client IDs. The slices are contiguous. Each offset
        ''' is the previous offset plus its length: 0+98=98, 98+38=136, 136+551=687,
        ''' 687+78=765, and the last slice ends at 765+1065=1830. Inserting, dropping or
        ''' reordering a write without moving these offsets splices script text at the wrong point.
        ''' </summary>
        Private Sub __RenderRadCodeBlock1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            ' The start/length pairs passed to the tracing helper tile without gaps in the same
            ' way: 1015+333=1348, 1348+26=1374, and so on up to 3237+11810=15047. They are
            ' positions in the page's markup, not in the string resource.
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/administration.aspx", 1015, 333, True})
            ' The final True marks the slice as ASCII-only for the writer. All five resource
            ' writes in this method pass True.
            Me.WriteUTF8ResourceString(__w, 0, 98, True)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/administration.aspx", 1348, 26, False})
            ' ClientID returns the tree's final client-side id, including any naming-container
            ' prefix, so it is written at render time rather than kept in the resource.
            ' RadTreeView1 is set by this point because __BuildControlRadTreeView1 runs during
            ' FrameworkInitialize, before any rendering.
            __w.Write(Me.RadTreeView1.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/administration.aspx", 1374, 258, True})
            Me.WriteUTF8ResourceString(__w, 98, 38, True)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/administration.aspx", 1632, 31, False})
            __w.Write(Me.RadAjaxManager1.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/administration.aspx", 1663, 168, True})
            ' This static text is written inline rather than taken from a resource slice, so
            ' editing it does not shift the resource offsets. The leading quote and parenthesis
            ' close the $find call whose argument is the Ajax manager ClientID written just before
            ' it. The text asks that manager for RefreshAdminTree, then ends inside an open
            ' $find(" whose argument is the tree ClientID written next.
            __w.Write(""");" & vbCrLf & "        ajaxManager.ajaxRequest(""RefreshAdminTree"");" & vbCrLf & "        return false;" & vbCrLf & "    }" & vbCrLf & vbCrLf & "    function highlightNodes(nodesToHighlight) {" & vbCrLf & vbCrLf & "        var tree = $find(""")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/administration.aspx", 1831, 28, False})
            __w.Write(Me.RadTreeView1.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/administration.aspx", 1859, 587, True})
            Me.WriteUTF8ResourceString(__w, 136, 551, True)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/administration.aspx", 2446, 28, False})
            __w.Write(Me.RadTreeView1.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/administration.aspx", 2474, 588, True})
            Me.WriteUTF8ResourceString(__w, 687, 78, True)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/administration.aspx", 3062, 31, False})
            __w.Write(Me.RadAjaxManager1.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/administration.aspx", 3093, 113, True})
            ' Follows the same pattern as the earlier inline text. The leading characters close
            ' the $find argument formed by the Ajax manager's ClientID, and the script requests
            ' RefreshPR_Administration. When SelectNode equals 'Refresh_Licenses', it opens
            ' another $find(" whose argument is the following ClientID write.
            __w.Write(""").ajaxRequest(""RefreshPR_Administration"");" & vbCrLf & vbCrLf & "        if (SelectNode == 'Refresh_Licenses')" & vbCrLf & "            $find(""")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/administration.aspx", 3206, 31, False})
            __w.Write(Me.RadAjaxManager1.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/administration.aspx", 3237, 11810, True})
            ' The last and longest resource slice, 1065 characters from offset 765. Its trace
            ' span, 3237+11810=15047, covers most of the code block's markup, so most of the
            ' script text is in this slice.
            Me.WriteUTF8ResourceString(__w, 765, 1065, True)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
        End Sub

        ''' <summary>
        ''' Builds the head and adds its six children in render order: stylesheet link, script tags,
        ''' title, litHead, style block and script code block. AddParsedSubObject appends, so
        ''' reordering these calls reorders the emitted head directly.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As System.Web.UI.HtmlControls.HtmlHead
            Dim __ctrl As New System.Web.UI.HtmlControls.HtmlHead("head")
            Me.Head1 = __ctrl
            __ctrl.ID = "Head1"
            Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlLink = Me.__BuildControl__control3()
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(Me.__BuildControl__control4())
            __parser.AddParsedSubObject(Me.__BuildControl__control5())
            __parser.AddParsedSubObject(Me.__BuildControllitHead())
            __parser.AddParsedSubObject(Me.__BuildControl__control6())
            ' The code block is added last, so its inline script is emitted after the script tags
            ' and the style block.
            __parser.AddParsedSubObject(Me.__BuildControlRadCodeBlock1())
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 362, 14717, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Literal '&lt;body&gt;' between the head and the form. Its span 15079+10 ends at 15089,
        ''' the form's start.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "<body>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15079, 10, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Line-break literal that becomes the form's first child. Its span 15121+2 ends at 15123,
        ''' where the script manager begins.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15121, 2, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Added to the form ahead of the Ajax manager and the Ajax panel. ASP.NET AJAX requires
        ''' the script manager to come before the controls that use it, so it must stay first among
        ''' the form's server controls.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadScriptManager1() As Telerik.Web.UI.RadScriptManager
            Dim __ctrl As New Telerik.Web.UI.RadScriptManager()
            Me.RadScriptManager1 = __ctrl
            __ctrl.ID = "RadScriptManager1"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15123, 91, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Whitespace literal between the script manager, which ends at 15214, and the Ajax
        ''' manager, which starts at 15216.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15214, 2, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Names the control to refresh only by the ID string RadTreeView1. If the tree's ID
        ''' changes without this string, the setting no longer matches any control. Unit.Empty
        ''' leaves the update panel height unset.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As Telerik.Web.UI.AjaxUpdatedControl
            Dim __ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
            __ctrl.ControlID = "RadTreeView1"
            __ctrl.UpdatePanelHeight = System.Web.UI.WebControls.Unit.Empty
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            __ctrl.Add(Me.__BuildControl__control13())
        End Sub

        ''' <summary>
        ''' Ajax setting whose initiator is the tree itself. A postback from RadTreeView1 refreshes
        ''' RadTreeView1, so server-side expands and node postbacks update the tree without a full
        ''' page refresh.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As Telerik.Web.UI.AjaxSetting
            Dim __ctrl As New Telerik.Web.UI.AjaxSetting()
            __ctrl.AjaxControlID = "RadTreeView1"
            Me.__BuildControl__control12(__ctrl.UpdatedControls)
            Return __ctrl
        End Function

        ''' <summary>
        ''' A separate AjaxUpdatedControl for the same tree, built afresh rather than shared with
        ''' control13, because each AjaxSetting fills its own UpdatedControls collection.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As Telerik.Web.UI.AjaxUpdatedControl
            Dim __ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
            __ctrl.ControlID = "RadTreeView1"
            __ctrl.UpdatePanelHeight = System.Web.UI.WebControls.Unit.Empty
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control15(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            __ctrl.Add(Me.__BuildControl__control16())
        End Sub

        ''' <summary>
        ''' Setting for requests raised by the Ajax manager itself, such as the ajaxRequest calls
        ''' the render delegate writes (RefreshAdminTree, RefreshPR_Administration). Responses to
        ''' those requests also refresh the tree.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As Telerik.Web.UI.AjaxSetting
            Dim __ctrl As New Telerik.Web.UI.AjaxSetting()
            __ctrl.AjaxControlID = "RadAjaxManager1"
            Me.__BuildControl__control15(__ctrl.UpdatedControls)
            Return __ctrl
        End Function

        ''' <summary>
        ''' Registers both settings. Between them, tree postbacks and manager requests are the two
        ''' triggers that re-render RadTreeView1.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As Telerik.Web.UI.AjaxSettingsCollection)
            __ctrl.Add(Me.__BuildControl__control11())
            __ctrl.Add(Me.__BuildControl__control14())
        End Sub

        ''' <summary>
        ''' Stores the manager in the inherited field so base-class code can handle its requests.
        ''' The render delegate reads its ClientID three times to build the $find calls. The span
        ''' 15216+634=15850 ends where the outer container literal begins.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadAjaxManager1() As Telerik.Web.UI.RadAjaxManager
            Dim __ctrl As New Telerik.Web.UI.RadAjaxManager()
            Me.RadAjaxManager1 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "RadAjaxManager1"
            Me.__BuildControl__control10(__ctrl.AjaxSettings)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15216, 634, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Opens outerPageContainer. The matching '&lt;/div&gt;' is the one in control76, after the
        ''' hidden text boxes, so both boxes sit inside this container.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & " <div id=""outerPageContainer"" class=""outerPageContainer"">" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15850, 69, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' First child of the Ajax panel. It opens innerPageContainer, which is closed by the
        ''' '&lt;/div&gt;' in control73, and adds a closed 10px spacer div above the tree. The open
        ''' and close tags live in different literals, so edit them together.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "        <div id=""innerPageContainer"" class=""innerPageContainer"" style=""padding: 0px;"">" & vbCrLf & "<div style=""height: 10px;""></div>" & vbCrLf & "           ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16019, 136, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Every child node builder has the same shape: skin, display Text, identifying Value and a
        ''' 16px icon path. Values carry a group prefix, 'PS' under the first root. Text alone
        ''' cannot tell groups apart, because 'Active Directory Domains', 'Auditing' and others also
        ''' appear under the third root.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Account and Host Discovery"
            __ctrl.Value = "PS Account Discovery"
            __ctrl.ImageUrl = "~/images/black-discover-hosts-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16623, 169, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Active Directory Domains"
            __ctrl.Value = "PS Active Directory Domains"
            __ctrl.ImageUrl = "~/images/black-active-directory-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16818, 176, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Auditing"
            __ctrl.Value = "PS Auditing"
            __ctrl.ImageUrl = "~/images/black-auditing-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17044, 136, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Auditing Graphs"
            __ctrl.Value = "PS Auditing Graphs"
            __ctrl.ImageUrl = "~/images/black-reporting-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17206, 151, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Authorized Web Servers"
            __ctrl.Value = "PS Authorized Web Servers"
            __ctrl.ImageUrl = "~/images/black-web-servers-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17383, 167, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Backups and Upgrades"
            __ctrl.Value = "PS Backups and Upgrades"
            __ctrl.ImageUrl = "~/images/black-backups-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17577, 159, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Bad Passwords"
            __ctrl.Value = "PS Bad Passwords"
            __ctrl.ImageUrl = "~/images/black-bad-passwords-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17762, 151, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Browser Extension Settings"
            __ctrl.Value = "PS Browser Extension Settings"
            __ctrl.ImageUrl = "~/images/black-internet-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17939, 172, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Email Notification Groups"
            __ctrl.Value = "PS Email Notification Groups"
            __ctrl.ImageUrl = "~/images/black-notification-groups-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18137, 181, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Email Templates"
            __ctrl.Value = "PS Email Templates"
            __ctrl.ImageUrl = "~/images/black-email-templates-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18347, 157, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Emergency Access"
            __ctrl.Value = "PS Emergency Access"
            __ctrl.ImageUrl = "~/images/black-emergency-access-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18530, 160, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Encryption Keys shares its icon, black-credentials-16.png, with Remote Session
        ''' Management (control48). The icon therefore does not identify a node either.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Encryption Keys"
            __ctrl.Value = "PS Encryption Keys"
            __ctrl.ImageUrl = "~/images/black-credentials-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18716, 153, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control34() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Error Console"
            __ctrl.Value = "PS Error Console"
            __ctrl.ImageUrl = "~/images/black-warning-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18895, 145, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Export All Passwords"
            __ctrl.Value = "PS Export All Passwords"
            __ctrl.ImageUrl = "~/images/black-export-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19066, 158, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' The node reads 'Feature Access' but its Value is 'PS Menu Access'. A search for the
        ''' label does not find the identifier.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control36() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Feature Access"
            __ctrl.Value = "PS Menu Access"
            __ctrl.ImageUrl = "~/images/black-feature-access-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19301, 151, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "High Availability Nodes"
            __ctrl.Value = "PS High Availability Nodes"
            __ctrl.ImageUrl = "~/images/black-building-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19478, 166, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Host Types & Operating Systems"
            __ctrl.Value = "PS Host Types & Operating Systems"
            __ctrl.ImageUrl = "~/images/black-hosts-os-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19670, 180, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Images and Account Types"
            __ctrl.Value = "PS Images and Account Types"
            __ctrl.ImageUrl = "~/images/black-custom-images-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19876, 173, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control40() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "License Information"
            __ctrl.Value = "PS License Information"
            __ctrl.ImageUrl = "~/images/black-licensing-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 20079, 159, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Password Folders"
            __ctrl.Value = "PS Password Folders"
            __ctrl.ImageUrl = "~/images/black-password-folders-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 20307, 160, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control42() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Password Generator Policies"
            __ctrl.Value = "PS Password Generator Policies"
            __ctrl.ImageUrl = "~/images/black-password-generators-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 20493, 185, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control43() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Password Lists"
            __ctrl.Value = "PS Password Lists"
            __ctrl.ImageUrl = "~/images/black-password-lists-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 20704, 154, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control44() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Password List Templates"
            __ctrl.Value = "PS Password List Templates"
            __ctrl.ImageUrl = "~/images/black-password-list-templates-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 20884, 181, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control45() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Password Strength Policies"
            __ctrl.Value = "PS Password Strength Policies"
            __ctrl.ImageUrl = "~/images/black-strength-policies-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 21115, 181, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control46() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Privileged Account Credentials"
            __ctrl.Value = "PS Privileged Account Credentials"
            __ctrl.ImageUrl = "~/images/black-privileged-accounts-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 21346, 191, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control47() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "PowerShell Scripts"
            __ctrl.Value = "PS PowerShell Scripts"
            __ctrl.ImageUrl = "~/images/black-powershell-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 21563, 158, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Text and Value differ again here: 'Remote Session Management' is identified as 'PS
        ''' Remote Sessions'.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control48() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Remote Session Management"
            __ctrl.Value = "PS Remote Sessions"
            __ctrl.ImageUrl = "~/images/black-credentials-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 21747, 163, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control49() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Reporting"
            __ctrl.Value = "PS Reporting"
            __ctrl.ImageUrl = "~/images/black-reporting-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 21936, 139, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control50() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Security Administrators"
            __ctrl.Value = "PS Security Administrators"
            __ctrl.ImageUrl = "~/images/black-security-admins-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 22101, 173, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control51() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Security Groups"
            __ctrl.Value = "PS Security Groups"
            __ctrl.ImageUrl = "~/images/black-security-groups-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 22300, 157, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control52() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "System Settings"
            __ctrl.Value = "PS System Settings"
            __ctrl.ImageUrl = "~/images/black-system-settings-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 22483, 157, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control53() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "User Accounts"
            __ctrl.Value = "PS User Accounts"
            __ctrl.ImageUrl = "~/images/black-user-accounts-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 22666, 151, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control54() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "User Account Policies"
            __ctrl.Value = "PS User Account Policies"
            __ctrl.ImageUrl = "~/images/black-user-account-policies-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 22843, 175, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Adds the 33 nodes built by control22 through control54 under the first root. Add order
        ''' is display order. The list is mostly alphabetical by Text, yet 'Password Lists' comes
        ''' before 'Password List Templates', so a new node's position is chosen by where its Add
        ''' call goes, not by sorting.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control21(ByVal __ctrl As Telerik.Web.UI.RadTreeNodeCollection)
            __ctrl.Add(Me.__BuildControl__control22())
            __ctrl.Add(Me.__BuildControl__control23())
            __ctrl.Add(Me.__BuildControl__control24())
            __ctrl.Add(Me.__BuildControl__control25())
            __ctrl.Add(Me.__BuildControl__control26())
            __ctrl.Add(Me.__BuildControl__control27())
            __ctrl.Add(Me.__BuildControl__control28())
            __ctrl.Add(Me.__BuildControl__control29())
            __ctrl.Add(Me.__BuildControl__control30())
            __ctrl.Add(Me.__BuildControl__control31())
            __ctrl.Add(Me.__BuildControl__control32())
            __ctrl.Add(Me.__BuildControl__control33())
            __ctrl.Add(Me.__BuildControl__control34())
            __ctrl.Add(Me.__BuildControl__control35())
            __ctrl.Add(Me.__BuildControl__control36())
            __ctrl.Add(Me.__BuildControl__control37())
            __ctrl.Add(Me.__BuildControl__control38())
            __ctrl.Add(Me.__BuildControl__control39())
            __ctrl.Add(Me.__BuildControl__control40())
            __ctrl.Add(Me.__BuildControl__control41())
            __ctrl.Add(Me.__BuildControl__control42())
            __ctrl.Add(Me.__BuildControl__control43())
            __ctrl.Add(Me.__BuildControl__control44())
            __ctrl.Add(Me.__BuildControl__control45())
            __ctrl.Add(Me.__BuildControl__control46())
            __ctrl.Add(Me.__BuildControl__control47())
            __ctrl.Add(Me.__BuildControl__control48())
            __ctrl.Add(Me.__BuildControl__control49())
            __ctrl.Add(Me.__BuildControl__control50())
            __ctrl.Add(Me.__BuildControl__control51())
            __ctrl.Add(Me.__BuildControl__control52())
            __ctrl.Add(Me.__BuildControl__control53())
            __ctrl.Add(Me.__BuildControl__control54())
        End Sub

        ''' <summary>
        ''' First root. Its Value '1' is a bare number, unlike the prefixed leaf Values, so roots
        ''' and leaves can be told apart by Value. ExpandMode ServerSide makes expanding the node a
        ''' server round trip, which the tree's own Ajax setting keeps partial. The span 16413+6675
        ''' ends at 23088, before the second root at 23106.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Passwordstate Administration"
            __ctrl.Value = "1"
            __ctrl.ImageUrl = "~/images/black-system-settings-16.png"
            __ctrl.ExpandMode = Telerik.Web.UI.TreeNodeExpandMode.ServerSide
            Me.__BuildControl__control21(__ctrl.Nodes)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16413, 6675, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' The only node under the second root. Its Value uses the 'RS' prefix.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control57() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Remote Site Locations"
            __ctrl.Value = "RS Site Locations"
            __ctrl.ImageUrl = "~/images/black-building-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 23314, 155, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control56(ByVal __ctrl As Telerik.Web.UI.RadTreeNodeCollection)
            __ctrl.Add(Me.__BuildControl__control57())
        End Sub

        ''' <summary>
        ''' Second root, Value '2', with the same server-side expand behaviour as the first. Its
        ''' span 23106+433 ends at 23539.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control55() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Remote Site Administration"
            __ctrl.Value = "2"
            __ctrl.ImageUrl = "~/images/black-system-settings-16.png"
            __ctrl.ExpandMode = Telerik.Web.UI.TreeNodeExpandMode.ServerSide
            Me.__BuildControl__control56(__ctrl.Nodes)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 23106, 433, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' First node of the third group, prefixed 'PR'. Its Text and icon match control23 under
        ''' the first root, and only the Value differs.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control60() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Active Directory Domains"
            __ctrl.Value = "PR Active Directory Domains"
            __ctrl.ImageUrl = "~/images/black-active-directory-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 23775, 176, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control61() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Auditing"
            __ctrl.Value = "PR Auditing"
            __ctrl.ImageUrl = "~/images/black-auditing-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 23977, 136, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control62() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Auditing Graphs"
            __ctrl.Value = "PR Auditing Graphs"
            __ctrl.ImageUrl = "~/images/black-reporting-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 24139, 151, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control63() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Bad Passwords"
            __ctrl.Value = "PR Bad Passwords"
            __ctrl.ImageUrl = "~/images/black-bad-passwords-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 24316, 151, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control64() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Password Policies"
            __ctrl.Value = "PR Password Policies"
            __ctrl.ImageUrl = "~/images/black-strength-policies-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 24493, 163, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control65() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Privileged Account Credentials"
            __ctrl.Value = "PR Privileged Account Credentials"
            __ctrl.ImageUrl = "~/images/black-privileged-accounts-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 24682, 191, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control66() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Reporting"
            __ctrl.Value = "PR Reporting"
            __ctrl.ImageUrl = "~/images/black-reporting-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 24899, 139, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control67() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Security Groups"
            __ctrl.Value = "PR Security Groups"
            __ctrl.ImageUrl = "~/images/black-security-groups-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25064, 157, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control68() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "System Settings"
            __ctrl.Value = "PR System Settings"
            __ctrl.ImageUrl = "~/images/black-system-settings-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25271, 157, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control69() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "User Account Management"
            __ctrl.Value = "PR User Account Management"
            __ctrl.ImageUrl = "~/images/black-user-accounts-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25454, 171, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Last PR node. It reuses the user-account-policies icon from control54 under different
        ''' Text.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control70() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Verification Policies"
            __ctrl.Value = "PR Verification Policies"
            __ctrl.ImageUrl = "~/images/black-user-account-policies-16.png"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25651, 175, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Adds the eleven PR nodes, control60 through control70, in display order.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control59(ByVal __ctrl As Telerik.Web.UI.RadTreeNodeCollection)
            __ctrl.Add(Me.__BuildControl__control60())
            __ctrl.Add(Me.__BuildControl__control61())
            __ctrl.Add(Me.__BuildControl__control62())
            __ctrl.Add(Me.__BuildControl__control63())
            __ctrl.Add(Me.__BuildControl__control64())
            __ctrl.Add(Me.__BuildControl__control65())
            __ctrl.Add(Me.__BuildControl__control66())
            __ctrl.Add(Me.__BuildControl__control67())
            __ctrl.Add(Me.__BuildControl__control68())
            __ctrl.Add(Me.__BuildControl__control69())
            __ctrl.Add(Me.__BuildControl__control70())
        End Sub

        ''' <summary>
        ''' Third root, Value '3'. Its span 23557+2339 ends at 25896 and encloses the child spans
        ''' from 23775 to 25651+175=25826.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control58() As Telerik.Web.UI.RadTreeNode
            Dim __ctrl As New Telerik.Web.UI.RadTreeNode()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Password Reset Portal Administration"
            __ctrl.Value = "3"
            __ctrl.ImageUrl = "~/images/black-system-settings-16.png"
            __ctrl.ExpandMode = Telerik.Web.UI.TreeNodeExpandMode.ServerSide
            Me.__BuildControl__control59(__ctrl.Nodes)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 23557, 2339, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Adds the three roots in display order, Values '1', '2' and '3'. Each root's builder
        ''' fills its own Nodes collection before returning, so the whole hierarchy exists once this
        ''' returns.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control19(ByVal __ctrl As Telerik.Web.UI.RadTreeNodeCollection)
            __ctrl.Add(Me.__BuildControl__control20())
            __ctrl.Add(Me.__BuildControl__control55())
            __ctrl.Add(Me.__BuildControl__control58())
        End Sub

        ''' <summary>
        ''' Collapse animation: OutQuint easing with a Duration of 100.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control71(ByVal __ctrl As Telerik.Web.UI.AnimationSettings)
            __ctrl.Type = Telerik.Web.UI.AnimationType.OutQuint
            __ctrl.Duration = 100
        End Sub

        ''' <summary>
        ''' The expand animation sets only the Duration, leaving its type at the AnimationSettings
        ''' default. Expanding and collapsing can therefore ease differently.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control72(ByVal __ctrl As Telerik.Web.UI.AnimationSettings)
            __ctrl.Duration = 100
        End Sub

        ''' <summary>
        ''' OnClientNodeClicking holds the name of a client-side function that the page script must
        ''' define. Renaming only one side makes node clicks call a missing function.
        ''' CausesValidation False lets node postbacks bypass page validators, and MultipleSelect
        ''' False keeps a single selected node. The span 16155+9919=26074 ends exactly where
        ''' control73 begins.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadTreeView1() As Telerik.Web.UI.RadTreeView
            Dim __ctrl As New Telerik.Web.UI.RadTreeView()
            Me.RadTreeView1 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "RadTreeView1"
            __ctrl.Skin = "Metro"
            __ctrl.CausesValidation = False
            __ctrl.OnClientNodeClicking = "onNodeClicking"
            __ctrl.MultipleSelect = False
            ' 'Segoe UI' carries its own quotes because the name contains a space. The other
            ' families are single words and are left unquoted.
            __ctrl.Font.Names = New String() {"'Segoe UI'", "Tahoma", "arial", "sans-serif"}
            __ctrl.Font.Size = New System.Web.UI.WebControls.FontUnit(New System.Web.UI.WebControls.Unit(13.0R, System.Web.UI.WebControls.UnitType.Pixel))
            Me.__BuildControl__control19(__ctrl.Nodes)
            Me.__BuildControl__control71(__ctrl.CollapseAnimation)
            Me.__BuildControl__control72(__ctrl.ExpandAnimation)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16155, 9919, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Closes innerPageContainer after a line break. It is the last child of the Ajax panel.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control73() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "    <br />" & vbCrLf & "    </div>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26074, 30, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Ajax panel filling its container at 100% by 100%. Its three children are the inner
        ''' container's opening literal, the tree and the closing literal, in that order. The span
        ''' 15919+10208=26127 ends where control74 begins.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlMainPanel() As Telerik.Web.UI.RadAjaxPanel
            Dim __ctrl As New Telerik.Web.UI.RadAjaxPanel()
            Me.MainPanel = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "MainPanel"
            __ctrl.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Percentage)
            __ctrl.Height = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Percentage)
            __ctrl.CssClass = "mainPanel"
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control18()
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(Me.__BuildControlRadTreeView1())
            __parser.AddParsedSubObject(Me.__BuildControl__control73())
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15919, 10208, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control74() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "      ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26127, 10, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' The TextBox is hidden with an inline display:none style rather than Visible=False. It
        ''' still renders as an input, so its value posts back with the form and script can read or
        ''' set it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPasswordResetHome() As System.Web.UI.WebControls.TextBox
            Dim __ctrl As New System.Web.UI.WebControls.TextBox()
            Me.PasswordResetHome = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "PasswordResetHome"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "display: none;")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26137, 88, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control75() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "     ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26225, 7, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Hidden the same way as PasswordResetHome. Both boxes are outside MainPanel and are not
        ''' listed in any Ajax setting, so the partial updates configured here leave them unchanged.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRemoteSitesHome() As System.Web.UI.WebControls.TextBox
            Dim __ctrl As New System.Web.UI.WebControls.TextBox()
            Me.RemoteSitesHome = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "RemoteSitesHome"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "display: none;")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26232, 86, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control76() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26318, 18, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Adds the form's children in render order: script manager, Ajax manager, outer container
        ''' opening, Ajax panel, the two hidden boxes and the closing div, with whitespace literals
        ''' between them. The span 15089+11254=26343 ends where the closing body literal begins.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlform1() As System.Web.UI.HtmlControls.HtmlForm
            Dim __ctrl As New System.Web.UI.HtmlControls.HtmlForm()
            Me.form1 = __ctrl
            __ctrl.ID = "form1"
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control8()
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(Me.__BuildControlRadScriptManager1())
            __parser.AddParsedSubObject(Me.__BuildControl__control9())
            __parser.AddParsedSubObject(Me.__BuildControlRadAjaxManager1())
            __parser.AddParsedSubObject(Me.__BuildControl__control17())
            __parser.AddParsedSubObject(Me.__BuildControlMainPanel())
            __parser.AddParsedSubObject(Me.__BuildControl__control74())
            __parser.AddParsedSubObject(Me.__BuildControlPasswordResetHome())
            __parser.AddParsedSubObject(Me.__BuildControl__control75())
            __parser.AddParsedSubObject(Me.__BuildControlRemoteSitesHome())
            __parser.AddParsedSubObject(Me.__BuildControl__control76())
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15089, 11254, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Closes body and html. Its span 26343+18 ends at 26361, the furthest position covered by
        ''' any trace span on the page.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control77() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26343, 18, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Assembles the page's five top-level children: doctype literal, head, body start, form
        ''' and closing literal. InitializeCulture runs before any child is built, so culture
        ''' settings are already in place while the builders execute.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As navigation_administration_aspx)
            ' With Always, the page encrypts its view state regardless of whether individual
            ' controls request it.
            __ctrl.ViewStateEncryptionMode = System.Web.UI.ViewStateEncryptionMode.Always
            Me.InitializeCulture()
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control2()
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(Me.__BuildControlHead1())
            __parser.AddParsedSubObject(Me.__BuildControl__control7())
            __parser.AddParsedSubObject(Me.__BuildControlform1())
            __parser.AddParsedSubObject(Me.__BuildControl__control77())
        End Sub

        ''' <summary>
        ''' The order matters. The resource pointer is set first because the code block's render
        ''' delegate reads slices from it. The tree is built next, and the file dependencies are
        ''' registered after that. ValidateInput comes last and turns on request validation, so
        ''' later reads of form, query string and cookie values are checked for potentially
        ''' dangerous input.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed value that the page framework uses in view state validation. View state
        ''' posted from a page rendered with a different value fails to validate.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 152467502
        End Function

        ''' <summary>
        ''' Per-request entry point. The base implementation calls FrameworkInitialize, then runs
        ''' the page lifecycle and rendering for the request.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
