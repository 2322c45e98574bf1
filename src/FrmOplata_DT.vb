' Edits one goods declaration (ДТ) attached to a payment. The constructor binds the currency
' reference, then either prepares an empty Insert form or copies into the controls the grid's
' current row, its bank-supplied (CBR) fields and both lists of previous declaration numbers.
' Check validates the input, and btnSave_Click then calls AddOPLATA_DT or EditOPLATA_DT, each
' writing the declaration and its editable previous numbers in one SQL transaction. The editable
' list exists only in cmbPrevDT until saved and is changed by the add, edit, remove and move
' handlers. The exclude buttons call stored procedures that are gated by strCurSTATUS_DT and
' update it.
Imports BCCAS
Imports BCCAS.Current
Imports BCCAS.Security
Imports BCCAS.Data
''' <summary>
''' Dialog built with an Action and the caller's declarations grid. In Edit mode, and for the
''' exclude buttons, the grid's current row identifies the record, so that row must stay current
''' while the dialog is open.
''' </summary>
Public Class FrmOplata_DT

    ''' <summary>
    ''' The caller's grid. Its CurrentRow is read again at save and exclude time to get DT_ID,
    ''' rather than the id being cached once in the constructor.
    ''' </summary>
    Private ReadOnly _gridDT As GridView
    ''' <summary>
    ''' Insert or Edit. It chooses the constructor branch and which save procedure btnSave_Click
    ''' runs.
    ''' </summary>
    Private ReadOnly _userOperation As Action
    ''' <summary>
    ''' Keys of the owning resident and payment, passed with Bank.ID to every stored procedure this
    ''' form calls.
    ''' </summary>
    Private _resident_id As Integer
    Private _opl_id As Integer

    ''' <summary>
    ''' Currency code supplied by the caller. In Insert mode the same value is preselected in both
    ''' currency combos.
    ''' </summary>
    Private _valk As String


    '.....Обработка кнопок перехода строки вверх-вниз.....
    Private intSelectedIndex = -1
    ''' <summary>
    ''' Status sent by EditOPLATA_DT. While it stays at -1, the update passes DBNull instead of a
    ''' number.
    ''' </summary>
    Private intNewStatus_DT = -1
    ''' <summary>
    ''' Compared as text ("0", "8", ...) by the exclude handlers, which overwrite it after a
    ''' successful exclusion so that repeated clicks see the new state without reloading the grid.
    ''' </summary>
    Private strCurSTATUS_DT As String  '.....Хранит статус ДТ при входе на форму.....
    '.....................................................
    Private Sub ReadValw()
        ' Loads the currency reference table through the shared query helper. On an empty table
        ' the combos are left unbound and an error is shown, so Check will later reject the empty
        ' currency field.
        Dim valw = BCCAS.Security.Sql.ExecuteQuery(BCCAS.Current.Sql.NewSqlCommand("dbo.VALW_SELECT_SORT_KOD_LAT", CommandType.StoredProcedure))
        If valw.Status = ExecuteCommandStatus.Success Then
            If valw.DT.Rows.Count = 0 Then
                Message.Error("Заполните справочник кодов валют.", "")
                Return
            End If
            cmbVALK.DataSource = valw.DT
            ' Each combo gets its own copy of the table so the two bound combos do not share one
            ' binding position. The TextChanged and SelectedIndexChanged handlers keep them in
            ' step instead.
            cmbNameVALK.DataSource = valw.DT.Copy()
        Else
            Message.Error("Ошибка чтения справочника кодов валют.", valw.Error, Me.Text)
        End If

    End Sub
    ''' <summary>
    ''' Order matters here: ReadValw must bind the currency combos before the KOD_LAT lookups, and
    ''' the Edit branch must fill cmbPrevDT before DefEnabledBottonMove sets the move buttons from
    ''' its item count.
    ''' </summary>
    Public Sub New(action As Action, resident_id As Integer, opl_id As Integer, ByRef gridDT As GridView, valk As String, Optional fromOplata As Boolean = False)
        Me.InitializeComponent()

        SetLeaveEventOnTextBoxControls(Me)

        Me._userOperation = action

        Me._resident_id = resident_id
        Me._opl_id = opl_id
        Me._gridDT = gridDT
        Me._valk = valk
        Call ReadValw()
        ResetControls(Me)

        Select Case action
            Case action.Insert
                Me.Text = "Добавление сведений о декларациях на товары"
                Me.btnSave.Text = "Добавить"
                ' FirstOrDefault yields Nothing when the passed code is not in the table, which
                ' clears the selection instead of throwing. For example, valk "USD" selects the
                ' row whose KOD_LAT is "USD" in both combos.
                cmbVALK.SelectedItem = cmbVALK.Items.Cast(Of DataRowView)().FirstOrDefault(Function(r) r.Item("KOD_LAT") = valk)
                cmbNameVALK.SelectedItem = cmbNameVALK.Items.Cast(Of DataRowView)().FirstOrDefault(Function(r) r.Item("KOD_LAT") = valk)
                ' Exclusion needs a stored record and a status in strCurSTATUS_DT, and neither
                ' exists while inserting.
                btnExclude_QUERY.Enabled = False
                btnExclude_ES.Enabled = False
            Case action.Edit
                Me.Text = "Коррекция сведений о декларациях на товары"
                Me.btnSave.Text = "Сохранить"
                ' The grid's current row supplies every field below. Values are read as
                ' FormattedValue strings, so the text boxes show what the grid displays.
                Dim rowIndex = gridDT.CurrentRow.Index

                strCurSTATUS_DT = _gridDT("STATUS_DT", rowIndex).FormattedValue

                tbND.Text = gridDT("ND", rowIndex).FormattedValue
                tbG0121.Text = gridDT("G0121", rowIndex).FormattedValue
                ' The grid's code column G221 is matched against KOD_LAT in each copy of the
                ' currency table.
                cmbVALK.SelectedItem = cmbVALK.Items.Cast(Of DataRowView)().FirstOrDefault(Function(r) r.Item("KOD_LAT") = _gridDT("G221", rowIndex).FormattedValue)
                cmbNameVALK.SelectedItem = cmbNameVALK.Items.Cast(Of DataRowView)().FirstOrDefault(Function(r) r.Item("KOD_LAT") = _gridDT("G221", rowIndex).FormattedValue)

                tbG222.Text = gridDT("G222", rowIndex).FormattedValue
                tbG28221.Text = gridDT("G28221", rowIndex).FormattedValue
                tbG28212.Text = gridDT("G28212", rowIndex).FormattedValue
                tbDT_STATUS_DESCRIPTION.Text = gridDT("DT_STATUS_DESCRIPTION", rowIndex).FormattedValue

                ' Appends the editable previous numbers (PR_CBR 0) to cmbPrevDT. Clearing the
                ' selection afterwards leaves intSelectedIndex at -1, so editing an item requires
                ' clicking it first.
                FillPrevDT(resident_id, opl_id, gridDT("DT_ID", rowIndex).FormattedValue)
                cmbPrevDT.SelectedIndex = -1
                ' Edit and remove only make sense when the list has items. btnPrevDTAdd_Click and
                ' btnPrevDTRemove_Click toggle the same pair later.
                If cmbPrevDT.Items.Count = 0 Then
                    btnPrevDTEdit.Enabled = False
                    btnPrevDTRemove.Enabled = False
                Else
                    btnPrevDTEdit.Enabled = True
                    btnPrevDTRemove.Enabled = True
                End If

                ' The CBR fields below are shown for reference only; none of this form's save
                ' methods read them.
                tbND_CBR.Text = gridDT("ND_CBR", rowIndex).FormattedValue
                tbG0121_CBR.Text = gridDT("G0121_CBR", rowIndex).FormattedValue
                tbKOD_LAT_CBR.Text = gridDT("G221_CBR", rowIndex).FormattedValue
                tbNAMEV_CBR.Text = gridDT("NAMEV_CBR", rowIndex).FormattedValue
                tbG222_CBR.Text = gridDT("G222_CBR", rowIndex).FormattedValue
                tbG28221_CBR.Text = gridDT("G28221_CBR", rowIndex).FormattedValue
                tbG28212_CBR.Text = gridDT("G28212_CBR", rowIndex).FormattedValue
                ' The same query with PR_CBR 1 fills the separate bank list. Saving only deletes
                ' and reinserts PR_CBR 0 rows, so this list is never rewritten by the form.
                FillPrevDT_CBR(resident_id, opl_id, gridDT("DT_ID", rowIndex).FormattedValue)
                ' Any value other than "01", "02" or "00" leaves the description box empty.
                Dim EXIST_CBR = gridDT("EXIST_CBR", rowIndex).FormattedValue
                If EXIST_CBR = "01" Then '.....Признак 1 - информация в Банке России о ДТ имеется.....
                    tbEXIST_CBR.Text = "01 - наличие информации о ДТ в Банке России"
                ElseIf EXIST_CBR = "02" Then '.....Признак 2 - информация в Банке России о ДТ отсутствует.....
                    tbEXIST_CBR.Text = "02 - отсутствие информации о ДТ в Банке России"
                ElseIf EXIST_CBR = "00" Then '.....Признак 0 - иное.....
                    tbEXIST_CBR.Text = "00 - иное"
                Else
                    tbEXIST_CBR.Text = ""
                End If
                tbCOMMENT_CBR.Text = gridDT("COMMENT_CBR", rowIndex).FormattedValue

                tbDT_STATUS_DESCRIPTION.Text = gridDT("DT_STATUS_DESCRIPTION", rowIndex).FormattedValue
                tbREC_ID_FULL.Text = gridDT("REC_ID_FULL", rowIndex).FormattedValue
                tbFILE_NAME_QUERY.Text = gridDT("FILE_NAME_QUERY", rowIndex).FormattedValue
                tbFILE_NAME_CBR.Text = gridDT("FILE_NAME_CBR", rowIndex).FormattedValue
                tbFILE_NAME_ES.Text = gridDT("FILE_NAME_ES", rowIndex).FormattedValue
                tbFILE_NAME_ARJ.Text = gridDT("FILE_NAME_ARJ", rowIndex).FormattedValue
                tbREC_ID_FULL_ES.Text = gridDT("REC_ID_FULL_ES", rowIndex).FormattedValue
        End Select

        ' Runs in both modes. In Insert the list is empty, so both move buttons start disabled.
        DefEnabledBottonMove() '.....Обработка кнопок перехода строки вверх-вниз.....

        SetLabelsBold(Me)

        ' Wired after all controls exist, so every focusable non-button control reached through
        ' nested containers gets the Enter handler.
        AddHandlerKeyDown(Me)

        ' When the caller passes True, only the window icon changes; nothing else depends on the
        ' flag.
        If fromOplata Then Icon = My.Resources.ico_Oplata
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first. A container gets the handler itself when it is a tab
    ''' stop, and its children are visited either way.
    ''' </summary>
    Private Sub AddHandlerKeyDown(parent As Control)
        For Each cntrl As Control In parent.Controls
            If cntrl.TabStop And TypeOf cntrl IsNot Button Then
                AddHandler cntrl.KeyDown, AddressOf Control_KeyDown
            End If
            If cntrl.Controls.Count > 0 Then
                AddHandlerKeyDown(cntrl)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Turns Enter into Tab. Marking the key handled stops default processing, then focus moves to
    ''' the next tab stop, descending into containers and wrapping from the last control to the
    ''' first. Buttons are skipped so Enter still presses them.
    ''' </summary>
    Public Sub Control_KeyDown(sender As Object, e As KeyEventArgs)
        If (Not TypeOf sender Is Button) AndAlso (e.KeyCode = Keys.Return) Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), forward:=True, tabStopOnly:=True, nested:=True, wrap:=True)
        End If
    End Sub

    ''' <summary>
    ''' Validates in a fixed order and stops at the first problem. Each failing test records the
    ''' control to blame and throws; the single catch shows the message, selects that control's text
    ''' and returns False. Only a True result lets btnSave_Click save.
    ''' </summary>
    Private Function Check() As Boolean
        Dim ctrlError As Control = Nothing
        Try
            If tbND.Text.Trim.Length = 0 Then
                ctrlError = tbND
                Throw New Exception("Заполните регистрационный номер ДТ (графа ""A"" ДТ).")
            ElseIf tbND.Text.Trim.Length <> 23 Then
                ctrlError = tbND
                Throw New Exception("Регистрационный номер ДТ (графа ""A"" ДТ) должен быть 23 символа.")
            ElseIf CheckND(tbND.Text.Trim) = False Then
                ctrlError = tbND
                Throw New Exception("Некорректный формат регистрационного номера ДТ (графа ""A"" ДТ).")
            ElseIf tbG0121.Text.Trim.Length = 0 Then
                ctrlError = tbG0121
                Throw New Exception("Заполните цифровой код заявляемой таможенной процедуры (второй подраздел графы 1 ДТ).")
            ElseIf tbG0121.Text.Trim.Length <> 2 Then
                ctrlError = tbG0121
                Throw New Exception("Некорректный формат цифрового кода заявляемой таможенной процедуры (второй подраздел графы 1 ДТ)." & vbNewLine & _
                                    "Необходимо указать 2 цифры.")
            ElseIf cmbVALK.Text.Trim.Length = 0 Then
                ctrlError = cmbVALK
                Throw New Exception("Заполните буквенный код валюты цены договора (контракта), в которой определена стоимость заявленных товаров (первый подраздел графы 22 «Валюта и общая сумма по счету» ДТ), в случае декларирования наличной валюты – код перемещаемой наличной валюты.")
            ElseIf cmbNameVALK.Text.Trim.Length = 0 Then
                ctrlError = cmbVALK
                Throw New Exception("Буквенный код валюты цены договора (контракта) отсутствует в справочнике.")
            Else
                ' ctrlError is set before the amount test so that either kind of failure inside,
                ' conversion or value, points at tbG222.
                ctrlError = tbG222
                Try
                    ' CDbl throws on text that is not a number, and the inner catch replaces that
                    ' with the same message used for a non-positive value. For example, "0" and
                    ' "abc" both produce the message, while "12,50" passes when the comma is the
                    ' culture's decimal separator.
                    If CDbl(tbG222.Text) <= 0 Then
                        Throw New Exception("Некорректное значение общей стоимости товаров, полученной как сумма стоимостей," & _
                                            " указанных в графах 42 «Цена товара» основного и добавочного листов ДТ (второй подраздел графы 22 «Валюта и общая сумма по счету» ДТ), в случае декларирования наличной валюты – сумма перемещаемой наличной валюты (графа 42 «Цена товара»).")
                    End If
                Catch ex As Exception
                    Throw New Exception("Некорректное значение общей стоимости товаров, полученной как сумма стоимостей," & _
                                        " указанных в графах 42 «Цена товара» основного и добавочного листов ДТ (второй подраздел графы 22 «Валюта и общая сумма по счету» ДТ), в случае декларирования наличной валюты – сумма перемещаемой наличной валюты (графа 42 «Цена товара»).")
                End Try
                ' Only lengths are tested for the deal codes: three characters for G28221 and two
                ' for G28212. Digits themselves are not checked here.
                If tbG28221.Text.Trim.Length = 0 Then
                    ctrlError = tbG28221
                    Throw New Exception("Заполните цифровой код характера сделки (первый подраздел графы 24 «Характер сделки» ДТ).")
                ElseIf tbG28221.Text.Trim.Length <> 3 Then
                    ctrlError = tbG28221
                    Throw New Exception("Некорректный формат цифрового кода характера сделки (первый подраздел графы 24 «Характер сделки» ДТ)." & vbNewLine & _
                                        "Необходимо указать 3 цифры.")
                ElseIf tbG28212.Text.Trim.Length = 0 Then
                    ctrlError = tbG28212
                    Throw New Exception("Заполните цифровой код особенностей сделки (второй подраздел графы 24 «Характер сделки» ДТ).")
                ElseIf tbG28212.Text.Trim.Length <> 2 Then
                    ctrlError = tbG28212
                    Throw New Exception("Некорректный формат кода особенностей сделки (второй подраздел графы 24 «Характер сделки» ДТ)." & vbNewLine & _
                                        "Необходимо указать 2 цифры.")
                End If


            End If

        Catch ex As Exception
            ' An exception with an empty message still fails validation but shows no warning.
            If Not String.IsNullOrEmpty(ex.Message) Then
                Message.Warning(ex.Message, Me.Text)
            End If
            SelectTextInControl(ctrlError)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Insert closes the dialog once AddOPLATA_DT returns, whatever its result. Edit keeps the
    ''' dialog open and takes DT_ID from the grid's current row at click time.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Me.Check = False Then Exit Sub
        Select Case _userOperation
            Case Action.Insert
                AddOPLATA_DT(Me._resident_id, Me._opl_id)
                Me.Close()
            Case Else
                Dim rowIndex = _gridDT.CurrentRow.Index

                Call EditOPLATA_DT(_resident_id, _opl_id, _gridDT("DT_ID", rowIndex).FormattedValue)
        End Select
    End Sub
    ''' <summary>
    ''' Writes the declaration and then each previous number in one transaction on the shared
    ''' connection, so a failing previous-number insert also rolls back the declaration row. It
    ''' returns True only after commit; every failure is shown to the user and yields False.
    ''' </summary>
    Private Function AddOPLATA_DT(ByVal intRESIDENT_ID As Integer, ByVal intOPL_ID As Integer) As Boolean
        Dim strError As String = ""
        Dim i As Integer
        ' Stays 0 unless OPLATA_DT_INSERT returns RC 0. In that case the loop below never runs,
        ' because a non-zero RC throws first.
        Dim intDT_ID As Integer = 0  '.....Новый код ДТ, используется в добавлении предшествующих номеров ДТ.....
        Dim command As New System.Data.SqlClient.SqlCommand
        command.Connection = gConString
        command.CommandTimeout = gCommandTimeout
        command.CommandType = CommandType.StoredProcedure
        Try

            ' Opened here and closed in Finally, so the connection is closed again on every path.
            command.Connection.Open()

            command.Transaction = command.Connection.BeginTransaction()
            command.CommandText = "OPLATA_DT_INSERT"
            command.Parameters.Clear()
            With command.Parameters

                ' Входные параметры

                .AddWithValue("@BANK_ID", Bank.ID) ' ID банка
                .AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
                .AddWithValue("@OPL_ID", intOPL_ID)
                .AddWithValue("@ND", tbND.Text.Trim)
                ' Empty optional text is sent as DBNull. IIf evaluates both branches, which is
                ' harmless here because both are plain values.
                .AddWithValue("@G0121", IIf(tbG0121.Text.Trim.Length = 0, DBNull.Value, tbG0121.Text.Trim))
                .AddWithValue("@G221", IIf(cmbVALK.Text.Trim.Length = 0, DBNull.Value, cmbVALK.Text.Trim))
                ' CDec relies on Check having already accepted the amount text.
                .AddWithValue("@G222", CDec(tbG222.Text.Trim))
                .AddWithValue("@G28221", tbG28221.Text.Trim)
                .AddWithValue("@G28212", tbG28212.Text.Trim)
                ' A new record always starts in status 0, the value the exclude handlers treat as
                ' not yet included in a query.
                .AddWithValue("@STATUS_DT", 0)
                ' Выходные параметры
                .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
                .Add("@DT_ID", SqlDbType.Int).Direction = ParameterDirection.Output
                .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
            End With
            ' Выполнение
            command.ExecuteNonQuery()
            ' RC 0 means success. Otherwise ERR_MSG, when non-empty, is appended after a blank
            ' line to the thrown message.
            If command.Parameters("@RC").Value = 0 Then
                intDT_ID = command.Parameters("@DT_ID").Value
            Else
                strError = command.Parameters("@ERR_MSG").Value.ToString
                Throw New Exception("Ошибка при добавлении информации ДТ." & If(strError.Length > 0, vbNewLine & vbNewLine & strError, ""))
            End If

            '.....Добавление записей в таблицу OPLATA_DT_G40.....
            For i = 0 To cmbPrevDT.Items.Count - 1
                command.CommandText = "OPLATA_DT_G40_INSERT"
                command.Parameters.Clear()
                With command.Parameters
                    ' Входные параметры
                    .AddWithValue("@BANK_ID", Bank.ID) ' ID банка
                    .AddWithValue("@RESIDENT_ID", intRESIDENT_ID) ' ID резидента
                    .AddWithValue("@OPL_ID", intOPL_ID) ' ID выплаты
                    .AddWithValue("@DT_ID", intDT_ID)   ' ID ДТ
                    ' Each item is the string that the add or edit handler placed in the combo.
                    .AddWithValue("@ND", cmbPrevDT.Items.Item(i))
                    .AddWithValue("@PR_CBR", 0)
                    ' Выходные параметры
                    .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
                    .Add("@DT_G40_ID", SqlDbType.Int).Direction = ParameterDirection.Output
                    .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
                End With
                ' Выполнение
                command.ExecuteNonQuery()
                If Not command.Parameters("@RC").Value = 0 Then
                    strError = command.Parameters("@ERR_MSG").Value.ToString
                    Throw New Exception("Ошибка при добавлении предшествующего номера ДТ." & vbNewLine & "Информация о ДТ не добавлена." & If(strError.Length > 0, vbNewLine & vbNewLine & strError, ""))
                End If

            Next
            command.Transaction.Commit()
            Message.Information("Информация ДТ добавлена.", Me.Text)
            Return True
        Catch ex As Exception
            ' Rollback runs only when BeginTransaction succeeded; if Open fails, the transaction
            ' is still Nothing.
            If command.Transaction IsNot Nothing Then command.Transaction.Rollback()
            Message.Error("Не удалось сохранить информацию о ДТ." & vbNewLine & vbNewLine, ex, Me.Text)
            Return False
        Finally
            command.Connection.Close()
        End Try
    End Function
    ''' <summary>
    ''' Updates the declaration, deletes all its editable previous numbers and reinserts the current
    ''' list, all in one transaction. The stored list therefore ends up equal to cmbPrevDT or, on
    ''' any failure, unchanged.
    ''' </summary>
    Private Function EditOPLATA_DT(ByVal intRESIDENT_ID As Integer, ByVal intOPL_ID As Integer, ByVal intDT_ID As Integer) As Boolean
        Dim strError As String = ""
        Dim i As Integer
        Dim command As New System.Data.SqlClient.SqlCommand
        command.Connection = gConString
        command.CommandTimeout = gCommandTimeout
        command.CommandType = CommandType.StoredProcedure
        Try
            command.Connection.Open()

            command.Transaction = command.Connection.BeginTransaction()

            command.CommandText = "OPLATA_DT_UPDATE"
            command.Parameters.Clear()
            With command.Parameters

                ' Входные параметры
                .AddWithValue("@BANK_ID", Bank.ID) ' ID банка
                .AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
                .AddWithValue("@OPL_ID", intOPL_ID)
                .AddWithValue("@DT_ID", intDT_ID)
                .AddWithValue("@ND", tbND.Text.Trim)
                .AddWithValue("@G0121", IIf(tbG0121.Text.Trim.Length = 0, DBNull.Value, tbG0121.Text.Trim))
                .AddWithValue("@G221", IIf(cmbVALK.Text.Trim.Length = 0, DBNull.Value, cmbVALK.Text.Trim))
                .AddWithValue("@G222", CDec(tbG222.Text.Trim))
                .AddWithValue("@G28221", tbG28221.Text.Trim)
                .AddWithValue("@G28212", tbG28212.Text.Trim)
                .AddWithValue("@STATUS_DT", IIf(intNewStatus_DT = -1, DBNull.Value, intNewStatus_DT)) '.....Новое состояние ДТ, если состояние не измеился, то передаем null.....
                ' Выходные параметры
                .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
                .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
            End With
            ' Выполнение
            command.ExecuteNonQuery()
            If Not command.Parameters("@RC").Value = 0 Then
                strError = command.Parameters("@ERR_MSG").Value.ToString
                Throw New Exception("Ошибка при коррекции информации ДТ." & If(strError.Length > 0, vbNewLine & vbNewLine & strError, ""))
            End If

            ' Replacing the whole list avoids tracking which items were added, edited, moved or
            ' removed. PR_CBR 0 limits the delete to the editable list and leaves the bank's
            ' PR_CBR 1 rows alone.
            command.CommandText = "OPLATA_DT_G40_DELETE_ALL"
            command.Parameters.Clear()
            With command.Parameters
                ' Входные параметры
                .AddWithValue("@BANK_ID", Bank.ID) ' ID банка
                .AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
                .AddWithValue("@OPL_ID", intOPL_ID)
                .AddWithValue("@DT_ID", intDT_ID)
                .AddWithValue("@PR_CBR", 0)
                ' Выходные параметры
                .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
                .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
            End With
            ' Выполнение
            command.ExecuteNonQuery()
            If Not command.Parameters("@RC").Value = 0 Then
                strError = command.Parameters("@ERR_MSG").Value.ToString
                Throw New Exception("Ошибка при удалении предшествующих номеров ДТ." & If(strError.Length > 0, vbNewLine & vbNewLine & strError, ""))
            End If


            '.....Добавление записей в таблицу OPLATA_DT_G40.....
            For i = 0 To cmbPrevDT.Items.Count - 1
                command.CommandText = "OPLATA_DT_G40_INSERT"
                command.Parameters.Clear()
                With command.Parameters
                    ' Входные параметры
                    .AddWithValue("@BANK_ID", Bank.ID) ' ID банка
                    .AddWithValue("@RESIDENT_ID", intRESIDENT_ID) ' ID резидента
                    .AddWithValue("@OPL_ID", intOPL_ID) ' ID выплаты
                    .AddWithValue("@DT_ID", intDT_ID)   ' ID ДТ
                    .AddWithValue("@ND", cmbPrevDT.Items.Item(i))
                    .AddWithValue("@PR_CBR", 0)
                    ' Выходные параметры
                    .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
                    .Add("@DT_G40_ID", SqlDbType.Int).Direction = ParameterDirection.Output
                    .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
                End With
                ' Выполнение
                command.ExecuteNonQuery()
                If Not command.Parameters("@RC").Value = 0 Then
                    strError = command.Parameters("@ERR_MSG").Value.ToString
                    Throw New Exception("Ошибка при добавлении предшествующего номера ДТ." & vbNewLine & "Информация о ДТ не добавлена." & If(strError.Length > 0, vbNewLine & vbNewLine & strError, ""))
                End If

            Next
            command.Transaction.Commit()
            Message.Information("Информация ДТ скорректирована.", Me.Text)
            Return True
        Catch ex As Exception
            If command.Transaction IsNot Nothing Then command.Transaction.Rollback()
            Message.Error("Не удалось сохранить информацию о ДТ." & vbNewLine & vbNewLine, ex, Me.Text)
            Return False
        Finally
            command.Connection.Close()
        End Try


    End Function
    ''' <summary>
    ''' Runs a single procedure outside any transaction. RC 0 is success; anything else shows
    ''' ERR_MSG. The caller updates the form's status fields only when this returns True.
    ''' </summary>
    Private Function Exclude_DT_From_QUERY(ByVal intRESIDENT_ID As Integer, ByVal intOPL_ID As Integer, ByVal intDT_ID As Integer) As Boolean
        Dim strError As String = ""
        Dim command As New System.Data.SqlClient.SqlCommand
        command.Connection = gConString
        command.CommandTimeout = gCommandTimeout
        command.CommandType = CommandType.StoredProcedure
        Try
            command.Connection.Open()

            command.CommandText = "OPLATA_DT_EXCLUDE_FROM_QUERY"
            command.Parameters.Clear()
            With command.Parameters
                ' Входные параметры
                .AddWithValue("@BANK_ID", Bank.ID) ' ID банка
                .AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
                .AddWithValue("@OPL_ID", intOPL_ID)
                .AddWithValue("@DT_ID", intDT_ID)
                ' Выходные параметры
                .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
                .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
            End With
            ' Выполнение
            command.ExecuteNonQuery()
            If Not command.Parameters("@RC").Value = 0 Then
                strError = command.Parameters("@ERR_MSG").Value.ToString
                Throw New Exception("Ошибка при удалении информации о включении ДТ в запрос в ДФМ и ВК Банка России." & If(strError.Length > 0, vbNewLine & vbNewLine & strError, ""))
            End If
            Message.Information("Информации о включении ДТ в запрос в ДФМ и ВК Банка России успешно удалена.", Me.Text)

            Return True
        Catch ex As Exception
            If command.Transaction IsNot Nothing Then command.Transaction.Rollback()
            Message.Error("Не удалось удалить информацию о включении ДТ в запрос в ДФМ и ВК Банка России." & vbNewLine & vbNewLine, ex, Me.Text)
            Return False
        Finally
            command.Connection.Close()
        End Try

    End Function
    ''' <summary>
    ''' Same pattern as Exclude_DT_From_QUERY, calling OPLATA_DT_EXCLUDE_FROM_ES instead.
    ''' </summary>
    Private Function Exclude_DT_From_ES(ByVal intRESIDENT_ID As Integer, ByVal intOPL_ID As Integer, ByVal intDT_ID As Integer) As Boolean
        Dim strError As String = ""
        Dim command As New System.Data.SqlClient.SqlCommand
        command.Connection = gConString
        command.CommandTimeout = gCommandTimeout
        command.CommandType = CommandType.StoredProcedure

        Try
            command.Connection.Open()

            command.CommandText = "OPLATA_DT_EXCLUDE_FROM_ES"
            command.Parameters.Clear()
            With command.Parameters
                ' Входные параметры
                .AddWithValue("@BANK_ID", Bank.ID) ' ID банка
                .AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
                .AddWithValue("@OPL_ID", intOPL_ID)
                .AddWithValue("@DT_ID", intDT_ID)
                ' Выходные параметры
                .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
                .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
            End With
            ' Выполнение
            command.ExecuteNonQuery()
            If Not command.Parameters("@RC").Value = 0 Then
                strError = command.Parameters("@ERR_MSG").Value.ToString
                Throw New Exception("Ошибка при удалении информации о включении ДТ в ЭС в ФТС России." & If(strError.Length > 0, vbNewLine & vbNewLine & strError, ""))
            End If
            Message.Information("Информации о включении ДТ в ЭС в ФТС России успешно удалена.", Me.Text)
            Return True
        Catch ex As Exception
            If command.Transaction IsNot Nothing Then command.Transaction.Rollback()
            Message.Error("Не удалось удалить информацию о включении ДТ в ЭС в ФТС России." & vbNewLine & vbNewLine, ex, Me.Text)
            Return False
        Finally
            command.Connection.Close()
        End Try

    End Function
    ''' <summary>
    ''' Appends the rows returned for PR_CBR 0 to cmbPrevDT without clearing it first, so it is
    ''' meant for a freshly built form. On a query error the list stays as it was and the error is
    ''' shown.
    ''' </summary>
    Private Sub FillPrevDT(ByVal intRESIDENT_ID As Integer, ByVal intOPL_ID As Integer, ByVal intDT_ID As Integer)
        Dim cmd As System.Data.SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.OPLATA_DT_G40_SELECT", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Bank.ID) ' ID банка
            .AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
            .AddWithValue("@OPL_ID", intOPL_ID)
            .AddWithValue("@DT_ID", intDT_ID)
            .AddWithValue("@PR_CBR", 0)
        End With
        Dim pd = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If pd.Status <> ExecuteCommandStatus.Success Then
            Message.Error("Произошла ошибка при считывании информации о предшествующих номерах ДТ.", pd.Error, Me.Text)
            Return
        End If
        Dim i As Integer
        For i = 0 To pd.DT.Rows.Count - 1
            cmbPrevDT.Items.Add(pd.DT.Rows(i)("ND"))
        Next
    End Sub
    ''' <summary>
    ''' Twin of FillPrevDT for the PR_CBR 1 list, filling cmbPrevDT_CBR instead.
    ''' </summary>
    Private Sub FillPrevDT_CBR(ByVal intRESIDENT_ID As Integer, ByVal intOPL_ID As Integer, ByVal intDT_ID As Integer)
        Dim cmd As System.Data.SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.OPLATA_DT_G40_SELECT", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Bank.ID) ' ID банка
            .AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
            .AddWithValue("@OPL_ID", intOPL_ID)
            .AddWithValue("@DT_ID", intDT_ID)
            .AddWithValue("@PR_CBR", 1)
        End With
        Dim pd = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If pd.Status <> ExecuteCommandStatus.Success Then
            Message.Error("Произошла ошибка при считывании информации о предшествующих номерах ДТ.", pd.Error, Me.Text)
            Return
        End If
        Dim i As Integer
        For i = 0 To pd.DT.Rows.Count - 1
            cmbPrevDT_CBR.Items.Add(pd.DT.Rows(i)("ND"))
        Next
    End Sub
    ''' <summary>
    ''' The Focused test limits the sync to user typing, so selections set by code in the
    ''' constructor or the name handler don't echo back. Text with no KOD_LAT match clears the name
    ''' selection.
    ''' </summary>
    Private Sub cmbVALK_TextChanged(sender As Object, e As EventArgs) Handles cmbVALK.TextChanged
        If Me.cmbVALK.Focused Then
            Me.cmbNameVALK.SelectedItem = Me.cmbNameVALK.Items.Cast(Of DataRowView)().FirstOrDefault(Function(r) r.Item("KOD_LAT") = cmbVALK.Text)
        End If
    End Sub
    ''' <summary>
    ''' Validated runs after focus leaves. An unknown non-empty code is reported and focus is pulled
    ''' back, while an empty code is left for Check to reject.
    ''' </summary>
    Private Sub cmbVALK_Validated(sender As Object, e As EventArgs) Handles cmbVALK.Validated
        If cmbVALK.Text.Trim.Length > 0 And cmbVALK.FindStringExact(cmbVALK.Text) = -1 Then
            Message.Error("Код валюты " & cmbVALK.Text & " отсутствует в справочнике.", "")
            cmbVALK.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Handles SelectedIndexChanged despite its name. First, not FirstOrDefault, is safe here
    ''' because both combos hold copies of the same table, so a selected name always has a matching
    ''' code row.
    ''' </summary>
    Private Sub cmbNameVALK_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbNameVALK.SelectedIndexChanged
        If Me.cmbNameVALK.Focused Then
            Me.cmbVALK.SelectedItem = Me.cmbVALK.Items.Cast(Of DataRowView)().First(Function(r) r.Item("KOD_LAT") = Me.cmbNameVALK.SelectedItem("KOD_LAT"))
        End If

    End Sub

    ''' <summary>
    ''' Filters the amount text on every edit and formats it when focus leaves; both helpers receive
    ''' the text box itself.
    ''' </summary>
    Private Sub tbG222_TextChanged(sender As Object, e As EventArgs) Handles tbG222.TextChanged
        FiltrInputSum(tbG222)
    End Sub

    Private Sub tbG222_LostFocus(sender As Object, e As EventArgs) Handles tbG222.LostFocus
        FormatInputSum(tbG222, 16)
    End Sub

    '.....Обработка кнопок перехода строки вверх-вниз.....

    Private Sub cmbPrevDT_Click(sender As Object, e As EventArgs) Handles cmbPrevDT.Click
        ' Remembers the clicked item for btnPrevDTEdit_Click.
        intSelectedIndex = cmbPrevDT.SelectedIndex
    End Sub

    ''' <summary>
    ''' Sets the move buttons from list size and selection. Fewer than 2 items disables both.
    ''' Exactly 2 enables only the useful direction: index 0 gets Down only, any other selection,
    ''' including none, gets Up only. 3 or more items enables both and leaves the click handlers to
    ''' ignore moves past either end.
    ''' </summary>
    Private Sub DefEnabledBottonMove() '.....Обработка кнопок перехода строки вверх-вниз.....
        If cmbPrevDT.Items.Count() < 2 Then
            btnUpPrevDT.Enabled = False
            btnDownPrevDT.Enabled = False
        ElseIf cmbPrevDT.Items.Count() = 2 Then
            If cmbPrevDT.SelectedIndex = 0 Then
                btnUpPrevDT.Enabled = False
                btnDownPrevDT.Enabled = True
            Else
                btnUpPrevDT.Enabled = True
                btnDownPrevDT.Enabled = False
            End If
        Else
            btnUpPrevDT.Enabled = True
            btnDownPrevDT.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Checks the typed number before adding it: not empty, 23 characters after trimming, valid
    ''' CheckND format, not already in the list and not equal to the declaration's own number. For
    ''' example, a number equal to tbND is rejected as a duplicate even when the list is empty.
    ''' </summary>
    Private Sub btnPrevDTAdd_Click(sender As Object, e As EventArgs) Handles btnPrevDTAdd.Click
        If cmbPrevDT.Text.Trim.Length = 0 Then
            MsgBox("Заполните предшествующий номер ДТ.", MsgBoxStyle.Exclamation, Me.Text)
        ElseIf cmbPrevDT.Text.Trim.Length <> 23 Then
            MsgBox("Предшествующий номер ДТ должен быть 23 символа.", MsgBoxStyle.Exclamation, Me.Text)
        ElseIf CheckND(cmbPrevDT.Text) = False Then
            MsgBox("Некорректный формат предшествущего номера ДТ.", MsgBoxStyle.Exclamation, Me.Text)
        ElseIf cmbPrevDT.FindStringExact(cmbPrevDT.Text) <> -1 Then
            MsgBox("Дублирование информации." & vbNewLine & "Предшествующий номер ДТ уже содержится в списке.", MsgBoxStyle.Exclamation, Me.Text)
        ElseIf cmbPrevDT.Text.Trim = tbND.Text.Trim Then
            MsgBox("Дублирование информации." & vbNewLine & "Предшествующий номер ДТ совпадает с последним номером ДТ.", MsgBoxStyle.Exclamation, Me.Text)
        Else
            ' The untrimmed text is added, then selected and remembered, so it can be edited or
            ' moved straight away.
            cmbPrevDT.Items.Add(cmbPrevDT.Text)
            cmbPrevDT.SelectedIndex = cmbPrevDT.Items.Count - 1
            intSelectedIndex = cmbPrevDT.SelectedIndex

            btnPrevDTEdit.Enabled = True
            btnPrevDTRemove.Enabled = True
            DefEnabledBottonMove()
        End If

    End Sub
    ''' <summary>
    ''' Removes the selected item after confirmation. intSelectedIndex is then refreshed from the
    ''' combo, and an empty list disables edit and remove.
    ''' </summary>
    Private Sub btnPrevDTRemove_Click(sender As Object, e As EventArgs) Handles btnPrevDTRemove.Click
        If cmbPrevDT.SelectedItem Is Nothing Then Return
        If Message.Question("Удалить предшествующий номер ДТ?", "", True) = DialogResult.No Then Return
        cmbPrevDT.Items.Remove(cmbPrevDT.SelectedItem)
        intSelectedIndex = cmbPrevDT.SelectedIndex
        If cmbPrevDT.Items.Count = 0 Then
            btnPrevDTEdit.Enabled = False
            btnPrevDTRemove.Enabled = False
        End If
        DefEnabledBottonMove()
    End Sub

    ''' <summary>
    ''' Replaces the remembered item with the combo's current text, then refreshes the move buttons.
    ''' </summary>
    Private Sub btnPrevDTEdit_Click(sender As Object, e As EventArgs) Handles btnPrevDTEdit.Click
        If intSelectedIndex = -1 Then
            MsgBox("Выберите предшествующий номер ДТ.", MsgBoxStyle.Exclamation, Me.Text)
            Return
        End If
        cmbPrevDT.Items.Item(intSelectedIndex) = cmbPrevDT.Text
        DefEnabledBottonMove()
    End Sub
    ''' <summary>
    ''' Swaps the selected item with the one above and moves the selection with it; nothing happens
    ''' at the top or with no selection. For example, [A, B, C] with index 2 selected sets item 1 to
    ''' C and item 2 to B, then selects index 1.
    ''' </summary>
    Private Sub btnUpPrevDT_Click(sender As Object, e As EventArgs) Handles btnUpPrevDT.Click
        If cmbPrevDT.SelectedIndex = -1 Or cmbPrevDT.SelectedIndex = 0 Then
        ElseIf cmbPrevDT.SelectedIndex > 0 Then   '.....Строка поднимается на позицию вверх.....
            Dim strSelectedItem As String
            Dim strPrevItem As String
            strSelectedItem = cmbPrevDT.SelectedItem
            strPrevItem = cmbPrevDT.Items(cmbPrevDT.SelectedIndex - 1)
            cmbPrevDT.Items(cmbPrevDT.SelectedIndex - 1) = strSelectedItem
            cmbPrevDT.Items(cmbPrevDT.SelectedIndex) = strPrevItem
            cmbPrevDT.SelectedIndex -= 1
            intSelectedIndex = cmbPrevDT.SelectedIndex
            DefEnabledBottonMove()
        End If
    End Sub
    ''' <summary>
    ''' Mirror of the up button. For example, [A, B, C] with index 0 selected sets item 1 to A and
    ''' item 0 to B, then selects index 1; nothing happens at the last item.
    ''' </summary>
    Private Sub btnDownPrevDT_Click(sender As Object, e As EventArgs) Handles btnDownPrevDT.Click
        If cmbPrevDT.SelectedIndex = -1 Or cmbPrevDT.SelectedIndex = cmbPrevDT.Items.Count - 1 Then
        ElseIf cmbPrevDT.SelectedIndex < cmbPrevDT.Items.Count - 1 Then   '.....Строка опускается на позицию вниз.....
            Dim strSelectedItem As String
            Dim strNextItem As String
            strSelectedItem = cmbPrevDT.SelectedItem
            strNextItem = cmbPrevDT.Items(cmbPrevDT.SelectedIndex + 1)
            cmbPrevDT.Items(cmbPrevDT.SelectedIndex + 1) = strSelectedItem
            cmbPrevDT.Items(cmbPrevDT.SelectedIndex) = strNextItem
            cmbPrevDT.SelectedIndex += 1
            intSelectedIndex = cmbPrevDT.SelectedIndex
            DefEnabledBottonMove()
        End If
    End Sub
    ''' <summary>
    ''' Confirms first, then decides by strCurSTATUS_DT. Status "0" is reported as not in a query,
    ''' and "8" is refused until the ES exclusion is done; any other status calls the procedure. On
    ''' success the local status becomes "0" and the query record and file fields are cleared, so
    ''' the form shows the new state without the grid.
    ''' </summary>
    Private Sub btnExclude_QUERY_Click(sender As Object, e As EventArgs) Handles btnExclude_QUERY.Click
        If Message.Question("Вы уверены, что хотите выполнить удаление информации о включение ДТ в запрос в ДФМ и ВК Банка России ? ", "Исключение ДТ из запроса  в ДФМ и ВК Банка России", False) = DialogResult.No Then Return
        Dim rowIndex = _gridDT.CurrentRow.Index
        Select Case strCurSTATUS_DT
            Case "0"
                MsgBox("ДТ не включена в запрос в ДФМ и ВК Банка России." & vbNewLine, MsgBoxStyle.Information, "Исключение ДТ из запроса  в ДФМ и ВК Банка России")
            Case "8"
                MsgBox("Нельзя удалить информации о включение ДТ в запрос в ДФМ и ВК Банка России, т.к. информация о ДТ включена в ЭС с информацией о зачислении денежных средств в ФТС России." & vbNewLine & vbNewLine & _
                       "Сначала выполните исключение ДТ из ЭС в ФТС России.", MsgBoxStyle.Information, "Исключение ДТ из запроса  в ДФМ и ВК Банка России")
            Case Else

                If Exclude_DT_From_QUERY(_resident_id, _opl_id, _gridDT("DT_ID", rowIndex).FormattedValue) Then
                    tbDT_STATUS_DESCRIPTION.Text = "ДТ получена от клиента"
                    strCurSTATUS_DT = "0"
                    tbREC_ID_FULL.Text = ""
                    tbFILE_NAME_QUERY.Text = ""
                    tbFILE_NAME_ARJ.Text = ""
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Acts only when strCurSTATUS_DT is "8". After a successful call, the status falls back
    ''' according to the bank's EXIST_CBR value read from the grid: "01" gives "3", "02" gives "4"
    ''' and "00" gives "5". Any other value leaves the local status at "8", while the ES fields are
    ''' still cleared.
    ''' </summary>
    Private Sub btnExclude_ES_Click(sender As Object, e As EventArgs) Handles btnExclude_ES.Click
        If Message.Question("Вы уверены, что хотите выполнить удаление информации о включение ДТ в ЭС в ФТС России ? ", "Исключение ДТ из ЭС в ФТС России", False) = DialogResult.No Then Return
        Dim rowIndex = _gridDT.CurrentRow.Index
        If Not strCurSTATUS_DT = "8" Then
            MsgBox("Не найдена информация о включении ДТ в ЭС с информацией о зачислении денежных средств в ФТС России.", MsgBoxStyle.Information, "Исключение ДТ из ЭС в ФТС России")
        ElseIf Exclude_DT_From_ES(_resident_id, _opl_id, _gridDT("DT_ID", rowIndex).FormattedValue) Then
            '.....Проверка наличия ДТ в Банке России.....

            Dim EXIST_CBR = _gridDT("EXIST_CBR", rowIndex).FormattedValue
            If EXIST_CBR = "01" Then ' Признак 1 - информация в Банке России о ДТ имеется
                tbDT_STATUS_DESCRIPTION.Text = "ДТ подтверждена ДФМиВК"
                strCurSTATUS_DT = "3"
            ElseIf EXIST_CBR = "02" Then ' Признак 2 - информация в Банке России о ДТ отсутствует
                tbDT_STATUS_DESCRIPTION.Text = "ДТ не подтверждена ДФМиВК"
                strCurSTATUS_DT = "4"
            ElseIf EXIST_CBR = "00" Then ' Признак 0 - иное
                tbDT_STATUS_DESCRIPTION.Text = "ДТ не подтверждена ДФМиВК (иное)"
                strCurSTATUS_DT = "5"
            End If

            tbREC_ID_FULL_ES.Text = ""
            tbFILE_NAME_ES.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Empty handler; all setup happens in the constructor.
    ''' </summary>
    Private Sub FrmOplata_DT_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
