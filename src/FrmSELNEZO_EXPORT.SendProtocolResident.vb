' Handles the export side of the form. The send button checks the form's settings, asks the user
' to confirm, and then runs either the single-file export or the split export. The protocol button
' opens the file named in strProtokolFileName in Notepad. ReadResidentInfo looks up the selected
' bank client through a stored procedure and returns its INN, TELEX and export path through ByRef
' arguments.
Imports System.Data.SqlClient
Imports System.Data.Common

Partial Public Class FrmSELNEZO_EXPORT
    Inherits System.Windows.Forms.Form

    Private Sub btnSend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSend.Click

        Dim strTmp As String = ""

        ' The record-count limits apply only to the "all data, several files" mode (index 1). The
        ' single-file mode and the per-PS mode skip this check.
        If rbAll.Checked And _
           cmbByPart.SelectedIndex = 1 Then

            ' --- проверка на допустимость ввода параметров формирования файла : количества записей и кол-во в отдельном файле
            If UpDownMaxCount.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Укажите максимальное количество записей в одном файле.", MsgBoxStyle.Exclamation, Text)
                UpDownMaxCount.Focus()
                Return
            Else
                ' The count must be between 1000 and 100000 inclusive. For example, 999 is
                ' rejected here, 1000 passes, and 100001 is rejected by the next check.
                If CInt(UpDownMaxCount.Text.Trim) < 1000 Then
                    Beep()
                    MsgBox("Максимальное количество записей в одном файле должно быть не меньше 1000.", MsgBoxStyle.Exclamation, Text)
                    UpDownMaxCount.Focus()
                    Return
                End If

                If CInt(UpDownMaxCount.Text.Trim) > 100000 Then
                    Beep()
                    MsgBox("Максимальное количество записей в одном файле должно быть не больше 100000.", MsgBoxStyle.Exclamation, Text)
                    UpDownMaxCount.Focus()
                    Return
                End If

            End If
        End If

        ' Both the output folder and the protocol folder must be filled in for every mode. Focus
        ' goes to the browse button rather than the text box.
        If tbPath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите " & LblPath.Text & ".", MsgBoxStyle.Exclamation, Text)
            BtnFolderBrowser.Focus()
            Return
        End If

        If tbPathProtocol.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите Каталог для протокола.", MsgBoxStyle.Exclamation, Text)
            BtnFolderBrowserProtocol.Focus()
            Return
        End If

        ' Picks the confirmation text for the chosen mode. If several conditions match, the last
        ' one that matches wins.
        If rbAll.Checked And _
           cmbByPart.SelectedIndex = 0 Then

            strTmp = "Вы действительно хотите передать всю информацию" & vbNewLine & _
                     "с формированием одного файла ?"

        End If

        If rbAll.Checked And _
           cmbByPart.SelectedIndex = 1 Then

            strTmp = "Вы действительно хотите передать всю информацию" & vbNewLine & _
                     "с формированием нескольких файлов ?" & vbNewLine & _
                     "(рекомендуется при большом объёме информации)"

        End If

        If rbSelectPS.Checked Then
            strTmp = "Вы действительно хотите передать информацию" & vbNewLine & _
                     "по УК ( ПС ) № " & cmbPS.Items(cmbPS.SelectedIndex) & " ?"
        End If

        ' DefaultButton2 makes Cancel the default, so pressing Enter does not start an export by
        ' accident.
        If MsgBox(strTmp, MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Подтверждение запрошенного действия") = MsgBoxResult.Ok Then
            ' The single-file mode and the per-PS mode share Export_To_SELNEZO. Only the "all
            ' data, several files" mode uses the split export.
            If (rbAll.Checked And _
                cmbByPart.SelectedIndex = 0) _
               Or _
               rbSelectPS.Checked Then
                Export_To_SELNEZO()
            End If

            If rbAll.Checked And _
                cmbByPart.SelectedIndex = 1 Then
                Export_To_SELNEZO_By_Part()
            End If
        End If

    End Sub


    Private Sub btnProtokol_Click(sender As Object, e As EventArgs) Handles btnProtokol.Click
        OpenProtokol()
    End Sub


    Private Sub OpenProtokol()

        ' The existence check uses the trimmed name, while Notepad below receives the name as
        ' stored.
        If Not System.IO.File.Exists(strProtokolFileName.Trim) Then
            MsgError("Не найден файл протокола: " & vbNewLine & strProtokolFileName.Trim.ToString, "Сообщение об ошибке")
            Return
        End If

        Try
            ' The path is wrapped in quotes so that folders with spaces are passed as one
            ' argument. NormalNoFocus opens Notepad without taking focus from this form.
            Shell("notepad.exe """ & strProtokolFileName & """", AppWinStyle.NormalNoFocus)
        Catch ex As Exception
            MsgError("Ошибка при открытии файла: " & strProtokolFileName & vbNewLine & ex.Message.ToString, "Сообщение об ошибке")
        End Try

    End Sub

    ''' <summary>
    ''' If no row is found or an error occurs, the message is shown and the ByRef arguments keep the
    ''' values they had before the call.
    ''' </summary>
    Private Sub ReadResidentInfo(ByRef INN As String, ByRef TELEX As String, ByRef Path As String)

        Dim ds = New DataSet

        Try

            '-- читаем таблицу дебиторов для связи
            Dim da = New SqlDataAdapter( _
                "EXECUTE RESIDENTS_SELECT_BY_ID @BANK_ID = @BANK_ID, @RESIDENT_ID = @RESIDENT_ID, @NSET = @NSET", _
                gConString)
            da.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            ' The resident comes from the selected value of cmbResidents, so a resident must be
            ' selected before this method is called.
            da.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", cmbResidents.SelectedValue.ToString)
            da.SelectCommand.Parameters.AddWithValue("@NSET", gUserNSet)
            da.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            da.Fill(ds)

            If ds.Tables(0).Rows.Count <= 0 Then
                MsgBox("Клиент Банка не найден в базе данных.", MsgBoxStyle.Information, "Сообщение")
                Exit Sub
            End If

            ' A DBNull in any of the three columns becomes an empty string, and non-null values
            ' are trimmed. Callers therefore get "" rather than Nothing for missing data.
            If IsDBNull(ds.Tables(0).Rows(0).Item("INN")) Then
                INN = ""
            Else
                INN = ds.Tables(0).Rows(0).Item("INN").ToString.Trim
            End If

            If IsDBNull(ds.Tables(0).Rows(0).Item("TELEX")) Then
                TELEX = ""
            Else
                TELEX = ds.Tables(0).Rows(0).Item("TELEX").ToString.Trim
            End If

            If IsDBNull(ds.Tables(0).Rows(0).Item("PATH_TO_SELNEZO")) Then
                Path = ""
            Else
                Path = ds.Tables(0).Rows(0).Item("PATH_TO_SELNEZO").ToString.Trim
            End If

        Catch ex As Exception
            ' ex.ToString includes the stack trace, not just the error message.
            MsgError("Ошибка чтения информации." & vbNewLine & ex.ToString, "Сообщение об ошибке")
        End Try

    End Sub

End Class
