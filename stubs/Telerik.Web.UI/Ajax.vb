' Stand-in for Telerik's AJAX controls, written from what this application calls. The AJAX
' manager's client-side ajaxRequest makes a full postback, which raises AjaxRequest on the server.

Namespace Telerik.Web.UI

    Public Class AjaxRequestEventArgs
        Inherits EventArgs

        Public Sub New(argument As String)
            Me.Argument = argument
        End Sub

        Public ReadOnly Property Argument As String
    End Class

    Public Class AjaxUpdatedControl
        Public Property ControlID As String
        Public Property UpdatePanelHeight As Unit
    End Class

    Public Class AjaxUpdatedControlsCollection
        Inherits Collections.ObjectModel.Collection(Of AjaxUpdatedControl)
    End Class

    Public Class AjaxSetting
        Public Property AjaxControlID As String
        Public ReadOnly Property UpdatedControls As New AjaxUpdatedControlsCollection()
    End Class

    Public Class AjaxSettingsCollection
        Inherits Collections.ObjectModel.Collection(Of AjaxSetting)

        ''' <summary>
        ''' Only records the pair. Nothing in this stub reads AjaxSettings, so every AJAX request
        ''' re-renders the whole page; Telerik's manager updates just the listed controls.
        ''' </summary>
        Public Sub AddAjaxSetting(ajaxifiedControl As Control, updatedControl As Control)
            Dim setting As New AjaxSetting With {.AjaxControlID = ajaxifiedControl.ID}
            setting.UpdatedControls.Add(New AjaxUpdatedControl With {.ControlID = updatedControl.ID})
            Add(setting)
        End Sub
    End Class

    Public Class RadAjaxManager
        Inherits Control
        Implements IPostBackEventHandler

        Public Event AjaxRequest(sender As Object, e As AjaxRequestEventArgs)

        Public ReadOnly Property AjaxSettings As New AjaxSettingsCollection()

        Public Sub RaisePostBackEvent(eventArgument As String) Implements IPostBackEventHandler.RaisePostBackEvent
            RaiseEvent AjaxRequest(Me, New AjaxRequestEventArgs(eventArgument))
        End Sub

        Protected Overrides Sub OnPreRender(e As EventArgs)
            MyBase.OnPreRender(e)
            Page.ClientScript.GetPostBackEventReference(Me, "")
        End Sub

        Protected Overrides Sub Render(writer As HtmlTextWriter)
            writer.Write("<script type=""text/javascript"">new AjaxManagerClient(""" & ClientID & """, """ & UniqueID & """);</script>")
        End Sub
    End Class

    ''' <summary>
    ''' A plain panel in this stub, so a postback from inside it reloads the whole page, where
    ''' Telerik's panel sends it as an AJAX request.
    ''' </summary>
    Public Class RadAjaxPanel
        Inherits Panel
    End Class

    Public Class RadCodeBlock
        Inherits Control
    End Class

    ''' <summary>Writes the client runtime that gives the page $find and the controls' client objects, and the tree's skin.</summary>
    Public Class RadScriptManager
        Inherits Control

        Private Shared ReadOnly ClientScript As String = ReadResource("Client.js")
        Private Shared ReadOnly Skin As String = ReadResource("Skin.css")

        Private Shared Function ReadResource(name As String) As String
            Using reader As New IO.StreamReader(GetType(RadScriptManager).Assembly.GetManifestResourceStream(name))
                Return reader.ReadToEnd()
            End Using
        End Function

        Protected Overrides Sub Render(writer As HtmlTextWriter)
            writer.Write("<style type=""text/css"">" & Skin & "</style><script type=""text/javascript"">" & ClientScript & "</script>")
        End Sub
    End Class

End Namespace
