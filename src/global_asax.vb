Namespace ASP
    ' The type ASP.NET generates from a Global.asax, which the designer's ApplicationInstance names.
    Public Class global_asax
        Inherits System.Web.HttpApplication
    End Class
End Namespace
