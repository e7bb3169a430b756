' Stand-in for the larger program's sign-in page (~/Login.aspx), which is not part of this project.
' A post with a non-empty user signs that user in: it sets Session("UserID"). No password is checked.
Imports System.Web.SessionState

Public Class SignIn
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim user As String = context.Request.Form("user")
        context.Response.ContentType = "text/html"
        If context.Request.HttpMethod = "POST" AndAlso Not String.IsNullOrEmpty(user) Then
            context.Session("UserID") = user
            context.Response.Write("<p>Signed in as " & HttpUtility.HtmlEncode(user) & ".</p>")
        Else
            context.Response.Write("<form method=""post"">User: <input name=""user""> <input type=""submit"" value=""Sign in""></form>")
        End If
    End Sub
End Class
