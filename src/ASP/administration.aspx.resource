
<script type="text/javascript">
    function RefreshAdminTree() {
        clearHighlights($find(""));
        var ajaxManager = $find("");
        clearHighlights(tree);
        for (var i = 0; i < nodesToHighlight.length; i++) {
            var node = tree.findNodeByValue(nodesToHighlight[i]);
            if (node)
                node.get_textElement().classList.add("highlightedNode");
        }
    }

    function clearHighlights(tree) {
        var nodes = tree.get_allNodes();
        for (var i = 0; i < nodes.length; i++)
            nodes[i].get_textElement().classList.remove("highlightedNode");
    }

    function RefreshTree(SelectNode) {
        clearHighlights($find(""));
        if (SelectNode == 'RefreshPR_Administration')
            $find("").ajaxRequest("Refresh_Licenses");
    }

    // The Remote Site and Password Reset Portal sections open their home, their setup wizard or a
    // notice, as the marker that the server set says; every other node opens its own page.
    function onNodeClicking(sender, args) {
        var node = args.get_node();
        if (!node.get_enabled()) {
            args.set_cancel(true);
            return;
        }
        var value = node.get_value();
        var marker = { "2": "RemoteSitesHome", "3": "PasswordResetHome" }[value];
        var status = marker ? document.getElementById(marker).value : "0";
        if (status == "3")
            alert("Your subscription to this module has expired, preventing access to these menus");
        else
            window.location.href = adminPage(status == "4" ? value + " Setup Wizard" : value);
    }

    // A node's administration page is named after its value, without spaces or punctuation.
    function adminPage(name) {
        return "../administration/" + name.replace(/\W/g, "") + ".aspx";
    }
</script>
