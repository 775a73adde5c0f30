' Stand-in for Telerik's tree view control, written from what this application calls: it renders
' the nodes as nested lists, keeps what the page set on them across postbacks, and posts a section
' node's expand/collapse toggle back to the server.

Namespace Telerik.Web.UI

    Public Enum TreeNodeExpandMode
        ClientSide
        ServerSide
    End Enum

    Public Enum AnimationType
        None
        OutQuint
    End Enum

    Public Class AnimationSettings
        Public Property Type As AnimationType
        Public Property Duration As Integer
    End Class

    Public Class RadTreeNodeEventArgs
        Inherits EventArgs

        Public Sub New(node As RadTreeNode)
            Me.Node = node
        End Sub

        Public ReadOnly Property Node As RadTreeNode
    End Class

    Public Class RadTreeNodeCollection
        Inherits Collections.ObjectModel.Collection(Of RadTreeNode)

        Private ReadOnly _owner As Object

        Public Sub New(owner As Object)
            _owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As RadTreeNode)
            item.Owner = _owner
            MyBase.InsertItem(index, item)
        End Sub

        Friend Sub Collect(list As List(Of RadTreeNode))
            For Each node As RadTreeNode In Me
                list.Add(node)
                node.Nodes.Collect(list)
            Next
        End Sub
    End Class

    Public Class RadTreeNode
        Private ReadOnly _style As New Style()
        Private _selected As Boolean

        Public Sub New()
            Nodes = New RadTreeNodeCollection(Me)
        End Sub

        Friend Property Owner As Object
        Public ReadOnly Property Nodes As RadTreeNodeCollection
        Public Property Text As String = ""
        Public Property Value As String = ""
        Public Property ImageUrl As String = ""
        Public Property ToolTip As String = ""
        Public Property Visible As Boolean = True
        Public Property Enabled As Boolean = True
        Public Property Expanded As Boolean
        Public Property ExpandMode As TreeNodeExpandMode

        Public Property ForeColor As Drawing.Color
            Get
                Return _style.ForeColor
            End Get
            Set(value As Drawing.Color)
                _style.ForeColor = value
            End Set
        End Property

        Public ReadOnly Property Font As FontInfo
            Get
                Return _style.Font
            End Get
        End Property

        ''' <summary>With MultipleSelect False, selecting this node deselects every other node.</summary>
        Public Property Selected As Boolean
            Get
                Return _selected
            End Get
            Set(value As Boolean)
                Dim tree As RadTreeView = TreeView
                If value AndAlso tree IsNot Nothing AndAlso Not tree.MultipleSelect Then
                    For Each node As RadTreeNode In tree.AllNodes()
                        node._selected = False
                    Next
                End If
                _selected = value
            End Set
        End Property

        Friend ReadOnly Property TreeView As RadTreeView
            Get
                If TypeOf Owner Is RadTreeNode Then Return DirectCast(Owner, RadTreeNode).TreeView
                Return TryCast(Owner, RadTreeView)
            End Get
        End Property

        ' These pages set no theme, so there is no skin to apply.
        Public Sub ApplyStyleSheetSkin(page As Page)
        End Sub

        Friend Function SaveState() As Object
            Return New Object() {Visible, Enabled, Expanded, _selected, Drawing.ColorTranslator.ToHtml(ForeColor), Font.Italic, ToolTip}
        End Function

        Friend Sub LoadState(state As Object())
            Visible = state(0)
            Enabled = state(1)
            Expanded = state(2)
            _selected = state(3)
            ForeColor = Drawing.ColorTranslator.FromHtml(state(4))
            Font.Italic = state(5)
            ToolTip = state(6)
        End Sub

        Friend Sub AddStyleAttributes(writer As HtmlTextWriter)
            _style.AddAttributesToRender(writer)
        End Sub
    End Class

    Public Class RadTreeView
        Inherits WebControl
        Implements IPostBackEventHandler

        Public Sub New()
            MyBase.New(HtmlTextWriterTag.Div)
            Nodes = New RadTreeNodeCollection(Me)
        End Sub

        Public Event NodeExpand(sender As Object, e As RadTreeNodeEventArgs)
        Public Event NodeCollapse(sender As Object, e As RadTreeNodeEventArgs)

        Public ReadOnly Property Nodes As RadTreeNodeCollection
        ''' <summary>
        ''' Stored but never read in this stub, so nodes open and close with no animation; Telerik
        ''' animates them by these settings.
        ''' </summary>
        Public ReadOnly Property CollapseAnimation As New AnimationSettings()
        Public ReadOnly Property ExpandAnimation As New AnimationSettings()
        Public Property Skin As String = ""
        ''' <summary>
        ''' Never read in this stub, so no postback from the tree runs page validation; in Telerik
        ''' the tree validates the page when this is True.
        ''' </summary>
        Public Property CausesValidation As Boolean
        Public Property MultipleSelect As Boolean
        Public Property OnClientNodeClicking As String = ""

        ''' <summary>Every node at every level, in document order.</summary>
        Friend Function AllNodes() As List(Of RadTreeNode)
            Dim list As New List(Of RadTreeNode)
            Nodes.Collect(list)
            Return list
        End Function

        Public Function FindNodeByText(text As String) As RadTreeNode
            Return AllNodes().Find(Function(node) node.Text = text)
        End Function

        Public Function FindNodeByValue(value As String) As RadTreeNode
            Return AllNodes().Find(Function(node) node.Value = value)
        End Function

        ' The page builds the nodes afresh on every request, so their state travels in view state,
        ' one entry per node in AllNodes order.
        Protected Overrides Function SaveViewState() As Object
            Return New Pair(MyBase.SaveViewState(), AllNodes().ConvertAll(Function(node) node.SaveState()).ToArray())
        End Function

        ''' <summary>
        ''' Telerik rebuilds its nodes from view state. This stub instead writes each saved entry
        ''' onto the node at the same position in AllNodes, so the page must have built the same
        ''' nodes in the same order before this runs. Text, Value, ImageUrl, ExpandMode and font
        ''' settings other than italic are not saved at all.
        ''' </summary>
        Protected Overrides Sub LoadViewState(savedState As Object)
            Dim state As Pair = DirectCast(savedState, Pair)
            MyBase.LoadViewState(state.First)
            Dim nodes As List(Of RadTreeNode) = AllNodes()
            Dim nodeStates As Object() = DirectCast(state.Second, Object())
            For i As Integer = 0 To nodeStates.Length - 1
                nodes(i).LoadState(DirectCast(nodeStates(i), Object()))
            Next
        End Sub

        ''' <summary>A toggle posts the node's index; the node takes its new state and the matching event is raised.</summary>
        Public Sub RaisePostBackEvent(eventArgument As String) Implements IPostBackEventHandler.RaisePostBackEvent
            Dim node As RadTreeNode = AllNodes()(CInt(eventArgument))
            node.Expanded = Not node.Expanded
            If node.Expanded Then
                RaiseEvent NodeExpand(Me, New RadTreeNodeEventArgs(node))
            Else
                RaiseEvent NodeCollapse(Me, New RadTreeNodeEventArgs(node))
            End If
        End Sub

        Protected Overrides Sub OnPreRender(e As EventArgs)
            MyBase.OnPreRender(e)
            Page.ClientScript.GetPostBackEventReference(Me, "")
        End Sub

        Protected Overrides Sub AddAttributesToRender(writer As HtmlTextWriter)
            MyBase.AddAttributesToRender(writer)
            writer.AddAttribute(HtmlTextWriterAttribute.Class, "RadTreeView RadTreeView_" & Skin)
        End Sub

        Protected Overrides Sub Render(writer As HtmlTextWriter)
            MyBase.Render(writer)
            writer.Write("<script type=""text/javascript"">new TreeViewClient(""" & ClientID & """, """ & OnClientNodeClicking & """);</script>")
        End Sub

        Protected Overrides Sub RenderContents(writer As HtmlTextWriter)
            RenderNodes(writer, Nodes, AllNodes())
        End Sub

        Private Sub RenderNodes(writer As HtmlTextWriter, nodes As RadTreeNodeCollection, all As List(Of RadTreeNode))
            writer.AddAttribute(HtmlTextWriterAttribute.Class, "rtUL")
            writer.RenderBeginTag(HtmlTextWriterTag.Ul)
            For Each node As RadTreeNode In nodes
                If Not node.Visible Then Continue For
                writer.AddAttribute(HtmlTextWriterAttribute.Class, "rtLI" & If(node.Enabled, "", " rtDisabled") & If(node.Selected, " rtSelected", ""))
                writer.AddAttribute("data-value", node.Value)
                writer.RenderBeginTag(HtmlTextWriterTag.Li)
                writer.AddAttribute(HtmlTextWriterAttribute.Class, "rtTop")
                writer.RenderBeginTag(HtmlTextWriterTag.Div)
                writer.AddAttribute(HtmlTextWriterAttribute.Class, "rtSp")
                writer.RenderBeginTag(HtmlTextWriterTag.Span)
                writer.RenderEndTag()
                ' Only ServerSide nodes get a toggle. A ClientSide node gets none and cannot be
                ' opened in the browser, where Telerik would expand it there with no postback.
                If node.ExpandMode = TreeNodeExpandMode.ServerSide Then
                    writer.AddAttribute(HtmlTextWriterAttribute.Class, If(node.Expanded, "rtMinus", "rtPlus"))
                    writer.AddAttribute(HtmlTextWriterAttribute.Href, Page.ClientScript.GetPostBackClientHyperlink(Me, all.IndexOf(node).ToString()))
                    writer.RenderBeginTag(HtmlTextWriterTag.A)
                    writer.Write(If(node.Expanded, "-", "+"))
                    writer.RenderEndTag()
                End If
                If node.ImageUrl <> "" Then
                    writer.AddAttribute(HtmlTextWriterAttribute.Class, "rtImg")
                    writer.AddAttribute(HtmlTextWriterAttribute.Src, ResolveUrl(node.ImageUrl))
                    writer.AddAttribute(HtmlTextWriterAttribute.Alt, "")
                    writer.RenderBeginTag(HtmlTextWriterTag.Img)
                    writer.RenderEndTag()
                End If
                If node.ToolTip <> "" Then writer.AddAttribute(HtmlTextWriterAttribute.Title, node.ToolTip)
                node.AddStyleAttributes(writer)
                writer.AddAttribute(HtmlTextWriterAttribute.Class, "rtIn")
                writer.RenderBeginTag(HtmlTextWriterTag.Span)
                writer.WriteEncodedText(node.Text)
                writer.RenderEndTag()
                writer.RenderEndTag()
                If node.Expanded AndAlso node.Nodes.Count > 0 Then RenderNodes(writer, node.Nodes, all)
                writer.RenderEndTag()
            Next
            writer.RenderEndTag()
        End Sub
    End Class

End Namespace
