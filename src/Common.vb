Namespace Passwordstate
    Public Module Common

        ' The site's CSS styling for a page's head: the web.config setting CSSStyling in a style element.
        Public Function ReturnCSSStyling() As String
            Dim css As String = System.Configuration.ConfigurationManager.AppSettings("CSSStyling")
            If String.IsNullOrEmpty(css) Then Return ""
            Return "<style type=""text/css"">" & css & "</style>"
        End Function

    End Module
End Namespace
