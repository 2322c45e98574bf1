' Loads a contract and its deal-passport data from SQL Server stored procedures into this form's
' controls. Each reader builds an EXECUTE string from the current bank ID, the form's _resident_id
' and either the contract key (_dog_id, _dog_npp) or a passport ID. It fills a DataSet or
' DataTable through a SqlDataAdapter using gCommandTimeout, copies first-row columns into text
' boxes (DBNull becomes empty text, dates become dd.MM.yyyy) and closes the shared gConString in
' Finally. Read_DOGOVOR sets _dog_type and then refreshes the partners grid, READ_PS_PEREVOD
' reloads the transfers grid and its maximum ID, and ViolationAdd inserts the selected rows of
' DS_VIOLATIONS one by one. Exceptions inside each Try are shown with MsgError and not rethrown.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Data

Partial Public Class FrmPS_Contract_138I
    Inherits System.Windows.Forms.Form

    ' Чтение информации из таблицы договоров
    Private Sub Read_DOGOVOR(Optional ByVal PR_LOAD As Boolean = False)
        ' Reads the contract row for _dog_id and _dog_npp of the current bank and resident; with
        ' PR_LOAD = True the service-type combo is not touched, so it keeps whatever it currently
        ' shows.
        Dim dsDOGOVOR As New DataSet
        Try
            ' Only the first row of the first result table is used below; any further rows are
            ' ignored.
            Dim daDOGOVOR As New SqlClient.SqlDataAdapter("EXECUTE DOGOVOR_SELECT_BY_NPP " & _
                                                          " @BANK_ID     = " & Current.Bank.ID.ToString() & _
                                                          ", @RESIDENT_ID = " & _resident_id.ToString() & _
                                                          ", @DOG_ID      = " & _dog_id.ToString() & _
                                                          ", @DOG_NPP     = " & _dog_npp.ToString(), gConString)
            daDOGOVOR.SelectCommand.CommandTimeout = gCommandTimeout
            daDOGOVOR.Fill(dsDOGOVOR)
            ' With no matching contract the form closes and disposes itself; Exit Sub still runs
            ' Finally, so gConString is closed, and the partners grid is not loaded.
            If dsDOGOVOR.Tables(0).Rows.Count <= 0 Then
                MsgError("Договор не найден.", Me.Text)
                Me.Close()
                Me.Dispose(True)
                Exit Sub
            End If

            ' NAMEP has no DBNull check, but DBNull.ToString() returns an empty string, so a null
            ' partner name simply shows blank.
            tbInPartner.Text = dsDOGOVOR.Tables(0).Rows(0).Item("NAMEP").ToString().Trim()

            ' Страна-партнер
            If (IsDBNull(dsDOGOVOR.Tables(0).Rows(0).Item("NAMES"))) Then
                tbCountry.Text = ""
            Else
                tbCountry.Text = dsDOGOVOR.Tables(0).Rows(0).Item("NAMES").ToString().Trim()
            End If

            ' Код страны
            If (IsDBNull(dsDOGOVOR.Tables(0).Rows(0).Item("KODS"))) Then
                tbKod.Text = ""
            Else
                tbKod.Text = dsDOGOVOR.Tables(0).Rows(0).Item("KODS").ToString().Trim()
            End If

            ' Читаем номер договора
            tbN_KONTR.Text = Trim$(dsDOGOVOR.Tables(0).Rows(0).Item("N_KONTR"))

            If Not IsDBNull(dsDOGOVOR.Tables(0).Rows(0).Item("N_DOPSOGL")) Then
                tbN_DOPSOGL.Text = dsDOGOVOR.Tables(0).Rows(0).Item("N_DOPSOGL").ToString().Trim()
            Else
                tbN_DOPSOGL.Text = ""
            End If

            ' D_KONTR is converted without a DBNull check, so a null contract date raises an
            ' exception that the Catch reports, leaving the later fields and the partner grid
            ' unloaded.
            tbD_KONTR.Text = Format(Convert.ToDateTime(dsDOGOVOR.Tables(0).Rows(0).Item("D_KONTR")), "dd.MM.yyyy")

            If Not IsDBNull(dsDOGOVOR.Tables(0).Rows(0).Item("D_DOPSOGL")) Then
                tbD_DOPSOGL.Text = Format(Convert.ToDateTime(dsDOGOVOR.Tables(0).Rows(0).Item("D_DOPSOGL")), "dd.MM.yyyy")
            Else
                tbD_DOPSOGL.Text = ""
            End If

            tbKVALK.Text = dsDOGOVOR.Tables(0).Rows(0).Item("KVALK").ToString().Trim()

            ' Сумма договора
            If (IsDBNull(dsDOGOVOR.Tables(0).Rows(0).Item("SUMK"))) Then
                ' A null SUMK is shown as the literal text "БС" rather than a number; only a
                ' non-null sum is passed through FormatInputSum.
                tbSUMK.Text = "БС"
            Else
                tbSUMK.Text = dsDOGOVOR.Tables(0).Rows(0).Item("SUMK").ToString().Trim()
                FormatInputSum(tbSUMK, 22)
            End If

            ' Дата исполнения договора
            If (IsDBNull(dsDOGOVOR.Tables(0).Rows(0).Item("D_END"))) Then
                tbD_END.Text = ""
            Else
                tbD_END.Text = Format(dsDOGOVOR.Tables(0).Rows(0).Item("D_END"), "dd.MM.yyyy")
            End If

            If (Not PR_LOAD) Then
                ' Вид услуг
                If (IsDBNull(dsDOGOVOR.Tables(0).Rows(0).Item("VID_USLUG"))) Then
                    cmbVID_USLUG.Text = ""
                Else
                    ' FindStringExact returns -1 when no item matches and SelectedIndex = -1
                    ' clears the selection, so a stored value missing from the list leaves the
                    ' combo empty.
                    cmbVID_USLUG.SelectedIndex = cmbVID_USLUG.FindStringExact(dsDOGOVOR.Tables(0).Rows(0).Item("VID_USLUG").ToString().Trim())
                End If
            End If

            ' Вид договора или контракта
            _dog_type = dsDOGOVOR.Tables(0).Rows(0).Item("VID_KONTR").ToString()
            ' Читаем информацию по партнерам
            READ_DOGOVOR_IN_PART()

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы DOGOVOR." & vbCrLf & ex.Message.ToString(), Me.Text)
        Finally
            ' Being in Finally, this close runs on success, on error and after the early Exit Sub.
            gConString.Close()
        End Try
    End Sub

    Private Sub READ_DOGOVOR_IN_PART(Optional ByVal LastNPP As Boolean = False)
        ' Uses the same contract key as Read_DOGOVOR, so _dog_id and _dog_npp must already be set;
        ' the whole result replaces the grid's data through UpdateDataSource.
        Dim dtDogIn As New DataTable
        Try
            Dim daDogIn As New SqlClient.SqlDataAdapter("EXECUTE DOGOVOR_IN_PART_SELECT " & _
                                                        " @BANK_ID     = " & Current.Bank.ID.ToString() & _
                                                        ", @RESIDENT_ID = " & _resident_id.ToString() & _
                                                        ", @DOG_ID      = " & _dog_id.ToString() & _
                                                        ", @DOG_NPP     = " & _dog_npp.ToString(), gConString)
            dtDogIn.Clear()
            daDogIn.SelectCommand.CommandTimeout = gCommandTimeout
            daDogIn.Fill(dtDogIn)
            gridPartners.UpdateDataSource(dtDogIn)
        Catch ex As Exception
            MsgError("Ошибка при выполнении процедуры DOGOVOR_IN_PART_SELECT." & vbCrLf & ex.Message.ToString(), Me.Text)
        Finally
            gConString.Close()
        End Try
    End Sub

    Private Sub LIST_PEREVOD_ID_Clear()
        ' Transfer IDs queued for deletion are discarded, so deletions marked against the earlier
        ' grid contents are dropped when transfers are reloaded.
        listPEREVOD_ID_DELETE.Clear()
    End Sub

    ' Чтение переводов требования по паспорту сделки
    Private Sub READ_PS_PEREVOD(ByVal sPS_ID As Integer)
        ' Works on the passport ID passed in, not on _ps_id; the pending-delete list is cleared
        ' before the query, even if the query then fails.
        Dim dtPerevod As New DataTable
        LIST_PEREVOD_ID_Clear()
        Try
            Dim daPerevod As New SqlClient.SqlDataAdapter("EXECUTE PS_PEREVOD_SELECT " & _
                                                          " @BANK_ID     = " & Current.Bank.ID.ToString() & _
                                                          ", @RESIDENT_ID = " & _resident_id.ToString() & _
                                                          ", @PS_ID       = " & sPS_ID.ToString(), gConString)
            dtPerevod.Clear()
            daPerevod.SelectCommand.CommandTimeout = gCommandTimeout
            daPerevod.Fill(dtPerevod)
            GridPerevod.UpdateDataSource(dtPerevod)

            ' MaxValuePerevod becomes the largest PEREVOD_ID among rows whose PR_PS cell displays
            ' blank: IDs 3 (blank), 7 (filled) and 5 (blank) give 5; with no such rows it stays 0.
            MaxValuePerevod = 0
            For Each row As DataGridViewRow In GridPerevod.Rows
                If row.Cells("PR_PS").FormattedValue.ToString().Trim().Length = 0 Then
                    MaxValuePerevod = Math.Max(MaxValuePerevod, CInt(row.Cells("PEREVOD_ID").Value))
                End If
            Next
            ' The same maximum is also kept in the grid's Tag.
            GridPerevod.Tag = MaxValuePerevod
            ' Runs only after a successful load; on an exception the buttons keep their previous
            ' state.
            EnabledButtonPS_Perevod()
        Catch ex As Exception
            MsgError("Ошибка при выполнении процедуры PS_PEREVOD_SELECT." & vbCrLf & ex.Message.ToString(), Me.Text)
        Finally
            gConString.Close()
        End Try
    End Sub

    Private Sub EnabledButtonPS_Perevod()
        ' All four transfer buttons are disabled first and only Edit is re-enabled, with the last
        ' row made current, when rows exist, so Delete, Up and Down always end disabled here.
        btnEditPerevod.Enabled = False
        btnDelPerevod.Enabled = False
        btnUpPerevod.Enabled = False
        btnDownPerevod.Enabled = False
        If GridPerevod.RowCount > 0 Then
            btnEditPerevod.Enabled = True
            GridPerevod.SetCurrentRow(GridPerevod.RowCount - 1)
        End If
    End Sub

    ' Чтение информации из таблиц корректировки
    ' 10.04.2014
    Private Sub Read_Last_Pereof_PS()
        ' Создаем объект DataSet
        Dim dsPS_MOD As New DataSet
        ' Shows the latest passport modification for _ps_id; an empty result clears all five
        ' boxes, while a null column clears only its own box.
        Try
            ' Читаем изменения паспорта сделки
            Dim daPS_MOD As New SqlClient.SqlDataAdapter("EXECUTE PS_MOD_SELECT_LAST " & _
                                                               "@BANK_ID     = " & Current.Bank.ID.ToString() & _
                                                          ", @RESIDENT_ID = " & _resident_id.ToString() & _
                                                          ", @PS_ID       = " & _ps_id.ToString(), gConString)
            daPS_MOD.SelectCommand.CommandTimeout = gCommandTimeout
            daPS_MOD.Fill(dsPS_MOD)
            If (dsPS_MOD.Tables(0).Rows.Count <= 0) Then
                tbN_PS_MOD.Text = ""
                tbD_PS_MOD.Text = ""
                tbD_SIGN_PEREOF.Text = ""
                tbD_PRED_PEREOF.Text = ""
                tbN_DOC_PEREOF.Text = ""

            Else
                ' Номер приложения к договору
                If (IsDBNull(dsPS_MOD.Tables(0).Rows(0).Item("N_PS_MOD"))) Then
                    tbN_PS_MOD.Text = ""
                Else
                    tbN_PS_MOD.Text = dsPS_MOD.Tables(0).Rows(0).Item("N_PS_MOD").ToString().Trim()
                End If

                ' Дата заключения приложения к договору
                If (IsDBNull(dsPS_MOD.Tables(0).Rows(0).Item("D_PS_MOD"))) Then
                    tbD_PS_MOD.Text = ""
                Else
                    tbD_PS_MOD.Text = Format(dsPS_MOD.Tables(0).Rows(0).Item("D_PS_MOD"), "dd.MM.yyyy")
                End If

                ' Дата представления документов клиентом по контракту
                If (IsDBNull(dsPS_MOD.Tables(0).Rows(0).Item("D_SIGN_PEREOF"))) Then
                    tbD_SIGN_PEREOF.Text = ""
                Else
                    tbD_SIGN_PEREOF.Text = Format(dsPS_MOD.Tables(0).Rows(0).Item("D_SIGN_PEREOF"), "dd.MM.yyyy")
                End If

                ' Дата предоставления переоформленного паспорта сделки
                If (IsDBNull(dsPS_MOD.Tables(0).Rows(0).Item("D_PRED_PEREOF"))) Then
                    tbD_PRED_PEREOF.Text = ""
                Else
                    tbD_PRED_PEREOF.Text = Format(dsPS_MOD.Tables(0).Rows(0).Item("D_PRED_PEREOF"), "dd.MM.yyyy")
                End If

                ' Номер основного документа переоформленного паспорта сделки
                If (IsDBNull(dsPS_MOD.Tables(0).Rows(0).Item("N_DOC_PEREOF"))) Then
                    tbN_DOC_PEREOF.Text = ""
                Else
                    tbN_DOC_PEREOF.Text = dsPS_MOD.Tables(0).Rows(0).Item("N_DOC_PEREOF").ToString().Trim()
                End If
            End If

        Catch ex As Exception
            ' Unlike the contract readers, the message carries ex.ToString(), including the stack
            ' trace.
            MsgError("Ошибка чтения информации из таблицы PS_MOD." & vbCrLf & ex.ToString(), Me.Text)
        Finally
            gConString.Close()
        End Try
    End Sub

    ' Чтение информации из таблиц разрешений
    ' Чтение сумм разрешений на перенос сроков
    Private Sub Read_Razresh_For_PS_MOD_138I()
        ' Создаем объект DataSet
        Dim dsPS_S As New DataSet
        ' Fills the permission boxes from the first RAZRESH_SELECT row for _ps_id, but only when
        ' its currency matches tbKVALK, which Read_DOGOVOR fills, so that read has to come first.
        Try
            Dim daRAZRESH As New SqlClient.SqlDataAdapter("EXECUTE RAZRESH_SELECT " & _
                                                            " @BANK_ID     = " & Current.Bank.ID.ToString() & _
                                                            ", @RESIDENT_ID = " & _resident_id.ToString() & _
                                                            ", @PS_ID       = " & _ps_id.ToString(), gConString)
            daRAZRESH.SelectCommand.CommandTimeout = gCommandTimeout
            daRAZRESH.Fill(dsPS_S, "PS_INFORM")

            ' When there is no row, or the currency differs, the method returns before touching
            ' any box, so previously shown permission values stay; Finally still closes the
            ' connection.
            If dsPS_S.Tables(0).Rows.Count <= 0 Then
                Return
            End If

            ' A null VALK converts to empty text, so it passes this check only when tbKVALK is
            ' blank too, and then the DBNull branch below blanks tbVALKRazr.
            If (dsPS_S.Tables(0).Rows(0).Item("VALK").ToString().Trim() <> tbKVALK.Text.Trim()) Then
                Return
            End If

            ' Код валюты
            If (IsDBNull(dsPS_S.Tables(0).Rows(0).Item("VALK"))) Then
                tbVALKRazr.Text = ""
            Else
                tbVALKRazr.Text = dsPS_S.Tables(0).Rows(0).Item("VALK").ToString().Trim()
            End If

            ' Номер разрешения
            If (IsDBNull(dsPS_S.Tables(0).Rows(0).Item("N_RAZR"))) Then
                tbN_RAZR.Text = ""
            Else
                tbN_RAZR.Text = dsPS_S.Tables(0).Rows(0).Item("N_RAZR").ToString().Trim()
            End If

            ' Дата разрешения
            If (IsDBNull(dsPS_S.Tables(0).Rows(0).Item("D_RAZR"))) Then
                tbD_RAZR.Text = ""
            Else
                tbD_RAZR.Text = Format(dsPS_S.Tables(0).Rows(0).Item("D_RAZR"), "dd.MM.yyyy")
            End If

            ' сумма разрешения
            If (IsDBNull(dsPS_S.Tables(0).Rows(0).Item("SUM_RAZR"))) Then
                tbSUM_RAZR.Text = ""
            Else
                ' The permission sum is shown as raw text, without the FormatInputSum formatting
                ' applied to tbSUMK.
                tbSUM_RAZR.Text = dsPS_S.Tables(0).Rows(0).Item("SUM_RAZR").ToString().Trim()
            End If

            ' до какой даты действует разрешение
            If (IsDBNull(dsPS_S.Tables(0).Rows(0).Item("D_END"))) Then
                tbDEND.Text = ""
            Else
                tbDEND.Text = Format(dsPS_S.Tables(0).Rows(0).Item("D_END"), "dd.MM.yyyy")
            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы RAZRESH." & vbCrLf & ex.ToString(), Me.Text)
        Finally
            gConString.Close()
        End Try
    End Sub

    ' Добавление нарушения при переоформлении паспорта сделки
    ' 25.03.2014
    Private Sub ViolationAdd(ByVal PS_ID As String)
        ' For every DS_VIOLATIONS row whose act number and clause IsSelectViolation picks for this
        ' form, calls VIOLATIONS_INSERT linking the violation to PS_ID with type 'PS' and
        ' gBaseDate as the detection date.
        Dim dsVIOLATION As New DataSet
        Dim RC As Integer
        ' Used as the caption of every message this method shows.
        Dim NameModule As String = "Добавление нарушения в текущий отчетный период"

        Try
            ' With an Int16 counter the loop can address at most 32,767 rows; a larger table
            ' overflows the counter and ends in the Catch.
            Dim i As Int16
            For i = 0 To DS_VIOLATIONS.Tables(0).Rows.Count - 1
                If (IsSelectViolation(DS_VIOLATIONS.Tables(0).Rows(i)("N_ACCEPT_AKT").ToString().Trim().ToUpper(), DS_VIOLATIONS.Tables(0).Rows(i)("N_PUNKT").ToString().Trim().ToUpper(), Me)) Then
                    ' Text values are quoted with embedded apostrophes doubled, null columns are
                    ' sent as NULL, dates go through FormatDateForSQL and the sum through
                    ' FormatSumForSQL; @VIOLATION_ID, @VIOLATION_NPP and @RC are passed as 0, and
                    ' the return code is read from the result set instead.
                    Dim daVIOLATIONS_INSERT As New SqlClient.SqlDataAdapter("EXECUTE VIOLATIONS_INSERT @BANK_ID" & vbTab & "            = " & Current.Bank.ID & ", " & _
                            " @UID                 = " & Current.User.UID & ", " & _
                            " @YEAR                = '" & DS_VIOLATIONS.Tables(0).Rows(i)("YEAR") & "', " & _
                            " @MONTH               = '" & DS_VIOLATIONS.Tables(0).Rows(i)("MONTH") & "', " & _
                            " @DECADE              = " & DS_VIOLATIONS.Tables(0).Rows(i)("DECADE").ToString() & ", " & _
                            " @RESIDENT_ID         = " & _resident_id.ToString() & ", " & _
                            " @VIOLATION_ID_ORIGINAL   = " & DS_VIOLATIONS.Tables(0).Rows(i)("VIOLATION_ID").ToString() & ", " & _
                            " @VIOLATION_TYPE      = " & DS_VIOLATIONS.Tables(0).Rows(i)("VIOLATION_TYPE").ToString() & ", " & _
                            " @DATE_VIOLATION      = " & FormatDateForSQL(Format(DS_VIOLATIONS.Tables(0).Rows(i)("DATE_VIOLATION"), "dd.MM.yyyy")) & ", " & _
                            " @DATE_DEF_VIOLATION  = " & FormatDateForSQL(Format(gBaseDate, "dd.MM.yyyy")) & ", " & _
                            " @N_KONTR             = " & IIf(IsDBNull(DS_VIOLATIONS.Tables(0).Rows(i)("N_KONTR")), "NULL", "'" & DS_VIOLATIONS.Tables(0).Rows(i)("N_KONTR").ToString().Replace("'", "''") & "'") & ", " & _
                            " @D_KONTR             = " & IIf(IsDBNull(DS_VIOLATIONS.Tables(0).Rows(i)("D_KONTR")), "NULL", FormatDateForSQL(Format(DS_VIOLATIONS.Tables(0).Rows(i)("D_KONTR"), "dd.MM.yyyy"))) & ", " & _
                            " @KOD_VAL             = " & IIf(IsDBNull(DS_VIOLATIONS.Tables(0).Rows(i)("KOD_VAL")), "NULL", "'" & DS_VIOLATIONS.Tables(0).Rows(i)("KOD_VAL").ToString().Replace("'", "''") & "'") & ", " & _
                            " @SUM_VIOLATION       = " & IIf(IsDBNull(DS_VIOLATIONS.Tables(0).Rows(i)("SUM_VIOLATION")), "NULL", FormatSumForSQL(DS_VIOLATIONS.Tables(0).Rows(i)("SUM_VIOLATION").ToString())) & ", " & _
                            " @SPR_TYPE            = '" & "PS" & "', " & _
                            " @PS_ID               = " & PS_ID & ", " & _
                            " @SPR_D_CHECK         = " & FormatDateForSQL(Format(DS_VIOLATIONS.Tables(0).Rows(i)("SPR_D_CHECK"), "dd.MM.yyyy")) & ", " & _
                            " @SPR_COUNT_DIFF      = " & DS_VIOLATIONS.Tables(0).Rows(i)("SPR_COUNT_DIFF").ToString() & ", " & _
                            " @VIOLATION_ID        = 0, " & _
                            " @VIOLATION_NPP       = 0, " & _
                            " @RC                  = 0", gConString)
                    daVIOLATIONS_INSERT.SelectCommand.CommandTimeout = gCommandTimeout
                    ' dsVIOLATION is reused on every pass and cleared before each Fill, so
                    ' Tables(0) holds only this insert's result.
                    dsVIOLATION.Clear()
                    daVIOLATIONS_INSERT.Fill(dsVIOLATION)
                    RC = dsVIOLATION.Tables(0).Rows(0).Item("RC")
                    ' RC 0 moves to the next row; 10, 40 and 130 show their message and jump to
                    ' ExitSub, abandoning the remaining rows while rows already inserted stay; any
                    ' other code is passed over silently. With three selected rows where the
                    ' second returns 40, the first is inserted, the currency message appears and
                    ' the third is never sent.
                    Select Case (RC)
                        Case 0 : Continue For
                        Case 10 : MsgError("Ошибка при добавлении записи.", NameModule) : GoTo ExitSub
                        Case 40 : MsgError("Код валюты отсутствует в справочнике.", NameModule) : GoTo ExitSub
                        Case 130 : MsgError("Дублирование информации." & vbCrLf & "Для данного нарушения - уже есть запись с такой же нормой нормативного правового акта.", NameModule) : GoTo ExitSub
                    End Select
                End If
            Next i

' The label sits at the end of the Try, so the GoTo leaves the loop yet still passes through
' Finally.
ExitSub:

        Catch ex As Exception
            MsgError("Ошибка при добавлении нарушения в таблицу VIOLATION." + vbCrLf + ex.ToString(), NameModule)
        Finally
            ' Closes the shared connection whether the loop finished, jumped to ExitSub or failed.
            gConString.Close()
        End Try
    End Sub

End Class
