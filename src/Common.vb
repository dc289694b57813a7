Namespace Passwordstate
    Public Class Common
        ' The site's styling markup for the page head, from the CSSStyling setting.
        Public Shared Function ReturnCSSStyling() As String
            Return System.Configuration.ConfigurationManager.AppSettings("CSSStyling")
        End Function
    End Class
End Namespace
