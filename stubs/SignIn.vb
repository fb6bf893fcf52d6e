' Stand-in for the hospital system's sign-in (not rebuilt here): SignIn.axd?UserCode=..&Outletcode=..&HoCode=.. puts
' the three values into the session as sign-in would and redirects to the diet approval page.
Public Class SignIn
    Implements System.Web.IHttpHandler, System.Web.SessionState.IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements System.Web.IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(context As System.Web.HttpContext) Implements System.Web.IHttpHandler.ProcessRequest
        For Each key In {"UserCode", "Outletcode", "HoCode"}
            context.Session(key) = context.Request.QueryString(key)
        Next
        context.Response.Redirect("~/Dietary/DietaryHome.aspx")
    End Sub
End Class
