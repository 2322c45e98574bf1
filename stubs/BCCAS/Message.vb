' Stands in for the platform library BCCAS: its message boxes (MessageBox wrappers that return the user's answer).
Namespace BCCAS
    Public Module Message

        ''' <summary>Texts the program puts in front of an error's own message.</summary>
        Public Class Text
            Public Const NoConnect As String = "Нет соединения с сервером базы данных."
            Public Const ExecuteError As String = "Ошибка при выполнении запроса к базе данных."
        End Class

        Private Function Join(text As String, details As Object) As String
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

        Private Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon,
                              Optional defaultButton As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon, defaultButton)
        End Function

        Public Sub [Error](text As String, caption As String)
            Show(text, caption, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

        ''' <summary>The error's text (an Exception's Message, or a string) follows the text.</summary>
        Public Sub [Error](text As String, [error] As Object, caption As String)
            Show(Join(text, [error]), caption, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

        Public Sub [Error](text As String, details As String, [error] As Exception, caption As String)
            Show(Join(Join(text, details), [error]), caption, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

        Public Function Information(text As String, Optional caption As String = "") As DialogResult
            Return Show(text, caption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Function

        Public Function Information(text As String, details As String, caption As String) As DialogResult
            Return Show(Join(text, details), caption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Function

        Public Function Information(text As String, caption As String, buttons As MessageBoxButtons) As DialogResult
            Return Show(text, caption, buttons, MessageBoxIcon.Information)
        End Function

        Public Sub Warning(text As String, caption As String)
            Show(text, caption, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Sub

        Public Sub Warning(text As String, details As Object, caption As String)
            Show(Join(text, details), caption, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Sub

        ''' <summary>Asks Yes/No; defaultYes makes Yes the default button.</summary>
        Public Function Question(text As String, Optional caption As String = "", Optional defaultYes As Boolean = True) As DialogResult
            Return Show(text, caption, MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                        If(defaultYes, MessageBoxDefaultButton.Button1, MessageBoxDefaultButton.Button2))
        End Function

        ''' <summary>Asks the question under the text.</summary>
        Public Function Question(text As String, questionText As String, caption As String, Optional defaultYes As Boolean = True) As DialogResult
            Return Show(Join(text, questionText), caption, MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                        If(defaultYes, MessageBoxDefaultButton.Button1, MessageBoxDefaultButton.Button2))
        End Function

        Public Function Question(text As String, caption As String, buttons As MessageBoxButtons, defaultButton As MessageBoxDefaultButton) As DialogResult
            Return Show(text, caption, buttons, MessageBoxIcon.Question, defaultButton)
        End Function

        ''' <summary>Asks what to do after a failed step of a batch: Abort, Retry or Ignore.</summary>
        Public Function AbortRetryIgnore(text As String, caption As String, status As OperationStatus) As DialogResult
            Return Show(text, caption, MessageBoxButtons.AbortRetryIgnore, IconOf(status))
        End Function

        ''' <summary>Shows the text with the icon that fits the status.</summary>
        Public Sub ByType(status As OperationStatus, text As String, caption As String)
            Show(text, caption, MessageBoxButtons.OK, IconOf(status))
        End Sub

        Private Function IconOf(status As OperationStatus) As MessageBoxIcon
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

    End Module
End Namespace
