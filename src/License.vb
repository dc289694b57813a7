Namespace Passwordstate
    Public Class License
        ' The name the licenses are registered to, from the RegistrationName setting.
        Public Shared Function GetRegistrationName() As String
            Return System.Configuration.ConfigurationManager.AppSettings("RegistrationName")
        End Function
    End Class
End Namespace
