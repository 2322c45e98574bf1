' Runs bulk allocation of ПД to payments on the database for a chosen bank client, contract and
' PS, for up to four kinds of operation. Load fills the client list, and the client, contract and
' PS combo boxes then refill one another through their SelectedIndexChanged handlers. The three
' DataSets hold the rows behind those combo boxes, and each combo box keeps a "< все >" item at
' index 0, so combo index n always maps to row n-1. Run checks the input, disables the form, calls
' one stored procedure per ticked checkbox and turns each returned RC into a message. It then
' refreshes open documents in the MDI forms and re-enables the form.
Imports BCCAS

Public Class FrmRaspredAll
    ''' <summary>
    ''' Rows of the client list filled by Read_Residents in Load. Row n-1 backs cmbResidents item n,
    ''' because item 0 is the "&lt; все &gt;" placeholder. Every handler that reads a RESIDENT_ID
    ''' relies on this offset.
    ''' </summary>
    Private DS_Residents As DataSet = New DataSet
    ''' <summary>
    ''' Rows behind cmbPS. Read_PS_By_Resident2 or Read_PS_BY_DOG_ID refill them whenever the client
    ''' or contract changes, so a stored cmbPS index is only valid until the next refill.
    ''' </summary>
    Private DS_PS As DataSet = New DataSet
    ''' <summary>
    ''' Rows behind cmbDogovor, filled by Read_DOGOVORS_BY_RESIDENT_ID2 when a real client is
    ''' chosen. cmbPS_SelectedIndexChanged scans these rows to find the contract that belongs to a
    ''' chosen PS.
    ''' </summary>
    Private DS_DOGOVOR As DataSet = New DataSet


    ''' <summary>
    ''' Builds the client list with "&lt; все &gt;" first and selects it, which also resets the
    ''' contract and PS lists through the change handler. It then disables Run for auditors.
    ''' </summary>
    Private Sub FrmRaspredAll_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '----------------------------------------------------------------------------------------------------------
        '   Заполняет компоненты формы
        '----------------------------------------------------------------------------------------------------------
        'Residents
        cmbResidents.Items.Clear()
        ' The placeholder must go in before Read_Residents adds the real clients; otherwise the
        ' index-minus-one mapping to DS_Residents rows breaks.
        cmbResidents.Items.Add("< все >")
        ' Clearing first means a reopened or reloaded form does not keep stale rows that would
        ' shift the mapping.
        DS_Residents.Clear()
        ' A nonzero return means the client list could not be read. The combo box is emptied and
        ' the rest of Load is skipped, including the auditor check below.
        If Read_Residents(cmbResidents, DS_Residents, True, -1) <> 0 Then
            cmbResidents.Items.Clear()
            Exit Sub
        End If
        ' Moving from no selection to index 0 raises cmbResidents_SelectedIndexChanged. Its "all"
        ' branch refills cmbDogovor and cmbPS with just "< все >", so the two SelectedIndex = 0
        ' assignments below have an item to select.
        cmbResidents.SelectedIndex = 0
        ' With "< все >" selected there is no real contract to search, so the search button starts
        ' disabled; the client handler enables it once a client with contracts is picked.
        btnFindDogovor.Enabled = False
        'PS
        btnFindPS.Enabled = False
        'DOGOVOR
        cmbDogovor.SelectedIndex = 0
        'PS
        cmbPS.SelectedIndex = 0

        '----------------------------------------------------------------------------------------------------------
        'если пользак - АУДИТОР, то блокируем возможность длостать секлектом всю таблицу распредов
        '----------------------------------------------------------------------------------------------------------
        If Current.User.IsAUDIT Then

            ' Only Run is blocked here. The filters stay usable, but an auditor cannot start a run
            ' over the whole allocation table.
            BtnRun.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Checks the input before Run. It returns False after a beep and a warning if cmbDogovor has
    ''' no items or if none of the four checkboxes is ticked, and True otherwise.
    ''' </summary>
    Private Function Check() As Boolean
        '
        Check = False
        '
        If cmbDogovor.Items.Count < 1 Then
            ' cmbDogovor ends up empty only when a contract read failed or the chosen client's
            ' RESIDENT_ID is not positive, because the handlers clear it in those cases.
            Beep()
            MsgBox("Отсутствует информация для распределения.", MsgBoxStyle.Exclamation + MsgBoxStyle.ApplicationModal, Me.Text) : Exit Function
        End If
        ' At least one of the four operation kinds must be ticked, because btnRun_Click calls only
        ' the procedures whose checkbox is checked.
        If ChkImport_Tov.Checked = False And ChkExport_Tov.Checked = False And ChkImport_Usl.Checked = False And ChkExport_Usl.Checked = False Then
            Beep()
            MsgBox("Выберите тип информации для распределения.", MsgBoxStyle.Exclamation + MsgBoxStyle.ApplicationModal, Me.Text) : Exit Function
        End If
        '
        Check = True
        '
    End Function

    ''' <summary>
    ''' Runs RASPRED_IMPORT_TOV for the current filters and returns True only when the procedure
    ''' reports RC 0. Every known error code, any unknown code and any exception shows a message and
    ''' leaves the result False. The other three Raspred_ functions follow the same steps with their
    ''' own procedure name and message label.
    ''' </summary>
    Private Function Raspred_IMPORT_TOV() As Boolean
        '
        Dim DS_RC As DataSet = New DataSet
        ' RC starts at 0, but it is always overwritten from the result set before it is tested.
        Dim RC As Integer = 0
        '
        Dim RESIDENT_ID, PS_ID, DOG_ID As String
        '
        If cmbResidents.SelectedIndex > 0 Then
            ' Combo index minus one gives the data row. For example, cmbResidents.SelectedIndex 3
            ' reads RESIDENT_ID from row 2. Index 0 ("< все >") takes the Else branch and sets the
            ' "NULL" marker.
            RESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString
        Else : RESIDENT_ID = "NULL"
        End If
        If cmbPS.SelectedIndex > 0 Then
            PS_ID = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1).Item("PS_ID").ToString
        Else
        End If
        If cmbDogovor.SelectedIndex > 0 Then
            ' Same offset for contracts. "NULL" stands for "< все >" and is turned into a database
            ' null when the parameter is added.
            DOG_ID = DS_DOGOVOR.Tables(0).Rows(cmbDogovor.SelectedIndex - 1).Item("DOG_ID").ToString
        Else : DOG_ID = "NULL"
        End If
        '
        '----------------------------------------------------------------------------------------------------------
        '
        Raspred_IMPORT_TOV = False
        Try
            ' The EXECUTE text binds each procedure argument to an ADO.NET parameter and passes
            ' @RC as the literal 0. The code reads the result code from a column named RC in the
            ' returned rows, not from an output parameter.
            Dim ad = New SqlClient.SqlDataAdapter( _
            "EXECUTE RASPRED_IMPORT_TOV " _
            & " @BANK_ID      = @P_BANK_ID" _
            & ",  @RESIDENT_ID  = @P_RESIDENT_ID" _
            & ",  @DOG_ID       = @P_DOG_ID" _
            & ",  @UID	        = @P_UID" _
            & ", @NSET         = @P_NSET" _
            & ",  @RC           = 0" _
            , gConString)
            ad.SelectCommand.Parameters.AddWithValue("@P_BANK_ID", gBANK_ID.ToString)
            ' The "NULL" marker string becomes DBNull.Value, so the procedure gets SQL NULL for
            ' "all clients" rather than the text NULL. CObj gives both branches of If a common
            ' Object type.
            ad.SelectCommand.Parameters.AddWithValue("@P_RESIDENT_ID", If(RESIDENT_ID = "NULL", CObj(DBNull.Value), RESIDENT_ID))
            ' Same conversion for the contract filter: "< все >" sends SQL NULL, and a real
            ' contract sends its DOG_ID as text.
            ad.SelectCommand.Parameters.AddWithValue("@P_DOG_ID", If(DOG_ID = "NULL", CObj(DBNull.Value), DOG_ID))
            ad.SelectCommand.Parameters.AddWithValue("@P_UID", Current.User.UID)
            ' Bank id and NSET are sent as strings, while UID is passed as it comes from
            ' Current.User.
            ad.SelectCommand.Parameters.AddWithValue("@P_NSET", gUserNSet.ToString)

            DS_RC.Clear()
            ' Bulk allocation can run long, so the configured gCommandTimeout replaces the default
            ' command timeout.
            ad.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            ' Fill runs the procedure and loads every result set it returns into DS_RC as separate
            ' tables.
            ad.Fill(DS_RC)
            ' Only the last table's first row is read. If the procedure returns three result sets,
            ' Tables(2) holds RC. A missing table, row or RC column throws, and the Catch block
            ' handles it.
            RC = Convert.ToInt32(DS_RC.Tables(DS_RC.Tables.Count - 1).Rows(0).Item("RC"))
            Select Case RC
                ' Each known nonzero code shows a specific message naming the goods-import run and
                ' exits. Because the return value was set to False before the Try, every Exit
                ' Function here reports failure to btnRun_Click.
                Case 10 'Платеж не найден
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. Платеж не найден.", Me.Text)
                    Exit Function
                Case 11 'Не определен Контракт, на который ссылается Платеж.
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. Не определен Контракт, на который ссылается Платеж.", Me.Text)
                    Exit Function
                Case 20 'ПД не найден
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. ПД не найден.", Me.Text)
                    Exit Function
                Case 22 'Не определен Контракт, на который ссылается ПД.
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. Не определен Контракт, на который ссылается ПД.", Me.Text)
                    Exit Function
                Case 30 'Недопустимая сумма распределения
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. Недопустимая сумма распределения.", Me.Text)
                    Exit Function
                Case 31 'Сумма распределения превышает остаток на Платеже
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. Сумма распределения превышает остаток на Платеже.", Me.Text)
                    Exit Function
                Case 32 'Сумма распределения превышает остаток на ПД
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. Сумма распределения превышает остаток на ПД.", Me.Text)
                    Exit Function
                Case 40 'КВЦК ПД отличен от КВЦК Платежа.
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. КВЦК ПД отличен от КВЦК Платежа.", Me.Text)
                    Exit Function
                Case 41 'Контракт ПД отличен от Контракта Платежа.
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. Контракт ПД отличен от Контракта Платежа.", Me.Text)
                    Exit Function
                Case 45 'КВЦК распределения отличен от КВЦК Платежа.
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. КВЦК распределения отличен от КВЦК Платежа.", Me.Text)
                    Exit Function
                Case 50 'Платеж не может быть распределен на ПД
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. По направлению, коду виду валютной операции и детализации кода Платеж не может быть распределен на ПД.", Me.Text)
                    Exit Function
                Case 51 'ПД не может быть распределен на Платеж
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. По коду вида документа и детализации кода ПД не может быть распределен на Платеж.", Me.Text)
                    Exit Function
                Case 52 'Раценка платежного документа не найдена
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. Направление, код валютной операции и детализация кода Платежа не соотвествуют коду вида документа и детализации кода ПД.", Me.Text)
                    Exit Function
                Case 60 'Ошибка при распределении
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. Ошибка при распределении.", Me.Text)
                    Exit Function
                Case 70 'Нарушение баланса по Платежу
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. Нарушение баланса по Платежу.", Me.Text)
                    Exit Function
                Case 75 'Нарушение баланса по ПД
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. Нарушение баланса по ПД.", Me.Text)
                    Exit Function
                Case 90
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт товаров)." _
                    & vbCrLf & "Распределение не выполнено." _
                    & vbCrLf & "Платеж закрыт для редактирования.", Me.Text)
                    Exit Function
                Case 95
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт товаров)." _
                    & vbCrLf & "Распределение не выполнено." _
                    & vbCrLf & "ПД закрыт для редактирования.", Me.Text)
                    Exit Function
                Case 100
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. Ошибка регистрации события.", Me.Text)
                    Exit Function
                ' RC 0 leaves the Select without action, so control reaches the final assignment
                ' and the function returns True.
                Case 0 'OK...
                   
                ' Any code not listed, for example 12, gets a message for the programmer that
                ' includes the raw value, and the run counts as failed.
                Case Else
                    MsgError("Необработанный код возврата процедуры RASPRED_IMPORT_TOV: " & RC.ToString, "Сообщение для программиста")
                    Exit Function
            End Select
            '
        Catch ex As Exception
            ' Covers connection and timeout errors as well as a result without an RC row, and
            ' shows the exception text. The function still returns False.
            MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт товаров):" & vbCrLf & ex.Message.ToString, "Сообщение об ошибке")
            Exit Function
        Finally
            ' Finally runs on every path, including each Exit Function inside the Try and the
            ' Catch, so gConString.Close is called after every attempt.
            gConString.Close()
        End Try
        '
        Raspred_IMPORT_TOV = True
        '
    End Function

    ''' <summary>
    ''' Same steps as Raspred_IMPORT_TOV, but it calls RASPRED_EXPORT_TOV and labels every message
    ''' as goods export. It returns True only for RC 0.
    ''' </summary>
    Private Function Raspred_EXPORT_TOV() As Boolean
        '
        Dim DS_RC As DataSet = New DataSet
        Dim RC As Integer = 0
        '
        Dim RESIDENT_ID, PS_ID, DOG_ID As String
        '
        If cmbResidents.SelectedIndex > 0 Then
            ' Client index minus one selects the DS_Residents row, and "< все >" yields the "NULL"
            ' marker.
            RESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString
        Else : RESIDENT_ID = "NULL"
        End If
        If cmbPS.SelectedIndex > 0 Then
            PS_ID = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1).Item("PS_ID").ToString
        Else
        End If
        If cmbDogovor.SelectedIndex > 0 Then
            ' Contract index minus one selects the DS_DOGOVOR row, and index 0 yields "NULL".
            DOG_ID = DS_DOGOVOR.Tables(0).Rows(cmbDogovor.SelectedIndex - 1).Item("DOG_ID").ToString
        Else : DOG_ID = "NULL"
        End If
        '
        '----------------------------------------------------------------------------------------------------------
        '
        Raspred_EXPORT_TOV = False
        Try
            ' The argument list is identical to the goods-import call; only the procedure name
            ' differs.
            Dim ad = New SqlClient.SqlDataAdapter( _
            "EXECUTE RASPRED_EXPORT_TOV " _
            & " @BANK_ID      = @P_BANK_ID" _
            & ",  @RESIDENT_ID  = @P_RESIDENT_ID" _
            & ",  @DOG_ID       = @P_DOG_ID" _
            & ",  @UID	        = @P_UID" _
            & ", @NSET         = @P_NSET" _
            & ",  @RC           = 0" _
            , gConString)
            ad.SelectCommand.Parameters.AddWithValue("@P_BANK_ID", gBANK_ID.ToString)
            ' The "NULL" marker becomes DBNull.Value so the procedure receives SQL NULL for "all
            ' clients".
            ad.SelectCommand.Parameters.AddWithValue("@P_RESIDENT_ID", If(RESIDENT_ID = "NULL", CObj(DBNull.Value), RESIDENT_ID))
            ad.SelectCommand.Parameters.AddWithValue("@P_DOG_ID", If(DOG_ID = "NULL", CObj(DBNull.Value), DOG_ID))
            ad.SelectCommand.Parameters.AddWithValue("@P_UID", Current.User.UID)
            ad.SelectCommand.Parameters.AddWithValue("@P_NSET", gUserNSet.ToString)

            DS_RC.Clear()
            ad.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            ad.Fill(DS_RC)
            ' RC comes from the first row of the last result table, as in the goods-import
            ' function.
            RC = Convert.ToInt32(DS_RC.Tables(DS_RC.Tables.Count - 1).Rows(0).Item("RC"))
            Select Case RC
                ' Error codes and their texts match the goods-import list, with "(Экспорт
                ' товаров)" in the heading; each one exits with the result still False.
                Case 10 'Платеж не найден
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. Платеж не найден.", Me.Text)
                    Exit Function
                Case 11 'Не определен Контракт, на который ссылается Платеж.
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. Не определен Контракт, на который ссылается Платеж.", Me.Text)
                    Exit Function
                Case 20 'ПД не найден
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. ПД не найден.", Me.Text)
                    Exit Function
                Case 22 'Не определен Контракт, на который ссылается ПД.
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. Не определен Контракт, на который ссылается ПД.", Me.Text)
                    Exit Function
                Case 30 'Недопустимая сумма распределения
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. Недопустимая сумма распределения.", Me.Text)
                    Exit Function
                Case 31 'Сумма распределения превышает остаток на Платеже
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. Сумма распределения превышает остаток на Платеже.", Me.Text)
                    Exit Function
                Case 32 'Сумма распределения превышает остаток на ПД
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. Сумма распределения превышает остаток на ПД.", Me.Text)
                    Exit Function
                Case 40 'КВЦК ПД отличен от КВЦК Платежа.
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. КВЦК ПД отличен от КВЦК Платежа.", Me.Text)
                    Exit Function
                Case 41 'Контракт ПД отличен от Контракта Платежа.
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. Контракт ПД отличен от Контракта Платежа.", Me.Text)
                    Exit Function
                Case 45 'КВЦК распределения отличен от КВЦК Платежа.
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. КВЦК распределения отличен от КВЦК Платежа.", Me.Text)
                    Exit Function
                Case 50 'Платеж не может быть распределен на ПД
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. По направлению, коду виду валютной операции и детализации кода Платеж не может быть распределен на ПД.", Me.Text)
                    Exit Function
                Case 51 'ПД не может быть распределен на Платеж
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. По коду вида документа и детализации кода ПД не может быть распределен на Платеж.", Me.Text)
                    Exit Function
                Case 52 'Раценка платежного документа не найдена
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. Направление, код валютной операции и детализация кода Платежа не соотвествуют коду вида документа и детализации кода ПД.", Me.Text)
                    Exit Function
                Case 60 'Ошибка при распределении
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. Ошибка при распределении.", Me.Text)
                    Exit Function
                Case 70 'Нарушение баланса по Платежу
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. Нарушение баланса по Платежу.", Me.Text)
                    Exit Function
                Case 75 'Нарушение баланса по ПД
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. Нарушение баланса по ПД.", Me.Text)
                    Exit Function
                Case 90
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт товаров)." _
                    & vbCrLf & "Распределение не выполнено." _
                    & vbCrLf & "Платеж закрыт для редактирования.", Me.Text)
                    Exit Function
                Case 95
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт товаров)." _
                    & vbCrLf & "Распределение не выполнено." _
                    & vbCrLf & "ПД закрыт для редактирования.", Me.Text)
                    Exit Function
                Case 100
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт товаров)." _
                    & vbCrLf & "Распределение не выполнено. Ошибка регистрации события.", Me.Text)
                    Exit Function
                ' Only RC 0 falls through to the True result.
                Case 0 'OK...

                ' Unlisted codes are reported with their raw value for the programmer.
                Case Else
                    MsgError("Необработанный код возврата процедуры RASPRED_EXPORT_TOV: " & RC.ToString, "Сообщение для программиста")
                    Exit Function
            End Select
            '
        Catch ex As Exception
            ' Any exception, including a missing RC column, is shown with its message and the
            ' result stays False.
            MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт товаров):" & vbCrLf & ex.Message.ToString, "Сообщение об ошибке")
            Exit Function
        Finally
            ' The connection is closed on success, on every error exit and after an exception.
            gConString.Close()
        End Try
        '
        Raspred_EXPORT_TOV = True
        '
    End Function

    ''' <summary>
    ''' Same steps again for RASPRED_IMPORT_USL, the services-import variant, with "(Импорт услуг)"
    ''' in every message.
    ''' </summary>
    Private Function Raspred_IMPORT_USL() As Boolean
        '
        Dim DS_RC As DataSet = New DataSet
        Dim RC As Integer = 0
        '
        Dim RESIDENT_ID, PS_ID, DOG_ID As String
        '
        If cmbResidents.SelectedIndex > 0 Then
            ' Client filter: index minus one gives the row, and index 0 gives "NULL".
            RESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString
        Else : RESIDENT_ID = "NULL"
        End If
        If cmbPS.SelectedIndex > 0 Then
            PS_ID = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1).Item("PS_ID").ToString
        Else
        End If
        If cmbDogovor.SelectedIndex > 0 Then
            ' Contract filter: index minus one gives the row, and index 0 gives "NULL".
            DOG_ID = DS_DOGOVOR.Tables(0).Rows(cmbDogovor.SelectedIndex - 1).Item("DOG_ID").ToString
        Else : DOG_ID = "NULL"
        End If
        '
        '----------------------------------------------------------------------------------------------------------
        '
        Raspred_IMPORT_USL = False
        Try
            ' The argument list matches the other three procedures.
            Dim ad = New SqlClient.SqlDataAdapter( _
            "EXECUTE RASPRED_IMPORT_USL " _
            & " @BANK_ID      = @P_BANK_ID" _
            & ",  @RESIDENT_ID  = @P_RESIDENT_ID" _
            & ",  @DOG_ID       = @P_DOG_ID" _
            & ",  @UID	        = @P_UID" _
            & ", @NSET         = @P_NSET" _
            & ",  @RC           = 0" _
            , gConString)
            ad.SelectCommand.Parameters.AddWithValue("@P_BANK_ID", gBANK_ID.ToString)
            ad.SelectCommand.Parameters.AddWithValue("@P_RESIDENT_ID", If(RESIDENT_ID = "NULL", CObj(DBNull.Value), RESIDENT_ID))
            ' "NULL" becomes DBNull.Value, so "< все >" sends SQL NULL.
            ad.SelectCommand.Parameters.AddWithValue("@P_DOG_ID", If(DOG_ID = "NULL", CObj(DBNull.Value), DOG_ID))
            ad.SelectCommand.Parameters.AddWithValue("@P_UID", Current.User.UID)
            ad.SelectCommand.Parameters.AddWithValue("@P_NSET", gUserNSet.ToString)

            DS_RC.Clear()
            ad.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            ad.Fill(DS_RC)
            ' RC is read from the first row of the last returned table.
            RC = Convert.ToInt32(DS_RC.Tables(DS_RC.Tables.Count - 1).Rows(0).Item("RC"))
            Select Case RC
                ' Known codes show the shared error texts with the services-import heading and
                ' exit with False.
                Case 10 'Платеж не найден
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. Платеж не найден.", Me.Text)
                    Exit Function
                Case 11 'Не определен Контракт, на который ссылается Платеж.
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. Не определен Контракт, на который ссылается Платеж.", Me.Text)
                    Exit Function
                Case 20 'ПД не найден
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. ПД не найден.", Me.Text)
                    Exit Function
                Case 22 'Не определен Контракт, на который ссылается ПД.
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. Не определен Контракт, на который ссылается ПД.", Me.Text)
                    Exit Function
                Case 30 'Недопустимая сумма распределения
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. Недопустимая сумма распределения.", Me.Text)
                    Exit Function
                Case 31 'Сумма распределения превышает остаток на Платеже
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. Сумма распределения превышает остаток на Платеже.", Me.Text)
                    Exit Function
                Case 32 'Сумма распределения превышает остаток на ПД
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. Сумма распределения превышает остаток на ПД.", Me.Text)
                    Exit Function
                Case 40 'КВЦК ПД отличен от КВЦК Платежа.
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. КВЦК ПД отличен от КВЦК Платежа.", Me.Text)
                    Exit Function
                Case 41 'Контракт ПД отличен от Контракта Платежа.
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. Контракт ПД отличен от Контракта Платежа.", Me.Text)
                    Exit Function
                Case 45 'КВЦК распределения отличен от КВЦК Платежа.
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. КВЦК распределения отличен от КВЦК Платежа.", Me.Text)
                    Exit Function
                Case 50 'Платеж не может быть распределен на ПД
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. По направлению, коду виду валютной операции и детализации кода Платеж не может быть распределен на ПД.", Me.Text)
                    Exit Function
                Case 51 'ПД не может быть распределен на Платеж
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. По коду вида документа и детализации кода ПД не может быть распределен на Платеж.", Me.Text)
                    Exit Function
                Case 52 'Раценка платежного документа не найдена
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. Направление, код валютной операции и детализация кода Платежа не соотвествуют коду вида документа и детализации кода ПД.", Me.Text)
                    Exit Function
                Case 60 'Ошибка при распределении
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. Ошибка при распределении.", Me.Text)
                    Exit Function
                Case 70 'Нарушение баланса по Платежу
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. Нарушение баланса по Платежу.", Me.Text)
                    Exit Function
                Case 75 'Нарушение баланса по ПД
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. Нарушение баланса по ПД.", Me.Text)
                    Exit Function
                Case 90
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт услуг)." _
                    & vbCrLf & "Распределение не выполнено." _
                    & vbCrLf & "Платеж закрыт для редактирования.", Me.Text)
                    Exit Function
                Case 95
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт услуг)." _
                    & vbCrLf & "Распределение не выполнено." _
                    & vbCrLf & "ПД закрыт для редактирования.", Me.Text)
                    Exit Function
                Case 100
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. Ошибка регистрации события.", Me.Text)
                    Exit Function
                ' RC 0 is the only success path.
                Case 0 'OK...

                ' Unknown codes are passed on to the programmer with their value.
                Case Else
                    MsgError("Необработанный код возврата процедуры RASPRED_IMPORT_USL: " & RC.ToString, "Сообщение для программиста")
                    Exit Function
            End Select
            '
        Catch ex As Exception
            MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Импорт услуг):" & vbCrLf & ex.Message.ToString, "Сообщение об ошибке")
            Exit Function
        Finally
            ' The connection is closed on every path out of the Try.
            gConString.Close()
        End Try
        '
        Raspred_IMPORT_USL = True
        '
    End Function

    ''' <summary>
    ''' Same steps for RASPRED_EXPORT_USL, the services-export variant, with "(Экспорт услуг)" in
    ''' every message.
    ''' </summary>
    Private Function Raspred_EXPORT_USL() As Boolean
        '
        Dim DS_RC As DataSet = New DataSet
        Dim RC As Integer = 0
        '
        Dim RESIDENT_ID, PS_ID, DOG_ID As String
        '
        If cmbResidents.SelectedIndex > 0 Then
            ' Client filter: index minus one gives the row, and index 0 gives "NULL".
            RESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString
        Else : RESIDENT_ID = "NULL"
        End If
        If cmbPS.SelectedIndex > 0 Then
            PS_ID = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1).Item("PS_ID").ToString
        Else
        End If
        If cmbDogovor.SelectedIndex > 0 Then
            ' Contract filter: index minus one gives the row, and index 0 gives "NULL".
            DOG_ID = DS_DOGOVOR.Tables(0).Rows(cmbDogovor.SelectedIndex - 1).Item("DOG_ID").ToString
        Else : DOG_ID = "NULL"
        End If
        '
        '----------------------------------------------------------------------------------------------------------
        '
        Raspred_EXPORT_USL = False
        Try
            ' The argument list matches the other three procedures.
            Dim ad = New SqlClient.SqlDataAdapter( _
            "EXECUTE RASPRED_EXPORT_USL " _
            & " @BANK_ID      = @P_BANK_ID" _
            & ",  @RESIDENT_ID  = @P_RESIDENT_ID" _
            & ",  @DOG_ID       = @P_DOG_ID" _
            & ",  @UID	        = @P_UID" _
            & ", @NSET         = @P_NSET" _
            & ",  @RC           = 0" _
            , gConString)
            ad.SelectCommand.Parameters.AddWithValue("@P_BANK_ID", gBANK_ID.ToString)
            ad.SelectCommand.Parameters.AddWithValue("@P_RESIDENT_ID", If(RESIDENT_ID = "NULL", CObj(DBNull.Value), RESIDENT_ID))
            ' DBNull.Value replaces the "NULL" marker for the contract filter.
            ad.SelectCommand.Parameters.AddWithValue("@P_DOG_ID", If(DOG_ID = "NULL", CObj(DBNull.Value), DOG_ID))
            ad.SelectCommand.Parameters.AddWithValue("@P_UID", Current.User.UID)
            ad.SelectCommand.Parameters.AddWithValue("@P_NSET", gUserNSet.ToString)

            DS_RC.Clear()
            ad.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            ad.Fill(DS_RC)
            ' RC is read from the first row of the last returned table.
            RC = Convert.ToInt32(DS_RC.Tables(DS_RC.Tables.Count - 1).Rows(0).Item("RC"))
            Select Case RC
                ' Known codes show the shared error texts with the services-export heading and
                ' exit with False.
                Case 10 'Платеж не найден
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. Платеж не найден.", Me.Text)
                    Exit Function
                Case 11 'Не определен Контракт, на который ссылается Платеж.
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. Не определен Контракт, на который ссылается Платеж.", Me.Text)
                    Exit Function
                Case 20 'ПД не найден
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. ПД не найден.", Me.Text)
                    Exit Function
                Case 22 'Не определен Контракт, на который ссылается ПД.
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. Не определен Контракт, на который ссылается ПД.", Me.Text)
                    Exit Function
                Case 30 'Недопустимая сумма распределения
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. Недопустимая сумма распределения.", Me.Text)
                    Exit Function
                Case 31 'Сумма распределения превышает остаток на Платеже
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. Сумма распределения превышает остаток на Платеже.", Me.Text)
                    Exit Function
                Case 32 'Сумма распределения превышает остаток на ПД
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. Сумма распределения превышает остаток на ПД.", Me.Text)
                    Exit Function
                Case 40 'КВЦК ПД отличен от КВЦК Платежа.
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. КВЦК ПД отличен от КВЦК Платежа.", Me.Text)
                    Exit Function
                Case 41 'Контракт ПД отличен от Контракта Платежа.
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. Контракт ПД отличен от Контракта Платежа.", Me.Text)
                    Exit Function
                Case 45 'КВЦК распределения отличен от КВЦК Платежа.
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. КВЦК распределения отличен от КВЦК Платежа.", Me.Text)
                    Exit Function
                Case 50 'Платеж не может быть распределен на ПД
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. По направлению, коду виду валютной операции и детализации кода Платеж не может быть распределен на ПД.", Me.Text)
                    Exit Function
                Case 51 'ПД не может быть распределен на Платеж
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. По коду вида документа и детализации кода ПД не может быть распределен на Платеж.", Me.Text)
                    Exit Function
                Case 52 'Раценка платежного документа не найдена
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. Направление, код валютной операции и детализация кода Платежа не соотвествуют коду вида документа и детализации кода ПД.", Me.Text)
                    Exit Function
                Case 60 'Ошибка при распределении
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. Ошибка при распределении.", Me.Text)
                    Exit Function
                Case 70 'Нарушение баланса по Платежу
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. Нарушение баланса по Платежу.", Me.Text)
                    Exit Function
                Case 75 'Нарушение баланса по ПД
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. Нарушение баланса по ПД.", Me.Text)
                    Exit Function
                Case 90
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт услуг)." _
                    & vbCrLf & "Распределение не выполнено." _
                    & vbCrLf & "Платеж закрыт для редактирования.", Me.Text)
                    Exit Function
                Case 95
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт услуг)." _
                    & vbCrLf & "Распределение не выполнено." _
                    & vbCrLf & "ПД закрыт для редактирования.", Me.Text)
                    Exit Function
                Case 100
                    MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт услуг)." _
                    & vbCrLf & "Распределение не выполнено. Ошибка регистрации события.", Me.Text)
                    Exit Function
                ' RC 0 is the only success path.
                Case 0 'OK...

                ' Unknown codes are passed on to the programmer with their value.
                Case Else
                    MsgError("Необработанный код возврата процедуры RASPRED_EXPORT_USL: " & RC.ToString, "Сообщение для программиста")
                    Exit Function
            End Select
            '
        Catch ex As Exception
            MsgError("Ошибка при выполнении массового распределения ПД на Платежи (Экспорт услуг):" & vbCrLf & ex.Message.ToString, "Сообщение об ошибке")
            Exit Function
        Finally
            ' The connection is closed on every path out of the Try.
            gConString.Close()
        End Try
        '
        Raspred_EXPORT_USL = True
        '
    End Function

    ''' <summary>
    ''' Validates the input, then runs the ticked allocations in a fixed order: goods import, goods
    ''' export, services import, services export. Each success gets its own message. A failure in
    ''' one kind does not stop the next, because each call only decides whether its own success
    ''' message appears. Afterwards it refreshes the open payment and ПД documents when the run
    ''' could have touched the client shown there.
    ''' </summary>
    Private Sub btnRun_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnRun.Click
        '----------------------------------------------------------------------------------------------------------
        'проверяем, мышл ли в cmbResidents выбраны реальные клиентов
        '----------------------------------------------------------------------------------------------------------
        Dim SelectCurrClient As Boolean = False

        '
        If Check() = False Then Exit Sub
        ' The controls are disabled before the procedures run, so the filters and Run cannot be
        ' used while the runs are in progress.
        SetFormDisabled()
        ' Repaints at once so the disabled state is visible before the synchronous database calls
        ' block the UI thread.
        Me.Refresh()
        If ChkImport_Tov.Checked = True Then
            If Raspred_IMPORT_TOV() = True Then
                MsgBox("Распределение ПД на Платежи (Импорт товаров) завершено.", MsgBoxStyle.Information + MsgBoxStyle.ApplicationModal, Me.Text)
            End If
        End If
        '
        If ChkExport_Tov.Checked = True Then
            If Raspred_EXPORT_TOV() = True Then
                MsgBox("Распределение ПД на Платежи (Экспорт товаров) завершено.", MsgBoxStyle.Information + MsgBoxStyle.ApplicationModal, Me.Text)
            End If
        End If
        '
        If ChkImport_Usl.Checked = True Then
            If Raspred_IMPORT_USL() = True Then
                MsgBox("Распределение ПД на Платежи (Импорт услуг) завершено.", MsgBoxStyle.Information + MsgBoxStyle.ApplicationModal, Me.Text)
            End If
        End If
        '
        If ChkExport_Usl.Checked = True Then
            If Raspred_EXPORT_USL() = True Then
                MsgBox("Распределение ПД на Платежи (Экспорт услуг) завершено.", MsgBoxStyle.Information + MsgBoxStyle.ApplicationModal, Me.Text)
            End If
        End If
        '
        '----------------------------------------------------------------------------------------------------------
        'если в cmbResidents выбран реальный клиент, то проверяем, чтоб его ID 
        '  соответствовал ID текущего резидента в форме edit_PD_View_Zamok
        '----------------------------------------------------------------------------------------------------------
        If cmbResidents.SelectedIndex > 0 Then

            ' Compares the chosen client's RESIDENT_ID with MDI.CurrentID.RESIDENT_ID, using the
            ' same index-minus-one row lookup. CInt throws if the value cannot be converted.
            If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) = MDI.CurrentID.RESIDENT_ID Then SelectCurrClient = True
        End If

        '----------------------------------------------------------------------------------------------------------
        ' ОБНОВЛЯЕМ ОТКРЫТЫЕ ДОКУМЕНТЫ В ОКНЕ ФОРМЫ EDIT ТАБЛИЦЫ МНОГИХ ко МНОГИМ и ТАБЛИЦА ОДИН_ко_МНОГИМ
        '----------------------------------------------------------------------------------------------------------
        If cmbResidents.SelectedIndex = 0 Or SelectCurrClient = True Then ' Если выбор отфильтрован по всем клиентам

            ' Runs when the run covered all clients (index 0) or the chosen client matches
            ' MDI.CurrentID, because only then can the documents open in the MDI forms have
            ' changed. Both MDI.MDIForm.Oplata and MDI.MDIForm.PD are passed to MDI.EditDocument.
            MDI.EditDocument(MDI.MDIForm.Oplata)

            '----------------------------------------------------------------------------------------------------------
            ' Обновляем открытые документы в окнах форм таблиц ПД 
            '----------------------------------------------------------------------------------------------------------
            MDI.EditDocument(MDI.MDIForm.PD)


        End If


        '
        SetFormEnabled()
        '
    End Sub

    ''' <summary>
    ''' Disables the filter groups, the operation group and all buttons while a run is in progress.
    ''' SetFormEnabled undoes exactly this list, so the two must change together.
    ''' </summary>
    Private Sub SetFormDisabled()
        '----------------------------------------------------------------------------------------------------------
        'блокируем компоненты. на время выполнения
        '----------------------------------------------------------------------------------------------------------
        GbResidents.Enabled = False 'группа "Клиент Банка"
        ' The contract group is locked along with the client and PS groups, so none of the filters
        ' can change during a run.
        GbDogovor.Enabled = False
        GbPS.Enabled = False 'группа "Номер УК ( ПС ) Контракта"

        ' Locks the four operation checkboxes so the selection cannot change while the runs are in
        ' progress.
        GbRasp.Enabled = False
        btnSelectAll.Enabled = False
        btnClear.Enabled = False
        BtnRun.Enabled = False
        ' Close is disabled too, so the form cannot be closed in the middle of a run.
        btnClose.Enabled = False
        '
    End Sub

    ''' <summary>
    ''' Mirror of SetFormDisabled, called at the end of btnRun_Click. It sets BtnRun.Enabled to True
    ''' unconditionally, independent of the auditor check made in Load.
    ''' </summary>
    Private Sub SetFormEnabled()
        '----------------------------------------------------------------------------------------------------------
        'разблокируем компоненты. на время выполнения
        '----------------------------------------------------------------------------------------------------------
        GbResidents.Enabled = True 'группа "Клиент Банка"
        GbDogovor.Enabled = True
        GbPS.Enabled = True 'группа "Номер УК ( ПС ) Контракта"

        GbRasp.Enabled = True
        btnSelectAll.Enabled = True
        btnClear.Enabled = True
        BtnRun.Enabled = True
        btnClose.Enabled = True
        '
    End Sub

    ''' <summary>
    ''' Closes the form; the datasets live only as long as the form does.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' Rebuilds cmbDogovor and cmbPS for the chosen client and enables each search button only when
    ''' its list has at least one real entry. Choosing "&lt; All &gt;" resets both lists to the
    ''' placeholder alone. A read failure leaves that combo box empty, which later makes Check
    ''' reject Run.
    ''' </summary>
    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged
        '----------------------------------------------------------------------------------------------------------
        'При выборе резидента заполняются 
        'cmbDogovor.Items
        'cmbPS.Items
        '----------------------------------------------------------------------------------------------------------
        Dim RESIDENT_ID As Integer
        Dim RC As Integer
        '
        If cmbResidents.SelectedIndex = 0 Then
            ' The "all clients" branch: both lists get just the placeholder, and both search
            ' buttons are disabled.
            btnFindDogovor.Enabled = False

            btnFindPS.Enabled = False
            cmbDogovor.Items.Clear()
            cmbDogovor.Items.Add("< все >")
            ' Selecting the placeholder raises cmbDogovor_SelectedIndexChanged. With the client
            ' index at 0, that handler resets cmbPS to the placeholder as well.
            cmbDogovor.SelectedIndex = 0
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0
            Exit Sub
        End If

        ' Client index minus one gives the DS_Residents row; for example, index 1 reads row 0.
        RESIDENT_ID = CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID"))

        cmbDogovor.Items.Clear()
        cmbDogovor.Items.Add("< все >")

        ' A client row with RESIDENT_ID of 0 or less gets an empty contract list and the handler
        ' returns. cmbPS and both search buttons keep their previous state.
        If RESIDENT_ID > 0 Then
            ' The last argument is passed as the string "1". A return value of 0 means the read
            ' succeeded.
            RC = Read_DOGOVORS_BY_RESIDENT_ID2(cmbDogovor, DS_DOGOVOR, RESIDENT_ID, "1")
        Else
            cmbDogovor.Items.Clear()
            Exit Sub
        End If

        ' On failure the contract list is emptied, placeholder included. On success, selecting
        ' index 0 raises cmbDogovor_SelectedIndexChanged, which loads this client's PS list; the
        ' PS block below then rebuilds that list again.
        If RC <> 0 Then
            cmbDogovor.Items.Clear()
        Else
            cmbDogovor.SelectedIndex = 0
        End If

        ' More than one item means at least one real contract besides "< все >".
        If cmbDogovor.Items.Count > 1 Then
            btnFindDogovor.Enabled = True
        Else
            btnFindDogovor.Enabled = False
        End If

        cmbPS.Items.Clear()
        cmbPS.Items.Add("< все >")
        ' Loads all PS entries of the client into cmbPS and DS_PS; the numeric 1 is passed as it
        ' stands.
        RC = Read_PS_By_Resident2(cmbPS, DS_PS, RESIDENT_ID, 1)
        ' Read failure empties cmbPS. On success, index 0 ("< все >") is selected.
        If RC <> 0 Then
            cmbPS.Items.Clear()
        Else
            cmbPS.SelectedIndex = 0
        End If
        ' The PS search button is enabled only when a real PS exists beyond the placeholder.
        If cmbPS.Items.Count > 1 Then
            btnFindPS.Enabled = True
        Else
            btnFindPS.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' When a real PS is picked while the contract filter is still "&lt; все &gt;", it selects the
    ''' contract that PS belongs to. It finds that contract by scanning DS_DOGOVOR for the DOG_ID
    ''' returned by Read_DOG_ID_by_PS_ID.
    ''' </summary>
    Private Sub cmbPS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPS.SelectedIndexChanged
        '----------------------------------------------------------------------------------------------------------
        'При выборе ЛС автоматически проставляется Номер договора
        '----------------------------------------------------------------------------------------------------------
        Dim ID As String
        Dim i As Integer
        Dim TMP As String
        '
        If cmbPS.SelectedIndex <= 0 Then Exit Sub
        ' When a contract is already chosen, the PS list was built from that contract, so nothing
        ' needs to be derived.
        If cmbDogovor.SelectedIndex <> 0 Then Exit Sub
        '
        TMP = cmbPS.Text.Trim
        '
        ID = Read_DOG_ID_by_PS_ID(CInt(DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1).Item("RESIDENT_ID")), CInt(DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1).Item("PS_ID")))
        For i = 0 To DS_DOGOVOR.Tables(0).Rows.Count - 1
            ' Compares the row's DOG_ID with the returned ID string. If the match is row 2, the
            ' contract combo moves to index 3 to account for the placeholder.
            If DS_DOGOVOR.Tables(0).Rows(i).Item("DOG_ID") = ID Then
                ' Changing the contract raises cmbDogovor_SelectedIndexChanged. That handler
                ' rebuilds cmbPS for the contract and resets it to "< все >", which is why the
                ' saved text is written back on the next line.
                cmbDogovor.SelectedIndex = i + 1
                ' Writes back the PS text captured before the contract changed, since the rebuild
                ' just reset cmbPS to "< все >".
                cmbPS.Text = TMP
                Exit Sub
            End If
        Next
    End Sub


    ''' <summary>
    ''' Keeps cmbPS in step with the contract filter. A real contract loads only its PS entries,
    ''' "&lt; все &gt;" loads every PS of the client, and with no real client cmbPS holds only the
    ''' placeholder. It then enables the PS search button only when a real PS is listed.
    ''' </summary>
    Private Sub cmbDogovor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDogovor.SelectedIndexChanged
        '----------------------------------------------------------------------------------------------------------
        'При выборе резидента автоматически проставляется номер ЛС
        '----------------------------------------------------------------------------------------------------------
        Dim RC As Integer
        '
        If cmbResidents.SelectedIndex > 0 Then
            If cmbDogovor.SelectedIndex > 0 Then
                cmbPS.Items.Clear()
                cmbPS.Items.Add("< все >")
                cmbPS.SelectedIndex = 0
                ' Both RESIDENT_ID and DOG_ID, taken with the index-minus-one offset, must be
                ' positive. Otherwise cmbPS is left empty and the handler returns before the
                ' button update at the end.
                If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) > 0 And CInt(DS_DOGOVOR.Tables(0).Rows(cmbDogovor.SelectedIndex - 1).Item("DOG_ID")) > 0 Then
                    ' Fills cmbPS and DS_PS with the PS entries of this client and contract; a
                    ' return value of 0 means success.
                    RC = Read_PS_BY_DOG_ID(cmbPS, DS_PS, CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")), CInt(DS_DOGOVOR.Tables(0).Rows(cmbDogovor.SelectedIndex - 1).Item("DOG_ID")))
                Else : cmbPS.Items.Clear() : Exit Sub
                End If
                ' On success "< All >" is selected. On failure cmbPS is emptied, so no row lookups
                ' into DS_PS can happen.
                If RC = 0 Then
                    cmbPS.SelectedIndex = 0
                Else
                    cmbPS.Items.Clear()
                End If
            Else
                ' The contract filter is "< All >", so the PS list is rebuilt from every PS of the
                ' client.
                cmbPS.Items.Clear()
                cmbPS.Items.Add("< все >")
                cmbPS.SelectedIndex = 0
                ' A non-positive RESIDENT_ID leaves cmbPS empty and skips the button update at the
                ' end.
                If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) > 0 Then
                    RC = Read_PS_By_Resident2(cmbPS, DS_PS, CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")), 1)
                Else : cmbPS.Items.Clear() : Exit Sub
                End If
                ' On success "< All >" is selected; on failure the list is emptied.
                If RC = 0 Then
                    cmbPS.SelectedIndex = 0
                Else
                    cmbPS.Items.Clear()
                End If
            End If
        Else
            ' Without a real client, the PS list holds only the placeholder.
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0
        End If
        ' The button is enabled only when at least one real PS follows the placeholder.
        If cmbPS.Items.Count > 1 Then
            btnFindPS.Enabled = True
        Else
            btnFindPS.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Delegates the search to FindInCmb. The client search passes True, True and "RESIDENT",
    ''' unlike the contract and PS searches.
    ''' </summary>
    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        '
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
        '
    End Sub

    ''' <summary>
    ''' Searches the PS list via FindInCmb with False, False and an empty string. The button is
    ''' enabled only when cmbPS has real entries.
    ''' </summary>
    Private Sub btnFindPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPS.Click
        '
        FindInCmb(cmbPS, False, False, "", Nothing)
        '
    End Sub

    ''' <summary>
    ''' Searches the contract list with the same FindInCmb arguments as the PS search.
    ''' </summary>
    Private Sub btnFindDogovor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindDogovor.Click
        '
        FindInCmb(cmbDogovor, False, False, "", Nothing)
        '
    End Sub

    ''' <summary>
    ''' Ticks all four operation kinds, so Check passes its checkbox test and Run calls all four
    ''' procedures.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        '
        ChkExport_Tov.Checked = True
        ChkExport_Usl.Checked = True
        ChkImport_Tov.Checked = True
        ChkImport_Usl.Checked = True
    End Sub

    ''' <summary>
    ''' Clears all four operation kinds; Run will then be refused by Check until one is ticked
    ''' again.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        '
        ChkExport_Tov.Checked = False
        ChkExport_Usl.Checked = False
        ChkImport_Tov.Checked = False
        ChkImport_Usl.Checked = False
    End Sub

    ''' <summary>
    ''' Enter moves focus along the chain client, contract, PS, then the four checkboxes, and back
    ''' to the client. Setting Handled stops the combo box from also processing the key.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Return Then e.Handled = True : cmbDogovor.Focus()
    End Sub

    ''' <summary>
    ''' Enter on the contract list moves focus to the PS list.
    ''' </summary>
    Private Sub cmbDogovor_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cmbDogovor.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Return Then e.Handled = True : cmbPS.Focus()
    End Sub

    ''' <summary>
    ''' Enter on the PS list moves focus to the first operation checkbox.
    ''' </summary>
    Private Sub cmbPS_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Return Then e.Handled = True : ChkImport_Tov.Focus()
    End Sub

    ''' <summary>
    ''' Enter on the goods-import checkbox moves focus to goods export rather than toggling the box.
    ''' </summary>
    Private Sub ChkImport_Tov_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ChkImport_Tov.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Return Then e.Handled = True : ChkExport_Tov.Focus()
    End Sub

    ''' <summary>
    ''' Enter on goods export moves focus to services import.
    ''' </summary>
    Private Sub ChkExport_Tov_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ChkExport_Tov.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Return Then e.Handled = True : ChkImport_Usl.Focus()
    End Sub

    ''' <summary>
    ''' Enter on services import moves focus to services export.
    ''' </summary>
    Private Sub ChkImport_Usl_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ChkImport_Usl.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Return Then e.Handled = True : ChkExport_Usl.Focus()
    End Sub

    ''' <summary>
    ''' Enter on the last checkbox wraps focus back to the client list, closing the cycle.
    ''' </summary>
    Private Sub ChkExport_Usl_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ChkExport_Usl.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Return Then e.Handled = True : cmbResidents.Focus()
    End Sub
End Class
