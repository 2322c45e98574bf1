' Saves the credit record when the save button is clicked, but only if Check passes and
' CheckViolations does not return 3. It then calls AddDocument or EditDocument depending on
' _userOperation, informs the user, and records any open violations against _ps_id.
Imports System.IO
Imports ELSANOR.MDI
Imports BCCAS.Common
Imports BCCAS.Data
Imports BCCAS.Message

Partial Public Class FrmUK_Credit
    Inherits Form

#Region "Переменные"
#End Region

#Region "Обработчики событий"
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        If Check() Then

            Dim violation = 0

            ' IIf evaluates both branches and returns Object, so CheckViolations gets either the
            ' positive _ps_id or the literal string "NULL".
            violation = CheckViolations(IIf(_ps_id > 0, _ps_id, "NULL"))

            If violation <> 3 Then 'если нет открытых блокирующих нарушений
                If SaveUKInfo() Then
                    If _userOperation = Action.Create Then
                        AddDocument(MDIForm.UK, , , _resident_id, , , , , , , , _ps_id)

                        Information("Информация о постановке на учёт кредитного договора добавлена в базу данных.", String.Empty)

                        ' A new record closes the form, while an edit keeps it open and reloads
                        ' the data through ReadUKInfo.
                        Close()
                    Else
                        EditDocument(MDIForm.UK)

                        Information("Изменения внесены в базу данных.", Text)

                        ReadUKInfo()
                    End If

                    If violation = 1 Then 'если есть открытые нарушения некритического характера
                        ViolationAdd(_ps_id)
                    End If

                    ' Checking Tables.Count first keeps Tables(0) from throwing when the dataset
                    ' holds no tables.
                    If (DS_VIOLATIONS_PS_MOD.Tables.Count > 0) AndAlso (DS_VIOLATIONS_PS_MOD.Tables(0).Rows.Count > 0) Then
                        ViolationAddMOD(_ps_id, MOD_ID_V)
                    End If
                End If
            End If
        End If
    End Sub
#End Region
End Class
