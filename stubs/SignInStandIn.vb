' STAND-IN for the hospital system's sign-in, which is not part of this project: no password logic.
' It takes the hospital code, the counter code and the user code, keeps them in the session
' as the rest of the system does, and opens the billing page.
Public Class SignInStandIn
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim form = context.Request
        If form("HoCode") <> "" AndAlso form("CACounterCode") <> "" AndAlso form("UserCode") <> "" Then
            context.Session("HoCode") = form("HoCode")
            context.Session("CACounterCode") = form("CACounterCode")
            context.Session("UserCode") = form("UserCode")
            context.Response.Redirect("~/Casualty/CAProcedureBilling.aspx")
            Return
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write("<!DOCTYPE html><html><head><title>Sign in (stand-in)</title></head><body><h3>Sign in (stand-in)</h3>" &
            "<form method='post'><p>Hospital <input name='HoCode' value='MH01'/></p><p>Counter <input name='CACounterCode' value='CN01'/></p>" &
            "<p>User <input name='UserCode' value='U01'/></p><input type='submit' value='Sign in'/></form></body></html>")
    End Sub
End Class
