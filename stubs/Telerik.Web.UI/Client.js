// Stand-in for Telerik's client runtime: $find and the client objects of the tree and the AJAX
// manager, with only what this application's page script calls.
var clientComponents = {};

function $find(id) {
    return clientComponents[id] || null;
}

function TreeNodeClient(element) {
    this._element = element;
}

TreeNodeClient.prototype = {
    get_value: function () { return this._element.getAttribute("data-value"); },
    get_enabled: function () { return !/\brtDisabled\b/.test(this._element.className); },
    get_textElement: function () { return this._element.querySelector(".rtIn"); }
};

function TreeViewClient(id, nodeClicking) {
    var tree = this;
    this._element = document.getElementById(id);
    clientComponents[id] = this;
    this._element.onclick = function (e) {
        var text = e.target.closest(".rtIn");
        if (!text) return;
        var node = new TreeNodeClient(text.closest("li")), cancel = false;
        var args = { get_node: function () { return node; }, set_cancel: function (value) { cancel = value; } };
        if (nodeClicking) window[nodeClicking](tree, args);
        if (cancel || !node.get_enabled()) return;
        var nodes = tree.get_allNodes();
        for (var i = 0; i < nodes.length; i++)
            nodes[i]._element.classList.remove("rtSelected");
        node._element.classList.add("rtSelected");
    };
}

TreeViewClient.prototype = {
    get_allNodes: function () {
        return Array.prototype.map.call(this._element.querySelectorAll("li"), function (li) { return new TreeNodeClient(li); });
    },
    findNodeByValue: function (value) {
        return this.get_allNodes().filter(function (node) { return node.get_value() == value; })[0] || null;
    }
};

function AjaxManagerClient(id, uniqueId) {
    clientComponents[id] = this;
    this.ajaxRequest = function (argument) { __doPostBack(uniqueId, argument); };
}
