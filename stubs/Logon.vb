' Stand-in for the site's sign-in page, which is not part of this page's project: it checks no
' password, signs in the request's UserID at its ScreenResolution and returns to ReturnUrl.
Public Class Logon
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        context.Session("UserID") = context.Request("UserID")
        context.Session("ScreenResolution") = context.Request("ScreenResolution")
        context.Response.Redirect(context.Request("ReturnUrl"))
    End Sub
End Class
