Namespace ASP
' The master page ~/Dietary/DietaryHome.master, written by hand in the style of the generated page class: a server head
' (title, jQuery, jQuery UI, the client ShowError alert, the "head" placeholder) and a server form holding the
' ScriptManager and the "ContentPlaceHolder1" placeholder.
<System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()> _
Public Class dietary_dietaryhome_master
    Inherits System.Web.UI.MasterPage

    ''' <summary>
    ''' Assigned in __BuildControlScriptManager1 while FrameworkInitialize builds the tree, so it
    ''' stays Nothing until then.
    ''' </summary>
    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        ' Sets the app-relative path of this master, against which the framework resolves its
        ' app-relative (~) references.
        Me.AppRelativeVirtualPath = "~/Dietary/DietaryHome.master"
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlPlaceHolder(ByVal id As String) As System.Web.UI.WebControls.ContentPlaceHolder
        Dim __ctrl As System.Web.UI.WebControls.ContentPlaceHolder = New System.Web.UI.WebControls.ContentPlaceHolder()
        __ctrl.ID = id
        If (Me.ContentTemplates IsNot Nothing) AndAlso (Me.ContentTemplates(id) IsNot Nothing) Then
            CType(Me.ContentTemplates(id), System.Web.UI.ITemplate).InstantiateIn(__ctrl)
        End If
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlHead1() As System.Web.UI.HtmlControls.HtmlHead
        ' The argument "head" is the tag name rendered. Children are added in the order title,
        ' script literal, head placeholder, so markup a content page puts in the "head"
        ' placeholder comes after jQuery and ShowError are defined.
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlHead = New System.Web.UI.HtmlControls.HtmlHead("head")
        __ctrl.ID = "Head1"
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(New System.Web.UI.HtmlControls.HtmlTitle())
        ' jQuery must load before jQuery UI, and both before ShowError. ShowError builds a div
        ' with class "Alert" plus kind and sets the message with .text, so the message is not
        ' parsed as markup. It then opens the div as a modal dialog whose OK button destroys and
        ' removes it.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & _
            "    <link rel=""stylesheet"" href=""../node_modules/jquery-ui/dist/themes/base/jquery-ui.min.css"" />" & vbCrLf & _
            "    <script type=""text/javascript"" src=""../node_modules/jquery/dist/jquery.min.js""></script>" & vbCrLf & _
            "    <script type=""text/javascript"" src=""../node_modules/jquery-ui/dist/jquery-ui.min.js""></script>" & vbCrLf & _
            "    <script type=""text/javascript"">" & vbCrLf & _
            "        function ShowError(kind, message) {" & vbCrLf & _
            "            $('<div class=""Alert' + kind + '""></div>').text(message).dialog({ title: kind, modal: true," & vbCrLf & _
            "                buttons: { OK: function () { $(this).dialog('destroy').remove(); } } });" & vbCrLf & _
            "        }" & vbCrLf & _
            "    </script>" & vbCrLf & "    "))
        __parser.AddParsedSubObject(Me.__BuildControlPlaceHolder("head"))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlScriptManager1() As System.Web.UI.ScriptManager
        Dim __ctrl As System.Web.UI.ScriptManager = New System.Web.UI.ScriptManager()
        Me.ScriptManager1 = __ctrl
        __ctrl.ID = "ScriptManager1"
        ' Makes the ScriptManager emit the client PageMethods proxy for the content page's static
        ' web methods.
        __ctrl.EnablePageMethods = True
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlform1() As System.Web.UI.HtmlControls.HtmlForm
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlForm = New System.Web.UI.HtmlControls.HtmlForm()
        __ctrl.ID = "form1"
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        ' The ScriptManager is added ahead of the content placeholder because controls such as an
        ' UpdatePanel need it to come before them in the page.
        __parser.AddParsedSubObject(Me.__BuildControlScriptManager1())
        ' This ID becomes the "ContentPlaceHolder1$" part of each posted field name of the
        ' content, as in the tests' prefix "ctl00$ContentPlaceHolder1$".
        __parser.AddParsedSubObject(Me.__BuildControlPlaceHolder("ContentPlaceHolder1"))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControlTree(ByVal __ctrl As dietary_dietaryhome_master)
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<!DOCTYPE html>" & vbCrLf & "<html>" & vbCrLf))
        __parser.AddParsedSubObject(Me.__BuildControlHead1())
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<body>" & vbCrLf))
        __parser.AddParsedSubObject(Me.__BuildControlform1())
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Placeholder IDs are registered in lower case, before the tree is built. A content page
        ' whose Content control names an ID missing from this list fails to load.
        Me.ContentPlaceHolders.Add("head")
        Me.ContentPlaceHolders.Add("contentplaceholder1")
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
