' Validates the resident (bank client) details on the resident-details tab of the credit form, and
' returns True only when every check passes. Each failing check stores the offending control in
' CtrlObj and throws. The single Catch then shows the message if there is one, switches to the
' resident tab and selects that control, so validation stops at the first failure. The
' registration-date checks compare the contract value with the client directory through
' Read_RESIDENTS_REKV_by_ID and FrmRESIDENT.GetPS14RegDate138I. There the user may choose to stop,
' which returns False without moving focus.
Imports BCCAS
Imports BCCAS.Data
Imports ClosedXML.Excel
Partial Public Class FrmUK_Credit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Проверка введённых реквизитов резидента с выводом подходящих сообщений
    ''' </summary>
    ''' <returns>Реквизиты проверены успешно или нет</returns>
    Private Function CheckResidentRekv() As Boolean
        ' Holds the control to select after a failure; it stays Nothing if an exception occurs
        ' before any check assigns it.
        Dim CtrlObj As Control = Nothing
        Try
            If tbNameR.Text.Trim().Length = 0 Then
                CtrlObj = tbNameR
                Throw New Exception("Отсутствует наименование Клиента Банка.")
            End If

            ' From the cutoff date on, any filled address field is rejected; both dates are passed
            ' through Common.FormatDateForEqual before they are compared.
            If tbD_UK.Text.Length > 0 AndAlso Common.FormatDateForEqual(tbD_UK.Text) >= Common.FormatDateForEqual("31.05.2022") AndAlso (tbSub.Text.Length > 0 Or tbRegion.Text.Length > 0 Or _
                                tbCity.Text.Length > 0 Or tbPunkt.Text.Length > 0 Or tbStreet.Text.Length > 0 Or _
                                tbHouse.Text.Length > 0 Or tbKorpus.Text.Length > 0 Or tbOffice.Text.Length > 0) Then
                If Message.Question("При постановке на учёт с 31.05.2022 г. информация адреса Клиента Банка не заполняется (Указание Банка России №6062-У)", _
                                    "Очистить введенную информацию?", Me.Text, True) = DialogResult.Yes Then
                    ' Answering Yes calls EnabledAddress(False) and validation continues with the
                    ' next check.
                    EnabledAddress(False)
                Else
                    CtrlObj = tbSub
                    ' The empty message keeps the Catch from showing a second warning after the
                    ' question, while it still switches to the tab and selects tbSub.
                    Throw New Exception("")
                End If
            End If

            Dim sOGRN As String = tbOGRN.Text.Trim()
            ' Example: a 13-character value passes, but a 12-character value without "/" as its
            ' third character fails; values shorter than 3 characters, or with "/" as the third
            ' character, skip the length check.
            If sOGRN.Length >= 3 AndAlso Not sOGRN.Substring(2, 1) = "/" AndAlso sOGRN.Length <> 13 AndAlso sOGRN.Length <> 15 Then
                CtrlObj = tbOGRN
                Throw New Exception("ОГРН Клиента Банка указан не полностью." & Chr(13) & Chr(10) & "ОГРН Клиента Банка должен быть 13 или 15 символов.")
            End If

            ' проверка на совпадение данных о гос.регистрации
            Dim D_OFORM_PEREVOD As String = ""
            ' The last grid row is taken as the latest transfer; an empty grid leaves the date
            ' empty, so its clause below is false.
            If CType(gridPerevod, DataGridView).RowCount > 0 Then
                D_OFORM_PEREVOD = CType(gridPerevod, DataGridView).Item("D_OFORM_PEREVOD", CType(gridPerevod, DataGridView).Rows.Count - 1).FormattedValue.ToString().Trim()
            End If
            Dim D_PS_MOD As String = ""
            If CType(gridPereof, DataGridView).RowCount > 0 Then
                D_PS_MOD = CType(gridPereof, DataGridView).Item("D_PS_MOD", CType(gridPereof, DataGridView).Rows.Count - 1).FormattedValue.ToString().Trim()
            End If

            ' The directory comparison runs when any of the three dates (contract, last transfer,
            ' last re-registration) is filled and not earlier than the cutoff.
            If (tbD_UK.Text.Length > 0 AndAlso Not Common.FormatDateForEqual(tbD_UK.Text) < Common.FormatDateForEqual("23.02.2015")) Or _
               (D_OFORM_PEREVOD.Length > 0 AndAlso Not Common.FormatDateForEqual(D_OFORM_PEREVOD) < Common.FormatDateForEqual("23.02.2015")) Or _
               (D_PS_MOD.Length > 0 AndAlso Not Common.FormatDateForEqual(D_PS_MOD) < Common.FormatDateForEqual("23.02.2015")) Then

                Dim obj As Object = ""
                Dim sTypeResident = CStr(Read_RESIDENTS_REKV_by_ID(_resident_id, "TYPE"))
                If sTypeResident = "U" Or sTypeResident = "I" Or sTypeResident = "P" Then
                    obj = Read_RESIDENTS_REKV_by_ID(_resident_id, "DGR")
                    ' An empty directory value becomes an empty string; otherwise it is formatted
                    ' as dd.MM.yyyy to match the text box.
                    Dim sDGRVBK = IIf(obj.ToString.Length > 0, Format(obj, "dd.MM.yyyy"), "")
                    obj = Read_RESIDENTS_REKV_by_ID(_resident_id, "DGREG")
                    Dim sDGREGVBK = IIf(obj.ToString.Length > 0, Format(obj, "dd.MM.yyyy"), "")
                    Dim sDGRDOC = tbDGR.Text
                    Dim sDGR14I = FrmRESIDENT.GetPS14RegDate138I(sTypeResident, sDGRVBK, sDGREGVBK)
                    ' An empty result means the directory date could not be derived; the user may
                    ' still choose to continue.
                    If sDGR14I.Length = 0 Then
                        If Message.Question("Для текущего Клиента Банка по данным справочника Клиентов Банка не удалось определить значение поля ""1.4. Дата внесения записи в государственный реестр"" раздела I ВБК." & _
                                            Chr(13) & Chr(10) & Chr(13) & Chr(10) & IIf(sDGRDOC.Length > 0, "Дата, указанная в учтённом контракте, может быть некорректной." & Chr(13) & Chr(10) & Chr(13) & Chr(10), "") & _
                                            "Воспользуйтесь следующими рекомендациями до или после коррекции информации учтённого контракта:" & Chr(13) & Chr(10) & _
                                            "1. Заполните данные о государственной регистрации Клиента Банка в режиме коррекции Клиента Банка;" & Chr(13) & Chr(10) & _
                                            "2. Перенесите информацию Клиента Банка в учтённый контракт.", _
                                            "Продолжить коррекцию информации учтённого контракта?", Me.Text, False) = DialogResult.No Then
                            ' Returning here bypasses the Catch, so the tab is not switched and no
                            ' control is selected.
                            Return False
                        End If
                    ElseIf Not sDGR14I = sDGRDOC Then
                        If Message.Question("Для текущего Клиента Банка данные о государственной регистрации Клиента Банка, " + _
                                            "указанные в справочнике Клиентов Банка, не совпадают со значением поля ""Дата внесения записи в государственный реестр"", указанным в учтённом контракте." + _
                                            Chr(13) + Chr(10) + Chr(13) + Chr(10) + "Воспользуйтесь " + _
                                            "следующими рекомендациями до или после коррекции информации учтённого контракта:" + _
                                            Chr(13) + Chr(10) + "1. Проверьте корректность данных о государственной " + _
                                            "регистрации Клиента Банка в режиме коррекции Клиента Банка;" + _
                                            Chr(13) + Chr(10) + "2. Перенесите информацию Клиента Банка в учтённый контракт.", _
                                            "Продолжить коррекцию информации учтённого контракта?", Me.Text, False) = DialogResult.No Then
                            Return False
                        End If
                    End If
                End If
            End If

            If tbDGR.Text.Trim().Length = 0 Then
                CtrlObj = tbDGR
                Throw New Exception("Укажите дату внесения записи в государственный реестр.")
            End If

            ' A registration date later than Common.gBaseDate, formatted the same way, is
            ' rejected; an equal date passes.
            If Common.FormatDateForEqual(tbDGR.Text.Trim()) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                CtrlObj = tbDGR
                Throw New Exception("Дата внесения записи в государственный реестр превышает текущую дату.")
            End If

            ' INN and KPP are optional: an empty value passes; otherwise, after trimming, INN must
            ' have 10 or 12 characters and KPP exactly 9.
            If tbINN.Text.Trim().Length > 0 AndAlso (tbINN.Text.Trim().Length <> 10 And tbINN.Text.Trim().Length <> 12) Then
                CtrlObj = tbINN
                Throw New Exception("ИНН Клиента Банка должен состоять из 10 или 12 символов.")
            End If

            If tbKPP.Text.Trim().Length > 0 AndAlso tbKPP.Text.Trim().Length <> 9 Then
                CtrlObj = tbKPP
                Throw New Exception("КПП Клиента Банка должен состоять из 9 символов.")
            End If
        Catch ex As Exception
            ' The address check throws an empty message because its question has already explained
            ' the problem to the user.
            If Not String.IsNullOrEmpty(ex.Message) Then
                Message.Warning(ex.Message, Me.Text)
            End If
            tabs.SelectedTab = tabResidentDetails
            SelectTextInControl(CtrlObj)
            Return False
        End Try
        Return True
    End Function

End Class
