' STAND-IN for the hospital system's sign-in, which is not part of this project. It checks no
' password: it shows a form for the four session values that the sign-in sets (UserCode, UserName,
' HoCode, StoreCounter), puts them in the session and goes back to ReturnUrl (the form posts to its own address).
Imports System.Web
Imports System.Web.SessionState

Public Class LoginStub
    Implements IHttpHandler, IRequiresSessionState

    Private Shared ReadOnly Fields As String() = {"UserCode", "UserName", "HoCode", "StoreCounter"}

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim returnUrl As String = If(context.Request("ReturnUrl"), "~/PharmacyStore/PendingRequest.aspx")
        If context.Request.HttpMethod = "POST" Then
            For Each field As String In Fields
                context.Session(field) = context.Request.Form(field)
            Next
            context.Response.Redirect(returnUrl, False)
            Return
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write("<!DOCTYPE html><html><head><title>Sign in (stand-in)</title><link rel=""icon"" href=""data:,"" /></head><body><form method=""post"">")
        For Each field As String In Fields
            context.Response.Write(String.Format("<p><label>{0} <input name=""{0}"" /></label></p>", field))
        Next
        context.Response.Write("<input type=""submit"" value=""Sign in"" /></form></body></html>")
    End Sub
End Class
