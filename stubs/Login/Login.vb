' Stand-in for the product's sign-in, which is another program: no password. Given a hospital
' code and a user code (form or query string) it puts them in the session and opens the relieve
' request page; with either missing it asks for them.
Public Class Login
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim hoCode As String = context.Request("HoCode")
        Dim userCode As String = context.Request("UserCode")
        If hoCode <> "" AndAlso userCode <> "" Then
            context.Session("HoCode") = hoCode
            context.Session("UserCode") = userCode
            context.Response.Redirect("~/IP/DischargeRelieveRequest.aspx")
        Else
            context.Response.ContentType = "text/html"
            context.Response.Write("<html><head><title>Sign in (stand-in)</title></head><body><form method=""get"">" &
                                   "Hospital code <input name=""HoCode"" /> User code <input name=""UserCode"" /> " &
                                   "<input type=""submit"" value=""Sign in"" /></form></body></html>")
        End If
    End Sub
End Class
