' Manages two parts of the form: the contract block and the list of transfers. The contract block
' loads the contract's partners into gridPartners, clears the contract fields, opens the dialogs
' that pick a service type or add or edit a contract, and updates the currency name and the LIBOR
' combo when the currency code changes. Transfers are loaded into GridPerevod, and the highest
' server-side PEREVOD_ID is kept in MaxValuePerevod and GridPerevod.Tag. Rows added later get
' temporary ids above that value and stay only in the grid until PS_PEREVOD_SAVE_DB runs the
' queued deletions, updates or inserts each row, and reloads. Every database call builds an
' EXECUTE text from _resident_id, _dog_id, _dog_npp or _ps_id and closes the shared connection in
' Finally.
Imports System.Data.SqlClient
Imports BCCAS.Data

Partial Public Class FrmPS_Credit_138I
    Inherits System.Windows.Forms.Form

    'DOGOVOR
    '#Вкладка Перевод

    Private Sub READ_DOGOVOR_IN_PART(Optional ByVal LastNPP As Boolean = False)
        ' Loads the partners of the contract identified by bank, _resident_id, _dog_id and
        ' _dog_npp; the ids are concatenated into the EXECUTE text, so they must be set before the
        ' call.
        Dim dtDOGOVOR_IN_PART As New DataTable
        Try
            Dim myCommand As New SqlDataAdapter("EXECUTE DOGOVOR_IN_PART_SELECT " & _
                                                " @BANK_ID     = " & gBANK_ID.ToString + _
                                                ", @RESIDENT_ID = " & _resident_id.ToString + _
                                                ", @DOG_ID      = " & _dog_id.ToString + _
                                                ", @DOG_NPP     = " & _dog_npp.ToString, _
                                                gConString)
            dtDOGOVOR_IN_PART.Clear()
            myCommand.SelectCommand.CommandTimeout = gCommandTimeout
            myCommand.Fill(dtDOGOVOR_IN_PART)
            ' If the query throws, this line is skipped and the grid keeps its previous rows; the
            ' error is only shown through MsgError.
            gridPartners.UpdateDataSource(dtDOGOVOR_IN_PART)
        Catch excep As Exception
            MsgError("Ошибка при выполнении процедуры DOGOVOR_IN_PART_SELECT." + vbNewLine + excep.Message.ToString, Me.Text)
        Finally
            ' GConString and gConString name the same member because Visual Basic names are
            ' case-insensitive; it is closed on both the success and the error path.
            gConString.Close()
        End Try
    End Sub

    Private Sub BtnClrDogovor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClrDogovor.Click
        ' The ids are zeroed before READ_DOGOVOR_IN_PART, so the partner grid is reloaded with
        ' DOG_ID = 0 and DOG_NPP = 0.
        _dog_id = 0
        _dog_npp = 0
        tbInPartner.Text = ""
        tbCountry.Text = ""
        tbKod.Text = ""
        READ_DOGOVOR_IN_PART()

        ' Blanking tbN_KONTR raises tbN_KONTR_TextChanged, which disables the edit and clear
        ' buttons; blanking tbKVALK raises tbKVALK_TextChanged, which reruns the currency lookup
        ' for an empty code.
        tbN_KONTR.Text = ""
        tbD_KONTR.Text = ""
        tbN_DOPSOGL.Text = ""
        tbD_DOPSOGL.Text = ""
        tbKVALK.Text = ""
        tbNameValw.Text = ""
        tbSUMK.Text = ""
        tbD_END.Text = ""
        tbR3_G7.Text = ""
        tbF2_R3_G8.Text = ""
        tbF2_R3_G10.Text = ""
        cmbVID_USLUG.Text = ""
    End Sub

    Private Sub btnSelectVID_USLUG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectVID_USLUG.Click
        Dim fnd As New FrmVidopOrVid_Uslug("01.10.2012", "")
        ' sKOD is reset before the dialog opens, so if the dialog closes without setting it the
        ' combo keeps its current text; only a non-blank sKOD replaces it.
        sKOD = ""

        If cmbVID_USLUG.Text.Trim.Length > 0 Then
            ' The trimmed current service type is passed as the search key, so the dialog starts
            ' from the existing value; blank text passes an empty key.
            fnd.sKODForFind = cmbVID_USLUG.Text.Trim
        Else
            fnd.sKODForFind = ""
        End If
        fnd.Tag = "List_VID_USLUG"
        fnd.ShowDialog()
        If sKOD.Trim.Length > 0 Then
            cmbVID_USLUG.Text = sKOD
        End If
    End Sub

    Private Sub btnAddDogovor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddDogovor.Click
        DOGOVORAdd()
    End Sub

    Private Sub DOGOVORAdd()
        ' Opens the contract dialog in insert mode with the current ids and the trimmed contract
        ' code.
        Dim fDOGOVOR_ADD As New FrmDOGOVOR_Credit(Action.Insert, _resident_id, _dog_id, _dog_npp, tbKodContract.Text.Trim, True)
        fDOGOVOR_ADD.ShowDialog()
        ' The form switches contracts only when both returned ids are positive and the pair
        ' differs from the current one; for example, current 5/1 and returned 7/1 give new ids 7/1
        ' and a reload, while a returned 5/1 or 0/0 changes nothing.
        If fDOGOVOR_ADD.NewDOG_ID > 0 And fDOGOVOR_ADD.NewDOG_NPP > 0 Then
            ' The empty Then branch leaves the form untouched when the dialog returns the contract
            ' already shown.
            If _dog_id = fDOGOVOR_ADD.NewDOG_ID And _
               _dog_npp = fDOGOVOR_ADD.NewDOG_NPP _
            Then
            Else
                _dog_id = fDOGOVOR_ADD.NewDOG_ID
                _dog_npp = fDOGOVOR_ADD.NewDOG_NPP
                Read_DOGOVOR(False)
            End If
        End If
    End Sub

    Private Sub btnEditDogovor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditDogovor.Click
        DOGOVOREdit()
    End Sub

    Private Sub DOGOVOREdit()
        Dim fDOGOVOR_Edit As New FrmDOGOVOR_Credit(Action.Edit, _resident_id, _dog_id, _dog_npp, "", True)
        fDOGOVOR_Edit.ShowDialog()
        ' The contract is reloaded after every edit dialog, even one cancelled without changes.
        Read_DOGOVOR(False)
    End Sub

    Private Sub tbN_KONTR_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbN_KONTR.TextChanged
        ' Edit and clear are enabled only when the contract number has non-blank text; text made
        ' only of spaces counts as blank.
        If tbN_KONTR.Text.Trim.Length > 0 Then
            btnEditDogovor.Enabled = True
            BtnClrDogovor.Enabled = True
        Else
            btnEditDogovor.Enabled = False
            BtnClrDogovor.Enabled = False
        End If
    End Sub

    Private Sub SaveValueFieldsDogovor()
        ' Copies the untrimmed currency code text into strKVALK.
        strKVALK = tbKVALK.Text
    End Sub

    Private Sub tbKVALK_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbKVALK.TextChanged
        Dim NamVal As String = ""
        ' A return value of 0 from VALW_GetName means the code was found and NamVal holds its
        ' name; any other value takes the Else branch.
        If VALW_GetName(tbKVALK.Text.Trim, NamVal) = 0 Then
            tbNameValw.Text = NamVal
            ' The payment currency fields cmbF2_R62_G1 and tbNAMEV follow the contract currency
            ' only while inserting; in edit mode they keep their values.
            If _userOperation = Action.Insert Then
                cmbF2_R62_G1.Text = tbKVALK.Text.Trim
                tbNAMEV.Text = NamVal
            End If

            Dim KodC As String = ""
            ' KodC receives the Latin code for the currency, and LIBORRead refills the combo items
            ' for that code.
            VALW_GetKodLat(Trim(tbKVALK.Text), KodC)
            cmbF2_R61_G2.Items.Clear()
            Dim ret As Integer = LIBORRead(cmbF2_R61_G2, KodC)
            ' When the combo text has at least six characters, the first three are kept and the
            ' Latin code is appended; for example, "ABCXYZ" with KodC "USD" becomes "ABCUSD".
            ' Shorter text is left as is.
            If Len(cmbF2_R61_G2.Text.Trim) >= 6 Then
                cmbF2_R61_G2.Text = Mid(cmbF2_R61_G2.Text, 1, 3) + KodC
            End If
        Else
            ' When the lookup fails, the name is cleared, the insert-mode copies are cleared, and
            ' the combo is reloaded with an empty code and blanked.
            tbNameValw.Text = ""
            If _userOperation = Action.Insert Then
                cmbF2_R62_G1.Text = ""
                tbNAMEV.Text = ""
            End If
            cmbF2_R61_G2.Items.Clear()
            Dim ret As Integer = LIBORRead(cmbF2_R61_G2, "")
            cmbF2_R61_G2.Text = ""
        End If

    End Sub


#Region "PEREVOD"
    Private Sub READ_PS_PEREVOD(ByVal sPS_ID As Integer)
        Dim dtPS_PEREVOD As New DataTable
        ' The pending-delete list is cleared before loading, so deletions queued against an
        ' earlier load are dropped whenever the list is reread, including the reread after a save.
        LIST_PEREVOD_ID_Clear()
        Try
            Dim myCommand As New SqlDataAdapter("EXECUTE PS_PEREVOD_SELECT " & _
                                                " @BANK_ID     = " & gBANK_ID.ToString + _
                                                ", @RESIDENT_ID = " & _resident_id.ToString + _
                                                ", @PS_ID       = " & sPS_ID.ToString, _
                                                gConString)
            dtPS_PEREVOD.Clear()
            myCommand.SelectCommand.CommandTimeout = gCommandTimeout
            myCommand.Fill(dtPS_PEREVOD)
            GridPerevod.UpdateDataSource(dtPS_PEREVOD)
            ' MaxValuePerevod starts at 0, so with no qualifying rows the first temporary id
            ' becomes 1.
            MaxValuePerevod = 0
            '-----------------------------
            ' Определение ключа последних введенных данных о переводе
            '-----------------------------
            For Each row As DataGridViewRow In GridPerevod.Rows()
                ' Only rows with a blank PR_PS count toward the maximum; rows with a value there
                ' are also skipped by the save loop.
                If row.Cells("PR_PS").FormattedValue.ToString.Trim.Length = 0 Then   ' Проверка на IsDBNULL(У добавленных записей в списочной форме в этой ячейке другое значение - другой тип)
                    MaxValuePerevod = Math.Max(MaxValuePerevod, CInt(row.Cells("PEREVOD_ID").Value))
                End If
            Next
            ' Tag is the source of temporary ids in PS_PEREVOD_ADD. For example, loaded ids 3 and
            ' 7 give Max 7 and Tag 7, and the next two added rows get 8 and 9, which the save loop
            ' then treats as inserts.
            GridPerevod.Tag = MaxValuePerevod
            EnabledButtonPS_Perevod()
        Catch excep As Exception
            MsgError("Ошибка при выполнении процедуры PS_PEREVOD_SELECT." + vbNewLine + excep.Message.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Sub

    Private Sub EnabledButtonPS_Perevod()
        ' All four buttons start disabled. Only edit is enabled again, and only when rows exist;
        ' then the last row is made current. Delete, up and down stay disabled here.
        btnEditPerevod.Enabled = False
        btnDelPerevod.Enabled = False
        btnUpPerevod.Enabled = False
        btnDownPerevod.Enabled = False
        If GridPerevod.RowCount > 0 Then
            btnEditPerevod.Enabled = True
            GridPerevod.SetCurrentRow(GridPerevod.RowCount - 1)
        End If
    End Sub

    Private Sub LIST_PEREVOD_ID_Clear()
        listPEREVOD_ID_DELETE.Clear()
    End Sub

    ''' <summary>
    ''' Order matters: deletions run first, then each row is written, then the reload resets the
    ''' delete list and recomputes MaxValuePerevod from the server ids.
    ''' </summary>
    Private Sub PS_PEREVOD_SAVE_DB()
        ' Выполняется в том случае, когда записи документа существуют на сервере
        '-----------------------------------------------
        ' Удаление переводов
        '-----------------------------------------------
        Dim Value As String
        For Each Value In listPEREVOD_ID_DELETE
            PS_PEREVOD_DELETE_DB(Value)
        Next
        '-----------------------------------------------
        ' Сохраняем перевод, если таковой имеется 
        '-----------------------------------------------
        Dim Cell_PEREVOD_ID As String
        Dim Cell_NPP As String
        Dim Cell_REGNB As String
        Dim Cell_D_OFORM_PEREVOD As String
        Dim Cell_D_CLOSE As String
        Dim Cell_O_CLOSE As String
        ' Cells are read as FormattedValue and implicitly converted to String; the dates are
        ' converted back by FormatDateForSQL in the callee.
        For Each row As DataGridViewRow In GridPerevod.Rows()
            Cell_PEREVOD_ID = row.Cells("PEREVOD_ID").FormattedValue
            ' The sequence number is the 1-based grid position, so moving rows renumbers them on
            ' save; for example, the third row is sent with NPP "3".
            Cell_NPP = (row.Index + 1)
            Cell_REGNB = row.Cells("REGNB").FormattedValue
            Cell_D_OFORM_PEREVOD = row.Cells("D_OFORM_PEREVOD").FormattedValue
            Cell_D_CLOSE = row.Cells("D_CLOSE").FormattedValue
            Cell_O_CLOSE = row.Cells("O_CLOSE").FormattedValue

            If row.Cells("PR_PS").FormattedValue.ToString.Trim.Length = 0 Then   ' Проверка на IsDBNULL(У добавленных записей в списочной форме в этой ячейке другое значение - другой тип)
                ' An id not above MaxValuePerevod was loaded from the server and is updated; a
                ' larger id is temporary and is inserted without it. For example, with Max 7, id 7
                ' is updated and id 8 is inserted.
                If CInt(Cell_PEREVOD_ID) <= MaxValuePerevod Then
                    PS_PEREVOD_UPDATE_DB(Cell_PEREVOD_ID, Cell_NPP, Cell_REGNB, Cell_D_OFORM_PEREVOD, Cell_D_CLOSE, Cell_O_CLOSE)
                Else
                    PS_PEREVOD_INSERT_DB(Cell_NPP, Cell_REGNB, Cell_D_OFORM_PEREVOD, Cell_D_CLOSE, Cell_O_CLOSE)
                End If
            End If
        Next
        '-----------------------------------------------
        ' Обновление списочной формы
        '-----------------------------------------------
        READ_PS_PEREVOD(_ps_id)
    End Sub

    Private Sub PS_PEREVOD_INSERT_DB(ByVal pNPP As String,
                              ByVal pREGNB As String,
                              ByVal pD_OFORM_PEREVOD As String,
                              ByVal pD_CLOSE As String,
                              ByVal pO_CLOSE As String)
        Dim dtPS_PEREVOD As New DataSet
        Dim ret As Integer
        Try
            Dim myCommand As New SqlDataAdapter("EXECUTE PS_PEREVOD_INSERT @BANK_ID          = " & gBANK_ID.ToString.Trim + _
                                                      ", @RESIDENT_ID      = " & _resident_id.ToString.Trim + _
                                                      ", @PS_ID            = " & _ps_id.ToString.Trim + _
                                                      ", @NPP              = " & pNPP.Trim + _
                                                      ", @REGNB            = @pREGNB" + _
                                                      ", @D_OFORM_PEREVOD  = " & FormatDateForSQL(pD_OFORM_PEREVOD) + _
                                                      ", @D_CLOSE          = " & FormatDateForSQL(pD_CLOSE) + _
                                                      ", @O_CLOSE          = @pO_CLOSE" & _
                                                      "," & _
                                                      " @PEREVOD_ID       = 0," & _
                                                      " @RC               = 0",
                                                      GConString)
            myCommand.SelectCommand.Parameters.AddWithValue("@pREGNB", pREGNB.Trim)
            ' A blank O_CLOSE is sent as DBNull; otherwise its trimmed text is sent.
            myCommand.SelectCommand.Parameters.AddWithValue("@pO_CLOSE", IIf(pO_CLOSE.Trim.Length = 0, DBNull.Value, pO_CLOSE.Trim))
            myCommand.SelectCommand.CommandTimeout = gCommandTimeout
            myCommand.Fill(dtPS_PEREVOD)
            ' If no table or row comes back, this indexing throws and the Catch shows the generic
            ' insert message.
            ret = dtPS_PEREVOD.Tables(0).Rows(0).Item("RC")
            ' Code 0 is silent and each known code shows its own message. The Sub returns nothing
            ' to the caller, so the save loop continues with the next row and reloads the grid
            ' even after a failed insert.
            Select Case ret
                Case 0 ' Успешное выполнение транзакции
                Case 10
                    MsgError("Ошибка при добавлении информации о переводе ПС.", Me.Text)
                Case 20
                    MsgError("Ошибка при вычислении идентификатора перевода ПС.", Me.Text)
                Case 30
                    MsgError("Дублирование № п/п перевода ПС.", Me.Text)
                Case 40
                    MsgError("Ошибка при вычислении номера п/п перевода ПС.", Me.Text)
                Case 50
                    MsgError("Дублирование идентификатора перевода ПС.", Me.Text)
                Case 100
                    MsgError("Ошибка во время записи в журнал событий информации о переводе ПС.", Me.Text)
                Case Else
                    MsgError("Необработанный код возврата: " + ret.ToString, "Сообщение для программиста")
            End Select
        Catch excep As Exception
            MsgError("Ошибка при добавлении информации о переводе ПС." + vbNewLine + excep.Message.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the insert, but it addresses an existing transfer by PEREVOD_ID and
    ''' recognises only codes 0, 10, 30 and 100.
    ''' </summary>
    Private Sub PS_PEREVOD_UPDATE_DB(ByVal pPEREVOD_ID As String,
                               ByVal pNPP As String,
                               ByVal pREGNB As String,
                               ByVal pD_OFORM_PEREVOD As String,
                               ByVal pD_CLOSE As String,
                               ByVal pO_CLOSE As String)
        Dim dtPS_PEREVOD As New DataSet
        Dim ret As Integer
        Try
            Dim myCommand As New SqlDataAdapter("EXECUTE PS_PEREVOD_UPDATE @BANK_ID          = " & gBANK_ID.ToString.Trim + _
                                                      ", @RESIDENT_ID      = " & _resident_id.ToString.Trim + _
                                                      ", @PS_ID            = " & _ps_id.ToString.Trim + _
                                                      ", @PEREVOD_ID       = " & pPEREVOD_ID.Trim + _
                                                      ", @NPP              = " & pNPP.Trim + _
                                                      ", @REGNB            = @pREGNB" + _
                                                      ", @D_OFORM_PEREVOD  = " & FormatDateForSQL(pD_OFORM_PEREVOD) + _
                                                      ", @D_CLOSE          = " & FormatDateForSQL(pD_CLOSE) + _
                                                      ", @O_CLOSE          = @pO_CLOSE" & _
                                                      "," & _
                                                      " @RC               = 0",
                                                      GConString)
            myCommand.SelectCommand.Parameters.AddWithValue("@pREGNB", pREGNB.Trim)
            myCommand.SelectCommand.Parameters.AddWithValue("@pO_CLOSE", IIf(pO_CLOSE.Trim.Length = 0, DBNull.Value, pO_CLOSE.Trim))
            myCommand.SelectCommand.CommandTimeout = gCommandTimeout
            myCommand.Fill(dtPS_PEREVOD)
            ret = dtPS_PEREVOD.Tables(0).Rows(0).Item("RC")
            Select Case ret
                Case 0 ' Успешное выполнение транзакции
                Case 10
                    MsgError("Ошибка при обновлении информации о переводе ПС.", Me.Text)
                Case 30
                    MsgError("Дублирование № п/п перевода ПС.", Me.Text)
                Case 100
                    MsgError("Ошибка во время записи в журнал событий информации о переводе ПС.", Me.Text)
                Case Else
                    MsgError("Необработанный код возврата: " + ret.ToString, "Сообщение для программиста")
            End Select
        Catch excep As Exception
            MsgError("Ошибка при обновлении информации о переводе ПС." + vbNewLine + excep.Message.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Sub

    Private Sub PS_PEREVOD_DELETE_DB(ByVal pPEREVOD_ID As String)
        Dim dtPS_PEREVOD As New DataSet
        Dim ret As Integer
        Try
            ' Deletes by PEREVOD_ID and recognises codes 0, 10 and 100; any other code is shown as
            ' unhandled.
            Dim myCommand As New SqlDataAdapter("EXECUTE PS_PEREVOD_DELETE @BANK_ID          = " & gBANK_ID.ToString.Trim + _
                                                      ", @RESIDENT_ID      = " & _resident_id.ToString.Trim + _
                                                      ", @PS_ID            = " & _ps_id.ToString.Trim + _
                                                      ", @PEREVOD_ID       = " & pPEREVOD_ID.Trim + _
                                                      ", @RC               = 0",
                                                      GConString)
            myCommand.SelectCommand.CommandTimeout = gCommandTimeout
            myCommand.Fill(dtPS_PEREVOD)
            ret = dtPS_PEREVOD.Tables(0).Rows(0).Item("RC")
            Select Case ret
                Case 0 ' Успешное выполнение транзакции
                Case 10
                    MsgError("Ошибка при удалении информации о переводе ПС.", Me.Text)
                Case 100
                    MsgError("Ошибка во время записи в журнал событий информации об удалении информации о переводе ПС.", Me.Text)
                Case Else
                    MsgError("Необработанный код возврата: " + ret.ToString, "Сообщение для программиста")
            End Select
        Catch excep As Exception
            MsgError("Ошибка при удалении информации о переводе ПС." + vbNewLine + excep.Message.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Sub

    Private Sub PS_PEREVOD_ADD()
        ' A row is added only after PS_PEREVOD_CHECK passes, and only to the grid; nothing reaches
        ' the database until PS_PEREVOD_SAVE_DB.
        If PS_PEREVOD_CHECK() Then
            Dim Row As New Dictionary(Of String, Object)()                 ' Создание строки в списочной форме
            Dim NewFictiv_PEREVOD_ID As Integer = CInt(GridPerevod.Tag) + 1
            Row.Add("PEREVOD_ID", NewFictiv_PEREVOD_ID)                                                            ' Задание временного идентификатора перевода
            ' A DBNull PR_PS marks the row as one the save loop writes.
            Row.Add("PR_PS", DBNull.Value)
            ' The registration number is built from the two input boxes joined by "/".
            Row.Add("REGNB", mtbREGNB1.Text + "/" + tbREGNB2.Text)
            'D_OFORM_PEREVOD
            If tbD_OFORM_PEREVOD.Text.Trim.Length = 0 Then
                Row.Add("D_OFORM_PEREVOD", DBNull.Value)
            Else
                Row.Add("D_OFORM_PEREVOD", Convert_DDdotMMdotYYYY_To_Date(tbD_OFORM_PEREVOD.Text))
            End If
            'D_CLOSE
            If tbD_CLOSE.Text.Trim.Length = 0 Then
                Row.Add("D_CLOSE", DBNull.Value)
            Else
                Row.Add("D_CLOSE", Convert_DDdotMMdotYYYY_To_Date(tbD_CLOSE.Text))
            End If

            Row.Add("O_CLOSE", IIf(cmbO_CLOSE.Text.Trim.Length = 0, DBNull.Value, cmbO_CLOSE.Text))
            ' The row is inserted at position RowCount - 1, before the last row. Tag then
            ' advances, so the next addition gets the next temporary id.
            GridPerevod.InsertRow(Row, GridPerevod.RowCount - 1)
            GridPerevod.Tag = NewFictiv_PEREVOD_ID
            MsgBox("Запись добавлена в списочную форму." + vbNewLine + vbNewLine + vbNewLine + "Для обновления информации в базе данных необходимо сохранить изменения на форме коррекции ПС.", MsgBoxStyle.Information, Me.Text)
        End If
    End Sub

#End Region

#Region "PEREVOD"

    Private Sub btnAddPerevod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPerevod.Click
        PS_PEREVOD_ADD()
        ' With exactly two rows after the add, the new row sits at index 0 and the earlier row at
        ' index 1. That earlier row is edited with RowWithD_PEREVOD, and then the new row is made
        ' current again.
        If chkPerevod.Checked And GridPerevod.Rows.Count = 2 Then
            GridPerevod.SetCurrentRow(1)
            GridPerevod.EditRow(GridPerevod.CurrentRow.Index, RowWithD_PEREVOD)
            GridPerevod.SetCurrentRow(0)
        End If
    End Sub

#End Region

End Class
