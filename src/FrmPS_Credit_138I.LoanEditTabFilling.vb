' Edits and deletes the selected credit (loan) row on the credit form, checks its input first,
' fills the partner lists, and fills the resident-requisites and signature tabs from stored
' procedures. An edit runs in this order: btnEditZAIM_Click calls ZAIM_CHECK, and only on True
' does ZAIM_EDIT call ZAIM_UPDATE. Both ZAIM_EDIT and ZAIM_DELETE read a return code from column
' RC of the first result row and refresh the grid through Read_ZAIM. FillIn_PartnerZaim fills
' DS_InPartner and cmbInPartner_ID in the same row order, and ZAIM_EDIT relies on that order.
' Every database routine closes the shared gConString in its Finally block.
Option Explicit On

Imports BCCAS
Imports BCCAS.Data
Imports System.Data.SqlClient

Partial Public Class FrmPS_Credit_138I
    Inherits System.Windows.Forms.Form

    '----------------------------------------------------------------------------------------------------------
    '--------------------------------------------    Кредит (заем)   ------------------------------------------
    '----------------------------------------------------------------------------------------------------------
    Private Sub ZAIM_EDIT()
        ' The procedure reports its status through a result set, so Fill into this DataSet is how
        ' RC is read back.
        Dim dS As New DataSet
        Try
            Dim cmdText As String = ""
            ' Bank, resident, deal passport and user IDs are joined into the text as numbers. The
            ' grid and form values go in as named parameters. An empty currency or amount box puts
            ' the literal NULL in place of its placeholder. For example, SUMP "1500" with SUM_PROC
            ' empty gives "@SUMP = @SUMP_VALUE, @SUM_PROC = NULL".
            cmdText = "EXECUTE ZAIM_UPDATE @BANK_ID       = " & _
                        Current.Bank.ID.ToString & ", " & _
                     "@RESIDENT_ID   = " & _resident_id.ToString & ", " & _
                     "@PS_ID         = " & _ps_id.ToString & ", " & _
                     "@ZAIM_ID       = @ZAIM_ID_VALUE, " & _
                     "@PARTNER_ID    = @PARTNER_ID_VALUE, " & _
                     "@VALK          = " & IIf(tbVALKZaim.Text.Trim.Length = 0, "NULL", "@VALK_VALUE") & ", " & _
                     " @SUMP          = " & IIf(Len(tbSUMPZaim.Text.Trim) = 0, "NULL", "@SUMP_VALUE") & "," & _
                     " @SUM_PROC      = " & IIf(Len(tbSUM_PROCZaim.Text.Trim) = 0, "NULL", "@SUM_PROC_VALUE") & "," & _
                     " @UID		     = " & Current.User.UID.ToString & "," & _
                            " @RC            = 0"

            ' gConString is the shared connection that the Finally block closes.
            Dim cmd As New SqlClient.SqlDataAdapter(cmdText, gConString)
            ' The loan ID is read from the current grid row, with its column found by name through
            ' GetColNumberByName rather than by a fixed index.
            cmd.SelectCommand.Parameters.AddWithValue("@ZAIM_ID_VALUE", Trim(gridZAIM.Item(gridZAIM.CurrentRowIndex, GetColNumberByName(tsgridZAIM, tsgridZAIMColumnsCount, "ZAIM_ID"))))
            ' The partner ID is taken from the DS_InPartner row at the position selected in
            ' cmbInPartner_ID. This works because FillIn_PartnerZaim adds one ID per row in the
            ' same order.
            cmd.SelectCommand.Parameters.AddWithValue("@PARTNER_ID_VALUE", Trim(DS_InPartner.Tables(0).Rows(Me.cmbInPartner_ID.SelectedIndex).Item("PARTNER_ID")))
            ' This parameter is added even when the text holds NULL. ZAIM_CHECK has already
            ' rejected an empty currency code, so the placeholder is used in practice.
            cmd.SelectCommand.Parameters.AddWithValue("@VALK_VALUE", tbVALKZaim.Text.Trim)
            ' The amount parameters are added only when the matching box has text, which matches
            ' the IIf choices above. ZAIM_CHECK allows exactly one of the two boxes to be filled,
            ' so one of these blocks always runs.
            If Len(tbSUMPZaim.Text.Trim) > 0 Then
                cmd.SelectCommand.Parameters.AddWithValue("@SUMP_VALUE", Common.FormatSumForSQL(tbSUMPZaim.Text.Trim))
            End If
            If Len(tbSUM_PROCZaim.Text.Trim) > 0 Then
                cmd.SelectCommand.Parameters.AddWithValue("@SUM_PROC_VALUE", Common.FormatSumForSQL(tbSUM_PROCZaim.Text.Trim))
            End If
            cmd.SelectCommand.CommandTimeout = gCommandTimeout
            cmd.Fill(dS)
            ' Codes 100, 10 and 200 show an error and leave without refreshing the grid. Code 0
            ' confirms the change. Any other code shows no message but still reaches Read_ZAIM.
            Select Case CInt(dS.Tables(0).Rows(0).Item("RC"))
                Case 100
                    MsgError("Ошибка при регистрации события.", Text)
                    Exit Sub
                Case 10
                    MsgError("Ошибка при редактировании кредита (займа).", Text)
                    Exit Sub
                Case 200
                    MsgError("Ошибка при записи даты коррекции в Паспорт сделки.", Text)
                    Exit Sub
                Case 0
                    MsgBox("Кредит (займ) изменен.", MsgBoxStyle.Information, Me.Text)
            End Select
            ' Reloads the grid so it shows the values the procedure stored.
            Read_ZAIM()
            cmbInPartner.Focus()

        Catch ex As Exception
            MsgError("Ошибка при изменении кредита (займа)." & Chr(13) & Chr(10) & ex.ToString, Text)
        Finally
            ' Runs on success, on an error code's Exit Sub and on an exception alike.
            gConString.Close()
        End Try
    End Sub
    Private Sub btnEditZAIM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditZaim.Click
        ' ZAIM_CHECK shows its own message and sets focus when it fails, so this handler only has
        ' to skip the update.
        If ZAIM_CHECK() = True Then
            ZAIM_EDIT()
        End If
    End Sub
    Private Sub ZAIM_DELETE()
        Dim dS As New DataSet
        Dim cmdText As String

        ' A ZAIM_ID cell of zero or less means no saved loan is selected in the grid, so nothing
        ' is sent to the server.
        If gridZAIM(gridZAIM.CurrentRowIndex, GetColNumberByName(tsgridZAIM, tsgridZAIMColumnsCount, "ZAIM_ID")) <= 0 Then
            MsgBox("Кредит (займ) не выбран.", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        ' DefaultButton2 makes Cancel the default. Only an explicit Ok goes on to delete.
        If MsgBox("Вы действительно хотите удалить кредит (займ) ?", _
                  MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Ok Then

            Try
                ' Built like the ZAIM_UPDATE call, but only the loan ID is passed as a parameter.
                cmdText = "EXECUTE ZAIM_DELETE  @BANK_ID     = " & Current.Bank.ID.ToString & ", " & _
                          "@RESIDENT_ID = " & _resident_id.ToString & ", " & _
                          "@PS_ID       = " & _ps_id.ToString & ", " & _
                          "@ZAIM_ID       = @ZAIM_ID_VALUE, " & _
                          "@UID		     = " & Current.User.UID.ToString
                Dim cmd As New SqlClient.SqlDataAdapter(cmdText, gConString)
                cmd.SelectCommand.Parameters.AddWithValue("@ZAIM_ID_VALUE", Trim(gridZAIM.Item(gridZAIM.CurrentRowIndex, GetColNumberByName(tsgridZAIM, tsgridZAIMColumnsCount, "ZAIM_ID"))))

                dS.Clear()
                cmd.SelectCommand.CommandTimeout = gCommandTimeout
                cmd.Fill(dS)

                ' These codes differ from ZAIM_UPDATE: here 100 means the delete failed and 50
                ' means event registration failed. Any code other than 100, 50 and 200 falls
                ' through, clears the inputs and reloads.
                Select Case CInt(dS.Tables(0).Rows(0).Item("RC"))
                    Case 100
                        MsgError("Ошибка при удалении кредита (займа).", Me.Text)
                        Exit Sub
                    Case 50
                        MsgError("Ошибка при регистрации события.", Me.Text)
                        Exit Sub
                    Case 200
                        MsgError("Ошибка при записи даты коррекции в Паспорт сделки.", Me.Text)
                        Exit Sub
                    Case 0
                        MsgBox("Кредит (займ) удален.", MsgBoxStyle.Information, Me.Text)
                End Select

                ' Clears every input on the loan tab so the deleted row's values cannot be sent
                ' back by a later edit.
                Me.tbSUMPZaim.Text = ""
                Me.tbSUM_PROCZaim.Text = ""
                Me.cmbInPartner.SelectedIndex = -1
                Me.tbKODStrZaim.Text = ""
                Me.tbNameSTRZaim.Text = ""
                Me.tbVALKZaim.Text = ""
                Me.tbNameVALKZaim.Text = ""

                Call Read_ZAIM()

                Me.cmbInPartner.Focus()

            Catch ex As Exception
                MsgError("Ошибка при удалении информации о кредите (займе)." & Chr(13) & Chr(10) & ex.ToString, Me.Text)
            Finally
                gConString.Close()
            End Try

        End If
    End Sub
    Private Sub btnDelZaim_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelZaim.Click
        ZAIM_DELETE()
    End Sub
    ''' <summary>
    ''' The target combo gets the partner names (NAMEP), and cmbInPartner_ID always gets the
    ''' matching PARTNER_ID values, so index n in both lists refers to row n of DS_InPartner.
    ''' Neither combo is cleared here, so a second call appends to the items already there.
    ''' </summary>
    Private Sub FillIn_PartnerZaim(ByRef CBtoFill As ComboBox)
        Dim i As Int32
        Dim cmdText As String
        Try
            cmdText = "EXECUTE IN_PART_SELECT @BANK_ID = " & Current.Bank.ID.ToString & ", " & _
                                              "@RESIDENT_ID = " & _resident_id.ToString
            Dim cmd As New SqlClient.SqlDataAdapter(cmdText, gConString)
            ' Clearing the DataSet keeps the row positions the same as the combo positions for the
            ' rows added in this call.
            DS_InPartner.Clear()
            cmd.SelectCommand.CommandTimeout = gCommandTimeout
            cmd.Fill(DS_InPartner, "IN_PARTNER")

            ' If the procedure returns no partners, the combos are left unchanged.
            If DS_InPartner.Tables(0).Rows.Count > 0 Then
                For i = 0 To DS_InPartner.Tables(0).Rows.Count - 1
                    CBtoFill.Items.Add(DS_InPartner.Tables(0).Rows(i).Item("NAMEP"))
                    cmbInPartner_ID.Items.Add(DS_InPartner.Tables(0).Rows(i).Item("PARTNER_ID"))
                Next i
            End If
        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы IN_PART." & Chr(13) & Chr(10) & ex.ToString, "Сообщение об ошибке")
        Finally
            ' The connection is closed even when Fill throws.
            gConString.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Checks run in a fixed order. The first one that fails beeps, shows its message, moves focus
    ''' to the field at fault and returns False. True is set only at the very end, after every check
    ''' has passed.
    ''' </summary>
    Private Function ZAIM_CHECK() As Boolean
        ZAIM_CHECK = False
        ' Without a contract ID and number the loan cannot be tied to a contract, so the user is
        ' sent to the contract tab and its search button.
        If _dog_id = 0 Or _dog_npp = 0 Then
            Beep()
            MsgBox("Укажите реквизиты Контракта (дополнительного соглашения).", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            TabPS_Credit.SelectedTab = TabContractRekvizit
            btnFindDogovor.Focus()
        ElseIf cmbInPartner.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Нерезидент не выбран.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            cmbInPartner.Focus()
        ElseIf Me.tbVALKZaim.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует код валюты цены.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            tbVALKZaim.Focus()
        Else
            ' The loan currency must equal the contract currency in tbKVALK. Ok copies the
            ' contract code into the loan box and checking goes on. Cancel returns False.
            If Me.tbVALKZaim.Text.Trim <> Me.tbKVALK.Text.Trim Then
                Beep()
                If MsgBox("Код валюты цены кредита (займа) не соответствует коду валюты цены кредитного договора. Изменить код валюты цены кредита (займа)?", MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Ok Then
                    tbVALKZaim.Text = tbKVALK.Text
                Else
                    tbVALKZaim.Focus()
                    Exit Function
                End If
            End If
            ' Exactly one of the two boxes must be filled: the amount provided or the share of the
            ' total. Both empty and both filled are each rejected with their own message.
            If Me.tbSUMPZaim.Text.Trim.Length = 0 And Me.tbSUM_PROCZaim.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Отсутствуют предоставляемая сумма или доля в общей сумме кредита (займа).", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                tbSUMPZaim.Focus()
            ElseIf Me.tbSUMPZaim.Text.Trim.Length > 0 And Me.tbSUM_PROCZaim.Text.Trim.Length > 0 Then
                Beep()
                MsgBox("Предоставляемая сумма (графа 5 пункта 9.5) заполняется в случае отсутствия в кредитном договоре информации о сумме займа (графа 4 пункта 9.5).", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                tbSUM_PROCZaim.Focus()
            Else
                ' A value of zero or less, or one that fails to parse, is rejected. For example,
                ' "0" gives Val = 0 and is refused, and "abc" makes CDbl throw, which is caught
                ' here with the same message.
                If Me.tbSUMPZaim.Text.Trim.Length > 0 Then
                    Dim Val As Double
                    Try
                        ' CDbl parses the untrimmed text with the current culture. Text that fails
                        ' to parse shows the error and returns False.
                        Val = CDbl(tbSUMPZaim.Text)
                        If Val <= 0 Then
                            Beep()
                            MsgBox("Некорректное значение предоставляемой суммы.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                            tbSUMPZaim.Focus()
                            Exit Function
                        End If
                    Catch ex As Exception
                        Beep()
                        MsgBox("Некорректное значение предоставляемой суммы.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                        tbSUMPZaim.Focus()
                        Exit Function
                    End Try
                End If
                ' Checked the same way as the amount, and it must be greater than zero. For
                ' example, "-5" is refused before anything is sent to ZAIM_UPDATE.
                If Me.tbSUM_PROCZaim.Text.Trim.Length > 0 Then
                    Dim Val As Double
                    Try
                        Val = CDbl(tbSUM_PROCZaim.Text)
                        If Val <= 0 Then
                            Beep()
                            MsgBox("Некорректное значение доли в общей сумме кредита (займа).", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                            tbSUM_PROCZaim.Focus()
                            Exit Function
                        End If
                    Catch ex As Exception
                        Beep()
                        MsgBox("Некорректное значение доли в общей сумме кредита (займа).", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                        tbSUM_PROCZaim.Focus()
                        Exit Function
                    End Try
                End If
                ' Reached only when the contract, partner and currency checks pass and exactly one
                ' positive, parseable amount or share is present.
                ZAIM_CHECK = True
            End If
        End If
    End Function
    '----------------------------------------------------------------------------------------------------------
    '--------------------------    Основные реквизиты (Вкладка "Основные")  -----------------------------------
    '----------------------------------------------------------------------------------------------------------
    Private Sub FillTabResidentRekvizit()
        ' i keeps its default value of 0, so every Rows(i) read below takes the first row, the
        ' same as the Rows(0) reads.
        Dim i As Int32
        Dim dS As New DataSet
        Dim ResType As String
        Dim Dgr As String
        Dim Dgreg As String

        Try
            ' Bank and resident IDs are formatted into the text. Only the NSET value goes in as a
            ' parameter, and it is turned into a string from gUserNSet.
            Dim cmdText = String.Format("EXECUTE RESIDENTS_SELECT_BY_ID @BANK_ID = {0}, @RESIDENT_ID = {1}, @NSET = @NSET_VALUE", Current.Bank.ID, _resident_id)

            Dim cmd As New SqlClient.SqlDataAdapter(cmdText, gConString)
            cmd.SelectCommand.Parameters.AddWithValue("@NSET_VALUE", String.Format("{0}", gUserNSet))
            cmd.SelectCommand.CommandTimeout = gCommandTimeout
            cmd.Fill(dS)

            ' An empty result set leaves every field on the tab unchanged and asks the user to
            ' choose a bank client.
            If dS.Tables(0).Rows.Count <= 0 Then
                MsgError("Выберите Клиента Банка.", Me.Text)
            Else
                ' Each nullable column is handled the same way: DBNull becomes an empty box, and
                ' any other value is trimmed and shown.
                If IsDBNull(dS.Tables(0).Rows(i).Item("NAMER")) Then
                    tbNameR.Text = ""
                Else
                    tbNameR.Text = Trim(dS.Tables(0).Rows(i).Item("NAMER"))
                End If

                If IsDBNull(dS.Tables(0).Rows(i).Item("SUB")) Then
                    tbSub.Text = ""
                Else
                    tbSub.Text = Trim(dS.Tables(0).Rows(i).Item("SUB"))
                End If

                If IsDBNull(dS.Tables(0).Rows(i).Item("REGION")) Then
                    tbRegion.Text = ""
                Else
                    tbRegion.Text = Trim(dS.Tables(0).Rows(i).Item("REGION"))
                End If

                If IsDBNull(dS.Tables(0).Rows(i).Item("CITY")) Then
                    tbCity.Text = ""
                Else
                    tbCity.Text = Trim(dS.Tables(0).Rows(i).Item("CITY"))
                End If

                If IsDBNull(dS.Tables(0).Rows(i).Item("PUNKT")) Then
                    tbPunkt.Text = ""
                Else
                    tbPunkt.Text = Trim(dS.Tables(0).Rows(i).Item("PUNKT"))
                End If

                If IsDBNull(dS.Tables(0).Rows(i).Item("STREET")) Then
                    tbStreet.Text = ""
                Else
                    tbStreet.Text = Trim(dS.Tables(0).Rows(i).Item("STREET"))
                End If

                If IsDBNull(dS.Tables(0).Rows(i).Item("HOUSE")) Then
                    tbHouse.Text = ""
                Else
                    tbHouse.Text = Trim(dS.Tables(0).Rows(i).Item("HOUSE"))
                End If

                If IsDBNull(dS.Tables(0).Rows(i).Item("KORPUS")) Then
                    tbKorpus.Text = ""
                Else
                    tbKorpus.Text = Trim(dS.Tables(0).Rows(i).Item("KORPUS"))
                End If

                If IsDBNull(dS.Tables(0).Rows(i).Item("OFFICE")) Then
                    tbOffice.Text = ""
                Else
                    tbOffice.Text = Trim(dS.Tables(0).Rows(i).Item("OFFICE"))
                End If

                If IsDBNull(dS.Tables(0).Rows(i).Item("OGRN")) Then
                    tbOGRN.Text = ""
                Else
                    tbOGRN.Text = Trim(dS.Tables(0).Rows(i).Item("OGRN"))
                End If

                ' The resident type and both dates are passed to FrmRESIDENT.GetPS14RegDate138I,
                ' which fills tbDGR from them. A missing date is passed as an empty string rather
                ' than DBNull.
                ResType = dS.Tables(0).Rows(0).Item("TYPE").ToString
                ' A non-null date is written as day.month.year; for example, the 5th of March 2010
                ' becomes "05.03.2010".
                Dgr = If(Not IsDBNull(dS.Tables(0).Rows(0).Item("DGR")), Format(dS.Tables(0).Rows(0).Item("DGR"), "dd.MM.yyyy"), "")
                Dgreg = If(Not IsDBNull(dS.Tables(0).Rows(0).Item("DGREG")), Format(dS.Tables(0).Rows(0).Item("DGREG"), "dd.MM.yyyy"), "")
                tbDGR.Text = FrmRESIDENT.GetPS14RegDate138I(ResType, Dgr, Dgreg)

                If IsDBNull(dS.Tables(0).Rows(i).Item("INN")) Then
                    tbINN.Text = ""
                Else
                    tbINN.Text = Trim(dS.Tables(0).Rows(i).Item("INN"))
                End If

                If IsDBNull(dS.Tables(0).Rows(i).Item("KPP")) Then
                    tbKPP.Text = ""
                Else
                    tbKPP.Text = Trim(dS.Tables(0).Rows(i).Item("KPP"))
                End If

            End If
        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы RESIDENTS." & Chr(13) & Chr(10) & ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Sub
    '----------------------------------------------------------------------------------------------------------
    '--------------------------    Основные реквизиты (Вкладка "Подписи")  -----------------------------------
    '----------------------------------------------------------------------------------------------------------
    Private Sub FillTabPodpisi()
        Dim i As Int32
        '-----Начало ФИО лиц, действующих по доверенности от Банка-----
        Try
            ' '*' is passed for both PR_PS and BLOCK. DS_UpolnomBID is cleared before Fill, but
            ' cmbFIOUpolnomB is not, so names are added after any items it already holds.
            Dim cmdText = "EXECUTE UPOLNOMB_SELECT @BANK_ID = " & Current.Bank.ID.ToString & ",                         @PR_PS   = '*',                         @BLOCK   = '*' "
            Dim cmd As New SqlClient.SqlDataAdapter(cmdText, gConString)
            DS_UpolnomBID.Clear()
            cmd.SelectCommand.CommandTimeout = gCommandTimeout
            cmd.Fill(DS_UpolnomBID, "UPOLNOMB")
            If DS_UpolnomBID.Tables(0).Rows.Count > 0 Then
                For i = 0 To DS_UpolnomBID.Tables(0).Rows.Count - 1
                    cmbFIOUpolnomB.Items.Add(DS_UpolnomBID.Tables(0).Rows(i).Item("FIO"))
                Next i
            End If
        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы UPOLNOMB." & Chr(13) & Chr(10) & ex.ToString, Me.Text)
            ' A failure in the bank block skips the resident block entirely. The Finally block
            ' still closes the connection before the method returns.
            Exit Sub
        Finally
            gConString.Close()
        End Try

        '-----Начало ФИО лиц, действующих по доверенности от Клиента Банка-----

        Try
            ' Lists the resident's authorised persons with BLOCK '*'. Unlike DS_UpolnomBID above,
            ' DS_UpolnomRID is not cleared before Fill.
            Dim cmdText = "EXECUTE UPOLNOMR_SELECT @BANK_ID     = " & Current.Bank.ID.ToString & ",                         @RESIDENT_ID = " & _resident_id.ToString & ",                         @BLOCK       = '*' "
            Dim cmd As New SqlClient.SqlDataAdapter(cmdText, gConString)
            cmd.SelectCommand.CommandTimeout = gCommandTimeout
            cmd.Fill(DS_UpolnomRID, "UPOLNOMR")

            If DS_UpolnomRID.Tables(0).Rows.Count > 0 Then
                For i = 0 To DS_UpolnomRID.Tables(0).Rows.Count - 1
                    ' Both resident signature combos get the same names in the same order, so
                    ' either one can select any authorised person.
                    cmbFIOUpolnomR1.Items.Add(DS_UpolnomRID.Tables(0).Rows(i).Item("FIO"))
                    cmbFIOUpolnomR2.Items.Add(DS_UpolnomRID.Tables(0).Rows(i).Item("FIO"))
                Next i
            End If
        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы UPOLNOMR." & Chr(13) & Chr(10) & ex.ToString, Me.Text)
        Finally
            ' The connection is closed after the second query whatever its outcome.
            gConString.Close()
        End Try
    End Sub
End Class
