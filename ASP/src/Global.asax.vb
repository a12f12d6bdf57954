Namespace ASP
    ''' <summary>
    ''' The site's Global.asax class: the application type that the pages' ApplicationInstance
    ''' properties name. The site has no application events of its own.
    ''' </summary>
    Public Class global_asax
        Inherits System.Web.HttpApplication
    End Class
End Namespace
