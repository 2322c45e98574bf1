' Stands in for the platform library BCCAS: its message boxes (MessageBox wrappers that return the user's answer).
Namespace BCCAS
    ''' <summary>Message boxes. Its members are shared, so that a file can import it (Imports BCCAS.Message).</summary>
    Public NotInheritable Class Message

        ''' <summary>Texts the program puts in front of an error's own message.</summary>
        Public Class Text
            Public Const NoConnect As String = "Нет соединения с сервером базы данных."
            Public Const ExecuteError As String = "Ошибка при выполнении запроса к базе данных."
        End Class

        Private Shared Function Join(text As String, details As Object) As String
            Dim detailText As String
            If TypeOf details Is Exception Then
                detailText = DirectCast(details, Exception).Message
            ElseIf details Is Nothing OrElse IsDBNull(details) Then
                detailText = ""
            Else
                detailText = details.ToString()
            End If
            If String.IsNullOrEmpty(detailText) Then Return text
            If String.IsNullOrEmpty(text) Then Return detailText
            Return text & vbCrLf & vbCrLf & detailText
        End Function

        Private Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon,
                              Optional defaultButton As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon, defaultButton)
        End Function

        Public Shared Function [Error](text As String, Optional caption As Object = "") As DialogResult
            If TypeOf caption Is Exception Then Return Show(Join(text, caption), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Show(text, caption, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Function

        ''' <summary>The error's text (an Exception's Message, or a string) follows the text.</summary>
        Public Shared Function [Error](text As String, errorValue As Object, caption As String) As DialogResult
            Return Show(Join(text, errorValue), caption, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Function

        Public Shared Function [Error](text As String, details As String, exception As Exception, caption As String) As DialogResult
            Return Show(Join(Join(text, details), exception), caption, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Function

        ''' <summary>Information(text[, caption]), Information(text, details, caption) or Information(text, caption, buttons).</summary>
        Public Shared Function Information(text As String, Optional second As String = Nothing, Optional third As Object = Nothing) As DialogResult
            If third Is Nothing Then Return Show(text, If(second, ""), MessageBoxButtons.OK, MessageBoxIcon.Information)
            If TypeOf third Is MessageBoxButtons Then Return Show(text, If(second, ""), DirectCast(third, MessageBoxButtons), MessageBoxIcon.Information)
            Return Show(Join(text, second), CStr(third), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Function

        Public Shared Function Warning(text As String, caption As String) As DialogResult
            Return Show(text, caption, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Function

        Public Shared Function Warning(text As String, details As Object, caption As String) As DialogResult
            Return Show(Join(text, details), caption, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Function

        ''' <summary>Asks Yes/No; defaultYes makes Yes the default button.</summary>
        Public Shared Function Question(text As String, Optional caption As String = "", Optional defaultYes As Boolean = True) As DialogResult
            Return Show(text, caption, MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                        If(defaultYes, MessageBoxDefaultButton.Button1, MessageBoxDefaultButton.Button2))
        End Function

        ''' <summary>Asks the question under the text.</summary>
        Public Shared Function Question(text As String, questionText As String, caption As String, Optional defaultYes As Boolean = True) As DialogResult
            Return Show(Join(text, questionText), caption, MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                        If(defaultYes, MessageBoxDefaultButton.Button1, MessageBoxDefaultButton.Button2))
        End Function

        Public Shared Function Question(text As String, caption As String, buttons As MessageBoxButtons, defaultButton As MessageBoxDefaultButton) As DialogResult
            Return Show(text, caption, buttons, MessageBoxIcon.Question, defaultButton)
        End Function

        ''' <summary>Asks what to do after a failed step of a batch: Abort, Retry or Ignore.</summary>
        Public Shared Function AbortRetryIgnore(text As String, caption As String, status As OperationStatus) As DialogResult
            Return Show(text, caption, MessageBoxButtons.AbortRetryIgnore, IconOf(status))
        End Function

        ''' <summary>Shows the text with the icon that fits the status.</summary>
        Public Shared Function ByType(status As OperationStatus, text As String, caption As String) As DialogResult
            Return Show(text, caption, MessageBoxButtons.OK, IconOf(status))
        End Function

        Private Shared Function IconOf(status As OperationStatus) As MessageBoxIcon
            Select Case status
                Case OperationStatus.Success, OperationStatus.Info
                    Return MessageBoxIcon.Information
                Case OperationStatus.Warning, OperationStatus.IgnorableError, OperationStatus.Cancelled, OperationStatus.ByPass, OperationStatus.Blocked
                    Return MessageBoxIcon.Warning
                Case OperationStatus.Undefined
                    Return MessageBoxIcon.None
                Case Else
                    Return MessageBoxIcon.Error
            End Select
        End Function

    End Class
End Namespace
