Namespace ASP
    ''' <summary>
    ''' The site's application class: the precompiled global.asax (bin/global.asax.compiled maps it).
    ''' </summary>
    Public Class global_asax
        Inherits System.Web.HttpApplication
    End Class
End Namespace
