'Stand-in for the hospital system's sign-in page (Login.aspx at the site root), which is not part of this page.
'It checks no password: it signs in the user it is given, Login.aspx?UserID=<user>&ReturnUrl=<page>, sets
'Session("UserID") and returns to ReturnUrl. An empty user is refused, and the form asks for one.
Imports System.Web
Imports System.Web.SessionState

Public Class Login
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim userId As String = context.Request("UserID")
        If userId & "" = "" Then
            context.Response.Write("<!DOCTYPE html><html><body><form method=""post"">" &
                                   If(context.Request.HttpMethod = "POST", "<p>Enter a user.</p>", "") &
                                   "User <input name=""UserID"" /> <input type=""submit"" value=""Sign in"" /></form></body></html>")
            Return
        End If
        context.Session("UserID") = userId
        context.Response.Redirect(context.Request("ReturnUrl"))
    End Sub

End Class
