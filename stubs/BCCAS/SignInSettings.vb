' Stands in for the platform library BCCAS: the sign-in settings the platform's own sign-in would supply.
' Each value is read from appSettings "BCCAS.<Name>" in the running program's .config, overridden by the
' environment variable BCCAS_<NAME> when that is set.
Imports System.Configuration

Namespace BCCAS
    Friend Module SignInSettings

        Friend Function Value(name As String, defaultValue As String) As String
            Dim env As String = Environment.GetEnvironmentVariable("BCCAS_" & name.ToUpperInvariant())
            If Not String.IsNullOrEmpty(env) Then Return env
            Dim setting As String = Nothing
            Try
                setting = ConfigurationManager.AppSettings("BCCAS." & name)
            Catch ex As ConfigurationErrorsException
            End Try
            If String.IsNullOrEmpty(setting) Then Return defaultValue
            Return setting
        End Function

        Friend Function IntValue(name As String, defaultValue As Integer) As Integer
            Dim result As Integer
            If Integer.TryParse(Value(name, ""), result) Then Return result
            Return defaultValue
        End Function

        Friend Function BoolValue(name As String) As Boolean
            Dim text As String = Value(name, "").Trim()
            Return text = "1" OrElse text.Equals("true", StringComparison.OrdinalIgnoreCase)
        End Function

    End Module
End Namespace
