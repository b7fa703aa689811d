Namespace ASP

    ''' <summary>The site's application class, named by bin/App_global.asax.compiled.</summary>
    Public Class global_asax
        Inherits System.Web.HttpApplication
    End Class

End Namespace
