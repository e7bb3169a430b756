Imports System.Web.UI

Namespace Cylaza.Sysatro.CAS.Core
    Public Class GenFunction
        ''' <summary>
        ''' Sends the user to the sign-in page when the session has no UserID or an empty one, since
        ''' CStr of a missing entry gives Nothing and IsNullOrEmpty treats that like an empty
        ''' string.
        ''' </summary>
        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            If String.IsNullOrEmpty(CStr(context.Session("UserID"))) Then
                context.Response.Redirect("~/Login.aspx")
            End If
        End Sub

        ''' <summary>
        ''' The script text is also the registration key, so the same script registered twice on one
        ''' page is sent only once.
        ''' </summary>
        Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal addScriptTags As Boolean)
            ScriptManager.RegisterStartupScript(page, page.GetType(), script, script, addScriptTags)
        End Sub
    End Class
End Namespace
