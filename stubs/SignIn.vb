' Stand-in for the larger application's sign-in, which is not part of this project. It checks no
' password: it stores the query string's UserCode, HoCode and IpCounter in the session under the
' names that the Opening Cash screen reads, and sends the browser on to that screen.
' web.config serves it at /SignIn.axd.
Public Class SignInHandler
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        For Each name As String In {"UserCode", "HoCode", "IpCounter"}
            context.Session(name) = context.Request.QueryString(name)
        Next
        context.Response.Redirect("~/IP/OpeningCash.aspx")
    End Sub
End Class
