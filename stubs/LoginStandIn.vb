' Stand-in for the hospital system's sign-in, which is not part of this module and is not rebuilt:
' a form for the hospital code and user name, kept in Session("HoCode") and Session("UserName").
Imports System.Web
Imports System.Web.SessionState

Public Class LoginStandIn
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable() As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        If context.Request.HttpMethod = "POST" Then
            context.Session("HoCode") = context.Request.Form("HoCode")
            context.Session("UserName") = context.Request.Form("UserName")
            context.Response.Redirect("~/Laundry/WashingRequestView.aspx")
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write("<html><head><title>Sign in</title></head><body><form method=""post"" action=""Login.aspx"">" & _
            "Hospital code <input name=""HoCode"" /> User name <input name=""UserName"" /> <input type=""submit"" value=""Sign in"" /></form></body></html>")
    End Sub

End Class
