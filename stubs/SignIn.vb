' STAND-IN for the product's sign-in, which is another part of the product and not in this
' project. It signs a nurse in by putting the user code and the outlet (nursing station) code in
' the session, as the real sign-in does, and opens the intake/output chart of a patient. It checks
' no password. Served at /SignIn.axd (Web.config).
Imports System.Web
Imports System.Web.SessionState

Public Class SignInStandIn
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim request As HttpRequest = context.Request
        If String.IsNullOrEmpty(request("UserCode")) Then
            context.Response.ContentType = "text/html"
            context.Response.Write("<html><body><h3>Sign in (stand-in)</h3><form method=""get"">" &
                "User code <input name=""UserCode""/> Outlet code <input name=""OutletCode""/><br/>" &
                "IP no <input name=""IpNo""/> Patient no <input name=""Pt_No""/> <input type=""submit"" value=""Sign in""/></form></body></html>")
            Return
        End If
        context.Session("UserCode") = request("UserCode")
        context.Session("OutletCode") = request("OutletCode")
        context.Response.Redirect("~/NS/IntakeOutputEntry.aspx?IpNo=" & HttpUtility.UrlEncode(request("IpNo")) & "&Pt_No=" & HttpUtility.UrlEncode(request("Pt_No")), False)
    End Sub

End Class
