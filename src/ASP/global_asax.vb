Namespace ASP
    ' The compiled Global.asax: the site's application class.
    Public Class global_asax
        Inherits System.Web.HttpApplication
    End Class
End Namespace
