' Collects and saves one re-registration record for a transaction passport, working from the grid
' and state of the FrmPS_MOD list form. On load, an insert gets a suggested next number and
' today's dates, while a correction copies the current grid row into the fields. Choosing a
' re-registration basis radio button enables or disables the dependent fields and records the
' chosen button, whose Tag later goes to the database. Saving runs Check, then CheckViolations,
' then PS_MOD_INSERT or PS_MOD_UPDATE, then ViolationAdd if violations were accepted, and finally
' reloads and reselects the list grid. CheckViolations must run first because it fills
' DS_VIOLATIONS, the shared data set that ViolationAdd reads.
Imports BCCAS.Data.CrossTime

''' <summary>
''' On insert the form stays open after a successful save so several records can be entered in a
''' row; on correction it edits the row that is current in FrmPS_MOD.FGrid.
''' </summary>
Public Class FrmPS_MODD_138I
    'Флаги наличия нарушений при выполнении процедуры PS_MOD_CHECK_VIOLATIONS.
    Public Shared FLAG_138_8_4 As Boolean = False
    Public Shared FLAG_138_8_8 As Boolean = False


    ''' <summary>
    ''' Filled only by CheckViolations. Table 0 holds the detected violation rows that ViolationAdd
    ''' inserts, and row 0 of table 1 holds the result codes RC_138_8_4 and RC_138_8_8.
    ''' </summary>
    Private DS_VIOLATIONS As New DataSet

    ''' <summary>
    ''' Decides Insert versus correction throughout: the window text, the button caption, the stored
    ''' procedure, how MOD_ID is passed and the wording of every prompt.
    ''' </summary>
    Private _userOperation As Action
    Private _resident_id As Integer = 0 'Ид резидента
    Private _ps_id As Integer = 0 'Ид ПС
    ''' <summary>
    ''' The fields are only stored here; Load reads them later to choose between CalcNextPereof and
    ''' FillFields.
    ''' </summary>
    Public Sub New(ByVal userOperation As Action, ByVal resident_id As Integer, ByVal ps_id As Integer)
        ' Этот вызов является обязательным для конструктора форм Windows Form.
        InitializeComponent()
        ' Добавьте все инициализирующие действия после вызова InitializeComponent().
        _userOperation = userOperation
        _resident_id = resident_id
        _ps_id = ps_id
    End Sub

    Private Sub FrmPS_MODD_138I_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Audit users can open and view the form, but the save button stays disabled.
        If BCCAS.Current.User.IsAUDIT Then
            btnAdd.Enabled = False
        End If
        ' Both branches set a basis radio button, which raises CheckedChanged and calls
        ' ChangePereofOsnInformation. That call sets currentRbPereofOsn, whose Tag BtnAdd_Click
        ' and CheckViolations read.
        If _userOperation = Action.Insert Then
            Me.Text = "Добавление информации о переоформлении паспорта сделки"
            btnAdd.Text = "Добавить"
            CalcNextPereof()
        Else
            Me.Text = "Коррекция информации о переоформлении паспорта сделки"
            btnAdd.Text = "Изменить"
            FillFields()
        End If
        tbN_PS_MOD.Select()
    End Sub

    Private Sub FillFields()
        ' Every field comes from the current row of FrmPS_MOD.FGrid, with the column located by
        ' name through TSGrids. A DBNull value leaves the text box empty.
        If IsDBNull(FrmPS_MOD.FGrid.Item(FrmPS_MOD.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, _
            FrmPS_MOD.FTSColumnsCount, "N_PS_MOD"))) Then
            tbN_PS_MOD.Text = ""
        Else
            tbN_PS_MOD.Text = Trim(FrmPS_MOD.FGrid.Item(FrmPS_MOD.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, _
                FrmPS_MOD.FTSColumnsCount, "N_PS_MOD")))
        End If
        If IsDBNull(FrmPS_MOD.FGrid.Item(FrmPS_MOD.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, _
            FrmPS_MOD.FTSColumnsCount, "D_PS_MOD"))) Then
            tbD_PS_MOD.Text = ""
        Else
            ' Dates are rendered as dd.MM.yyyy, the same pattern that Check and the save code use
            ' to parse them back.
            tbD_PS_MOD.Text = Format(CDate(Trim(FrmPS_MOD.FGrid.Item(FrmPS_MOD.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, _
                FrmPS_MOD.FTSColumnsCount, "D_PS_MOD")))), "dd.MM.yyyy")
        End If
        If IsDBNull(FrmPS_MOD.FGrid.Item(FrmPS_MOD.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, _
            FrmPS_MOD.FTSColumnsCount, "D_PRED_PEREOF"))) Then
            tbD_PRED_PEREOF.Text = ""
        Else
            tbD_PRED_PEREOF.Text = Format(CDate(Trim(FrmPS_MOD.FGrid.Item(FrmPS_MOD.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, _
                FrmPS_MOD.FTSColumnsCount, "D_PRED_PEREOF")))), "dd.MM.yyyy")
        End If
        If IsDBNull(FrmPS_MOD.FGrid.Item(FrmPS_MOD.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, _
            FrmPS_MOD.FTSColumnsCount, "N_DOC_PEREOF"))) Then
            tbN_DOC_PEREOF.Text = ""
        Else
            tbN_DOC_PEREOF.Text = FrmPS_MOD.FGrid.Item(FrmPS_MOD.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, _
                FrmPS_MOD.FTSColumnsCount, "N_DOC_PEREOF")).ToString.Trim
        End If
        If IsDBNull(FrmPS_MOD.FGrid.Item(FrmPS_MOD.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, _
            FrmPS_MOD.FTSColumnsCount, "D_SIGN_PEREOF"))) Then
            tbD_SIGN_PEREOF.Text = ""
        Else
            tbD_SIGN_PEREOF.Text = Format(CDate(Trim(FrmPS_MOD.FGrid.Item(FrmPS_MOD.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, _
                FrmPS_MOD.FTSColumnsCount, "D_SIGN_PEREOF")))), "dd.MM.yyyy")
        End If
        ' A NULL PRIZ_PEREOF leaves 0, which falls to Case Else and selects the default basis
        ' rbPEREOF_OSN_p8_4_a1.
        Dim prizPEREOF As Integer = 0
        If IsDBNull(FrmPS_MOD.FGrid.Item(FrmPS_MOD.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, _
            FrmPS_MOD.FTSColumnsCount, "PRIZ_PEREOF"))) Then
        Else
            prizPEREOF = Integer.Parse(FrmPS_MOD.FGrid.Item(FrmPS_MOD.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, _
                FrmPS_MOD.FTSColumnsCount, "PRIZ_PEREOF")).ToString.Trim())
        End If
        ' Maps the stored code to a basis button, for example 2 selects p8_8 and also fills the
        ' earlier end date, and 4 selects p8_9.
        Select Case prizPEREOF
            Case 1
                rbPEREOF_OSN_p8_4_a3.Checked = True
            Case 2
                rbPEREOF_OSN_p8_8.Checked = True
                tbD_END_PREV.Text = Format(CDate(Trim(FrmPS_MOD.FGrid.Item(FrmPS_MOD.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, _
                    FrmPS_MOD.FTSColumnsCount, "D_END_PREV")))), "dd.MM.yyyy")
            Case 3
                rbPEREOF_OSN_p7_10.Checked = True
            Case 4
                rbPEREOF_OSN_p8_9.Checked = True
            Case 5
                rbPEREOF_OSN_XmlChangeKVALK.Checked = True
            Case Else
                rbPEREOF_OSN_p8_4_a1.Checked = True
        End Select
        If IsDBNull(FrmPS_MOD.FGrid.Item(FrmPS_MOD.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, _
            FrmPS_MOD.FTSColumnsCount, "PRIM"))) Then
            tbPRIM.Text = ""
        Else
            Dim TempStr As String = FrmPS_MOD.FGrid.Item(FrmPS_MOD.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, _
                FrmPS_MOD.FTSColumnsCount, "PRIM")).ToString.Trim()
            ' Line breaks in the note become spaces so the text shows on one line; for example "a"
            ' CRLF "b" becomes "a b".
            TempStr = TempStr.Replace(System.Environment.NewLine, " ").Replace(vbCr, " ").Replace(vbLf, " ")
            tbPRIM.Text = TempStr
        End If

        ' Records re-registered before a fixed cutoff date get the basis group disabled, and the
        ' save then sends @PRIZ_PEREOF as NULL. tbD_PS_MOD_Leave applies the same rule when the
        ' date is edited.
        If tbD_PS_MOD.Text.Trim.Length > 0 AndAlso Common.FormatDateForEqual(tbD_PS_MOD.Text.Trim) < Common.FormatDateForEqual("01.10.2012") Then
            gbPEREOF_OSN.Enabled = False
        Else
            gbPEREOF_OSN.Enabled = True
        End If

        If IsDBNull(FrmPS_MOD.FGrid.Item(FrmPS_MOD.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, _
            FrmPS_MOD.FTSColumnsCount, "PRIZ_D_SIGN_EQ_D_BEGIN"))) Then
            cbD_SIGN_EQ_D_BEGIN.Checked = False
        Else
            ' The check box is ticked only when the stored flag equals 1; any other value or NULL
            ' leaves it clear.
            cbD_SIGN_EQ_D_BEGIN.Checked = FrmPS_MOD.FGrid.Item(FrmPS_MOD.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, _
                    FrmPS_MOD.FTSColumnsCount, "PRIZ_D_SIGN_EQ_D_BEGIN")) = 1
        End If
    End Sub

    ''' <summary>
    ''' Suggests the next number as the largest N_PS_MOD in the grid plus one. For example, rows
    ''' numbered 1, 2 and 5 give 6, and an empty grid gives 1.
    ''' </summary>
    Private Sub CalcNextPereof()
        Dim NextNumberPSMOD As Integer = 0
        Dim PreviousNumberPSMOD As Integer = 0
        If FrmPS_MOD.PS_MODCount = 0 Then
            tbN_PS_MOD.Text = 1
        Else
            ' Scans every loaded row rather than just the last one, so gaps or an unsorted grid
            ' still give a number above all existing ones.
            For i As Integer = 0 To FrmPS_MOD.PS_MODCount - 1
                PreviousNumberPSMOD = Convert.ToInt32(FrmPS_MOD.FGrid.Item(i, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, _
                    FrmPS_MOD.FTSColumnsCount, "N_PS_MOD")))
                If PreviousNumberPSMOD > NextNumberPSMOD Then
                    NextNumberPSMOD = PreviousNumberPSMOD
                End If
            Next i
            tbN_PS_MOD.Text = (NextNumberPSMOD + 1).ToString
        End If
        ' All three document dates default to the working date gBaseDate, which Check then
        ' compares against.
        tbD_PS_MOD.Text = FormatDateForDDdotMMdotYYYY(gBaseDate)
        tbD_SIGN_PEREOF.Text = FormatDateForDDdotMMdotYYYY(gBaseDate)
        tbD_PRED_PEREOF.Text = FormatDateForDDdotMMdotYYYY(gBaseDate)
        ' The earlier end date defaults to the contract's current end date, which Check accepts
        ' only with a warning for p8_8.
        tbD_END_PREV.Text = FrmPS_MOD.DOGOVOR_D_END.ToString("dd'.'MM'.'yyyy")
        rbPEREOF_OSN_p8_4_a1.Checked = True
    End Sub

    ''' <summary>
    ''' Saves the record. Validation and the violation check must both pass first; a violation
    ''' dialog result of 3 (DialogResult.Abort) stops the save so the user can handle violations
    ''' first.
    ''' </summary>
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        'Ид переоформления ПС.
        Dim CurrentPS_MOD_ID As Integer
        'Выбор действий после выполнения процедуры PS_MOD_CHECK_VIOLATIONS.
        Dim selVar As Integer = 0
        ' Check shows its own warning and focuses the field at fault, so this just returns.
        If Not Check() Then Exit Sub
        'Проверка наличия нарушений.
        selVar = CheckViolations()
        'Выход из процедуры добавления/коррекции переоформления ПС
        'для последующего добавления/коррекции ВБК Нарушений, после выполнения процедуры PS_MOD_CHECK_VIOLATIONS.
        If selVar = 3 Then Exit Sub
        ' The same parameter list serves both procedures; only the name and the handling of
        ' @MOD_ID differ.
        Dim cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand(IIf(_userOperation = Action.Insert, "PS_MOD_INSERT", "PS_MOD_UPDATE"), CommandType.StoredProcedure)
        With cmd
            .Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .Parameters.AddWithValue("@RESIDENT_ID", _resident_id)
            .Parameters.AddWithValue("@PS_ID", _ps_id)
            If _userOperation = Action.Insert Then
                ' On insert @MOD_ID is an output parameter that receives the new record's ID,
                ' which is used after success to add violations and reselect the row.
                .Parameters.AddWithValue("@MOD_ID", 0).Direction = ParameterDirection.Output
            Else
                ' On correction the ID comes from the grid row that FillFields read, so that row
                ' must still be current.
                CurrentPS_MOD_ID = FrmPS_MOD.FGrid.Item(FrmPS_MOD.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, FrmPS_MOD.FTSColumnsCount, "MOD_ID"))
                .Parameters.AddWithValue("@MOD_ID", CurrentPS_MOD_ID)
            End If
            .Parameters.AddWithValue("@N_PS_MOD", tbN_PS_MOD.Text.Trim())
            .Parameters.AddWithValue("@D_PS_MOD", BCCAS.Convert.Date.FromString(tbD_PS_MOD.Text, "dd.MM.yyyy"))
            ' For basis p8_9 the submission date, document number, signing date and the check box
            ' flag are all left out, matching the fields that ChangePereofOsnInformation disables
            ' for that basis.
            If Not rbPEREOF_OSN_p8_9.Checked Then
                .Parameters.AddWithValue("@D_PRED_PEREOF", BCCAS.Convert.SQL.DateTimeFromString(tbD_PRED_PEREOF.Text, "dd.MM.yyyy"))
                .Parameters.AddWithValue("@N_DOC_PEREOF", BCCAS.Convert.SQL.StringFromString(tbN_DOC_PEREOF.Text))
                .Parameters.AddWithValue("@D_SIGN_PEREOF", BCCAS.Convert.SQL.DateTimeFromString(tbD_SIGN_PEREOF.Text, "dd.MM.yyyy"))
                ' A disabled check box is sent as NULL rather than 0, so "not applicable" stays
                ' separate from "not equal".
                If cbD_SIGN_EQ_D_BEGIN.Enabled Then
                    .Parameters.AddWithValue("@PRIZ_D_SIGN_EQ_D_BEGIN", IIf(cbD_SIGN_EQ_D_BEGIN.Checked, 1, 0))
                Else
                    .Parameters.AddWithValue("@PRIZ_D_SIGN_EQ_D_BEGIN", DBNull.Value)
                End If
            End If
            .Parameters.AddWithValue("@PRIM", BCCAS.Convert.SQL.StringFromString(tbPRIM.Text))
            ' The Tag of the selected basis button is sent as the basis code; NULL when the group
            ' is disabled for records before the cutoff.
            .Parameters.AddWithValue("@PRIZ_PEREOF", IIf(gbPEREOF_OSN.Enabled = True, CType(currentRbPereofOsn.Tag, Object), DBNull.Value))
            ' The earlier end date is sent only for basis p8_8; Check has already made sure it is
            ' filled and not later than the contract end date.
            If rbPEREOF_OSN_p8_8.Checked Then .Parameters.AddWithValue("@D_END_PREV", BCCAS.Convert.Date.FromString(tbD_END_PREV.Text, "dd.MM.yyyy"))
            .Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
        End With
        ' Status tells whether the call itself ran; ReturnValue then carries the procedure's own
        ' result code.
        Dim result As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        If result.Status = BCCAS.Security.ExecuteCommandStatus.Success Then
            ' 0 means saved. The other listed codes each show a specific warning: 30 a duplicate
            ' number, 50 event logging, 170 a missing earlier end date, and 100 a general save
            ' failure. Codes not listed show nothing.
            Select Case result.ReturnValue
                Case 0
                    'Код добавленного/скоректированного переоформления ПС.
                    Dim intLastPS_MODID As String
                    If _userOperation = Action.Insert Then
                        ' The output parameter is read as text because ViolationAdd splices the ID
                        ' into its command string.
                        intLastPS_MODID = cmd.Parameters("@MOD_ID").Value.ToString
                    Else
                        intLastPS_MODID = CurrentPS_MOD_ID.ToString
                    End If
                    'Добавление нарушений в переоформление ПС.
                    If selVar = 1 Then
                        ' selVar 1 is DialogResult.OK from the violation list, meaning the user
                        ' accepted adding the violations to this record.
                        ViolationAdd(intLastPS_MODID)
                    End If
                    ' The grid is reloaded before reselecting, so that a newly inserted row is
                    ' present for ChangePS_MODInForm to find.
                    FrmPS_MOD.Load_Grid(_resident_id, _ps_id)
                    If _userOperation = Action.Insert Then
                        ChangePS_MODInForm(CInt(cmd.Parameters("@MOD_ID").Value))
                        BCCAS.Message.Information("Информация добавлена.", Text)
                        ' Prepares the next entry: the number goes up by one and the document
                        ' number is cleared, while the dates stay as they were.
                        ResetFields()
                    Else
                        ChangePS_MODInForm(CurrentPS_MOD_ID)
                        BCCAS.Message.Information("Информация изменена.", Text)
                    End If
                Case 30
                    ' After a duplicate number the form stays open with the number field selected
                    ' for correction.
                    BCCAS.Message.Warning("Дублирование номера переоформления ПС.", "Укажите корректный номер переоформления.", Text)
                    tbN_PS_MOD.Select()
                Case 50
                    BCCAS.Message.Warning("Ошибка при регистрации события.", Text)
                Case 170
                    BCCAS.Message.Warning("Для автопролонгации контракта (договора) не указана прошлая дата завершения исполнения обязательств по контракту (договору).", Text)
                Case 100
                    If _userOperation = Action.Insert Then
                        BCCAS.Message.Warning("Ошибка при добавлении переоформления ПС.", Text)
                    Else
                        BCCAS.Message.Warning("Ошибка при коррекции информации о переоформлении ПС.", Text)
                    End If
            End Select
        Else
            ' Reached when the command failed to run, as opposed to running and returning an error
            ' code; result.Error is shown with the message.
            If _userOperation = Action.Insert Then
                BCCAS.Message.Error("Ошибка при добавлении переоформления ПС.", result.Error, Text)
            Else
                BCCAS.Message.Error("Ошибка при коррекции информации о переоформлении ПС.", result.Error, Text)
            End If
        End If
    End Sub

    Private Sub ResetFields()
        ' Increments the number currently shown, for example "7" becomes "8", without rescanning
        ' the grid.
        tbN_PS_MOD.Text = BCCAS.Convert.Invariant.IntToString(BCCAS.Convert.Invariant.StringToInt(tbN_PS_MOD.Text, 0) + 1)
        tbN_DOC_PEREOF.Text = ""
        rbPEREOF_OSN_p8_4_a1.Checked = True
    End Sub

    ''' <summary>
    ''' Selects the row whose MOD_ID matches and makes it current. The loop unselects each row it
    ''' passes and stops at the match; with no match intN stays 0 and the first row is selected.
    ''' </summary>
    Public Sub ChangePS_MODInForm(ByVal intNewMOD_ID As Integer)
        Dim intN As Integer = 0
        For iRow As Integer = 0 To FrmPS_MOD.PS_MODCount - 1 'находим строку с нужным MOD_ID
            FrmPS_MOD.FGrid.UnSelect(iRow)
            If CInt(FrmPS_MOD.FGrid.Item(iRow, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, _
                    FrmPS_MOD.FTSColumnsCount, "MOD_ID"))) = intNewMOD_ID Then
                intN = iRow
                Exit For
            End If
        Next iRow
        ' Setting CurrentRowIndex matters because FillFields, BtnAdd_Click and CheckViolations all
        ' read the current row.
        FrmPS_MOD.FGrid.CurrentRowIndex = intN
        FrmPS_MOD.FGrid.Select(intN)
    End Sub

    ''' <summary>
    ''' Validates the form in order and returns False at the first failure. Each failure sets
    ''' errorControl and throws, and the Catch shows the message and selects that control. An
    ''' exception with no message, used when the user answers No to a prompt, aborts without a
    ''' further warning.
    ''' </summary>
    Private Function Check() As Boolean
        Dim errorControl As Control = Nothing
        Try
            Dim _N_PS_MOD As String = tbN_PS_MOD.Text.Trim()
            If _N_PS_MOD.Length = 0 Then
                errorControl = tbN_PS_MOD
                Throw New Exception("Отсутствует номер переоформления ПС.")
            End If
            ' The number must fall in 1..359; 0 or 360 and above are refused.
            Dim number As Integer = Integer.Parse(_N_PS_MOD)
            If number = 0 Or number > 359 Then
                errorControl = tbN_PS_MOD
                Throw New Exception("Допустимый диапазон номеров переоформления ПС с 1 до 359." & vbCrLf & vbCrLf & "Обратитесь к разработчикам за консультацией.")
            End If
            Dim _D_PS_MOD As String = tbD_PS_MOD.Text.Trim
            If _D_PS_MOD.Length = 0 Then
                errorControl = tbD_PS_MOD
                Throw New Exception("Отсутствует дата переоформления ПС.")
            End If
            ' The date must fall between the passport's own date (when FrmPS_MOD.D_PS is filled)
            ' and gBaseDate inclusive. Any date other than gBaseDate needs confirmation.
            Dim D_PS_MOD As Date = Common.Convert_DDdotMMdotYYYY_To_Date(_D_PS_MOD)
            If FrmPS_MOD.D_PS.Length > 0 AndAlso D_PS_MOD < Common.Convert_DDdotMMdotYYYY_To_Date(FrmPS_MOD.D_PS) Then
                errorControl = tbD_PS_MOD
                Throw New Exception("Дата переоформления ПС раньше даты оформления ПС.")
            End If
            If D_PS_MOD > gBaseDate Then
                errorControl = tbD_PS_MOD
                Throw New Exception("Дата переоформления ПС позже текущей даты.")
            End If
            If D_PS_MOD <> gBaseDate Then
                If BCCAS.Message.Question("Дата переоформления ПС не равна текущей дате.", _
                    "Продолжить " & If(_userOperation = Action.Insert, "добавление", "коррекцию") & " переоформления ПС?", Text, _
                        True) = DialogResult.No Then
                    errorControl = tbD_PS_MOD
                    Throw New Exception("")
                End If
            End If

            Dim _D_PRED_PEREOF As String = tbD_PRED_PEREOF.Text.Trim()
            Dim D_PRED_PEREOF As Date
            ' The submission date is optional, but when present it may not be later than the
            ' re-registration date. For example, 05.03 with a re-registration on 04.03 is refused.
            If _D_PRED_PEREOF.Length > 0 Then
                D_PRED_PEREOF = Common.Convert_DDdotMMdotYYYY_To_Date(_D_PRED_PEREOF)
                If D_PRED_PEREOF > D_PS_MOD Then
                    errorControl = tbD_PRED_PEREOF
                    Throw New Exception("Дата представления документов в банк для переоформления ПС должна быть раньше (или равна) даты переоформления ПС.")
                End If
            End If

            ' The document number and date are not checked for basis p8_9, since the save leaves
            ' those parameters out.
            If gbPEREOF_OSN.Enabled And rbPEREOF_OSN_p8_9.Checked Then
            Else
                Dim _N_DOC_PEREOF As String = tbN_DOC_PEREOF.Text.Trim()
                Dim _D_SIGN_PEREOF As String = tbD_SIGN_PEREOF.Text.Trim()
                ' A signing date without a number can be completed with the fixed placeholder "БН"
                ' if the user agrees; otherwise it is an error. A number without a date is always
                ' an error.
                If _N_DOC_PEREOF.Length = 0 And _D_SIGN_PEREOF.Length > 0 Then
                    If BCCAS.Message.Question("Отсутствует номер документа, на основании которого внесены изменения в ПС.", _
                        "Указать БН?", Text, True) = DialogResult.Yes Then
                        tbN_DOC_PEREOF.Text = "БН"
                    Else
                        errorControl = tbN_DOC_PEREOF
                        Throw New Exception("Укажите номер документа-основания для переоформления ПС.")
                    End If
                End If
                If _D_SIGN_PEREOF.Length = 0 And _N_DOC_PEREOF.Length > 0 Then
                    errorControl = tbD_SIGN_PEREOF
                    Throw New Exception("Отсутствует дата документа, на основании которого внесены изменения в ПС.")
                End If
                ' A signing date later than gBaseDate is allowed only after the user confirms.
                If _D_SIGN_PEREOF.Length > 0 AndAlso Common.Convert_DDdotMMdotYYYY_To_Date(_D_SIGN_PEREOF) > gBaseDate Then
                    If BCCAS.Message.Question("Дата документа, на основании которого внесены изменения в ПС, превышает текущую дату.", _
                        "Продолжить " & If(_userOperation = Action.Insert, "добавление", "коррекцию") & " переоформления ПС?", Text, _
                        True) = DialogResult.No Then
                        errorControl = tbD_SIGN_PEREOF
                        Throw New Exception("")
                    End If
                End If
            End If

            'Проверка наличия даты прошлого ТОЧНОГО завершения обязательств по договору
            'для формы оформления ПС/переоформления ПС после переподписания договора с датой прошлого ПРИБЛИЗИТЕЛЬНОГО завершения обязательств.
            If gbPEREOF_OSN.Enabled = True AndAlso rbPEREOF_OSN_p8_8.Checked Then
                ' For basis p8_8 the earlier end date is required and may not be later than the
                ' contract's current end date. An equal date passes with only a warning to update
                ' the contract's end date.
                If tbD_END_PREV.Text.Trim.Length = 0 Then
                    errorControl = tbD_END_PREV
                    Throw New Exception("Укажите дату завершения исполнения обязательств до пролонгации контракта (договора).")
                ElseIf FrmPS_MOD.DOGOVOR_D_END < BCCAS.Convert.Date.FromString(tbD_END_PREV.Text, "dd.MM.yyyy") Then
                    errorControl = tbD_END_PREV
                    Throw New Exception(String.Format("Дата завершения исполнения обязательств до пролонгации контракта (договора) должна быть раньше текущей даты завершения исполнения обязательтв ({0}) по контракту (договору).", FrmPS_MOD.DOGOVOR_D_END.ToString("dd.MM.yyyy")))
                ElseIf FrmPS_MOD.DOGOVOR_D_END = BCCAS.Convert.Date.FromString(tbD_END_PREV.Text, "dd.MM.yyyy") Then
                    BCCAS.Message.Warning("Дата завершения исполнения обязательств до пролонгации контракта (договора) равна текущей дате завершения исполнения обязательтв по контракту (договору).", _
                        "Укажите в контракте (договоре) новую дату завершения исполнения обязательств после внесения изменений в данный раздел.", Text)
                End If
            End If

            'TFS#293 Добавить контроль с 143.I на проверку даты внесения записи в в государственный реестр клиента с контролем на 141.I'1.4
            If Common.FormatDateForEqual(tbD_PS_MOD.Text) >= Common.FormatDateForEqual("23.02.2015") Then
                Dim datReestrClientValue As Object = ""
                Dim strType As String = VK.Read_RESIDENTS_REKV_by_ID(_resident_id, "TYPE")
                If strType = "U" Or strType = "I" Or strType = "P" Then
                    'разбираем DGR
                    datReestrClientValue = VK.Read_RESIDENTS_REKV_by_ID(_resident_id, "DGR")
                    ' An empty database value stays "", and anything else is formatted as
                    ' dd.MM.yyyy so it can be compared as text with the derived date.
                    Dim datDGR As String = IIf(datReestrClientValue.ToString.Length > 0, Format(datReestrClientValue, "dd.MM.yyyy"), "")
                    'разбираем DGREG
                    datReestrClientValue = VK.Read_RESIDENTS_REKV_by_ID(_resident_id, "DGREG")
                    Dim datDGREG As String = IIf(datReestrClientValue.ToString.Length > 0, Format(datReestrClientValue, "dd.MM.yyyy"), "")
                    'разбираем '1.4 (PS_REKV)
                    datReestrClientValue = VK.Read_PS_REKV_by_ID(_resident_id, _ps_id, "DGR")
                    Dim p14PSReestr As String = IIf(datReestrClientValue.ToString.Length > 0, Format(datReestrClientValue, "dd.MM.yyyy"), "")

                    'Вызываем процедуру получение расчетного PS.1'14 "Дата внесения записи в государственный реестр" по данным RESIDENTS
                    Dim p14ClientReestr As String = ""
                    ' An empty result means the expected date could not be derived. A non-empty
                    ' result that differs from the passport value means a mismatch. Either case
                    ' lets the user continue or abort.
                    p14ClientReestr = FrmRESIDENT.GetPS14RegDate138I(strType, datDGR, datDGREG)
                    'Сравниваем рассчитаное значение PS.1'14 с фактическим PS.1'14
                    If p14ClientReestr.Length = 0 Then
                        'Не удалось расчитать значение
                        If BCCAS.Message.Question("Для текущего Клиента Банка по данным справочника Клиентов Банка не удалось определить значение поля ""1.4. Дата внесения записи в государственный реестр"" формы ПС." & vbCrLf & vbCrLf _
                                                  & If(p14PSReestr.Length > 0, "Дата, указанная в ПС, может быть некорректной." & vbCrLf & vbCrLf, "") _
                                                  & "Воспользуйтесь следующими рекомендациями до или после переоформления ПС:" & vbCrLf _
                                                  & "1. Заполните данные о государственной регистрации Клиента Банка в режиме коррекции Клиента Банка;" & vbCrLf _
                                                  & "2. Перенесите информацию Клиента Банка в ПС.", "Продолжить переоформление ПС?", Text, _
                                                  False) = DialogResult.No Then
                            Throw New Exception("")
                        End If
                    ElseIf p14ClientReestr <> p14PSReestr Then
                        'Не корректное значение (не совпадают расчетные PS.1'14 с фактическими PS.1'14)
                        If BCCAS.Message.Question("Для текущего Клиента Банка данные о государственной регистрации Клиента Банка, указанные в справочнике Клиентов Банка, не совпадают со значением поля ""1.4. Дата внесения записи в государственный реестр"" формы ПС." & vbCrLf & vbCrLf _
                                                   & "Воспользуйтесь следующими рекомендациями до или после переоформления ПС:" & vbCrLf _
                                                   & "1. Проверьте корректность данных о государственной регистрации Клиента Банка в режиме коррекции Клиента Банка;" & vbCrLf _
                                                   & "2. Перенесите информацию Клиента Банка в ПС.", "Продолжить переоформление ПС?", Text, _
                                                   False) = DialogResult.No Then
                            Throw New Exception("")
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            ' Prompts answered No throw an exception with no message, so no second warning
            ' appears. errorControl may still point at a field to select.
            If Not String.IsNullOrEmpty(ex.Message) Then BCCAS.Message.Warning(ex.Message, Text)
            VK.SelectTextInControl(errorControl)
            Return False
        End Try
        Return True
    End Function

    Private Sub tbN_PS_MOD_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_PS_MOD.TextChanged
        ' Filters the typed text as a number on every change; Check parses it later with
        ' Integer.Parse.
        Common.FiltrInputNumber(tbN_PS_MOD)
    End Sub

    Private Sub tbD_PS_MOD_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PS_MOD.Leave
        ' Normalises the date on leaving the field, then redoes the cutoff test from FillFields so
        ' the basis group follows the edited date.
        Common.FormatInputDate(tbD_PS_MOD, True)
        If tbD_PS_MOD.Text.Trim.Length > 0 AndAlso Common.FormatDateForEqual(tbD_PS_MOD.Text.Trim) < Common.FormatDateForEqual("01.10.2012") Then
            gbPEREOF_OSN.Enabled = False
        Else
            gbPEREOF_OSN.Enabled = True
        End If
    End Sub

    Private Sub tbD_PS_MOD_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PS_MOD.TextChanged
        ' The date fields filter input on every change and are normalised on Leave, so Check and
        ' the save code receive text in the dd.MM.yyyy form.
        Common.FiltrInputDate(tbD_PS_MOD)
    End Sub

    Private Sub tbD_PRED_PEREOF_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_PEREOF.Leave
        Common.FormatInputDate(tbD_PRED_PEREOF, True)
    End Sub

    Private Sub tbD_PRED_PEREOF_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_PEREOF.TextChanged
        Common.FiltrInputDate(tbD_PRED_PEREOF)
    End Sub

    Private Sub tbD_SIGN_PEREOF_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_SIGN_PEREOF.TextChanged
        Common.FiltrInputDate(tbD_SIGN_PEREOF)
    End Sub

    Private Sub tbD_SIGN_PEREOF_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SIGN_PEREOF.Leave
        ' The "signing date equals start date" check box only makes sense once a signing date
        ' exists, so it is enabled only when the field is non-empty.
        Common.FormatInputDate(tbD_SIGN_PEREOF, True)
        cbD_SIGN_EQ_D_BEGIN.Enabled = Not String.IsNullOrEmpty(tbD_SIGN_PEREOF.Text)
    End Sub

    Private Sub tbD_SIGN_PEREOF_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SIGN_PEREOF.EnabledChanged
        ' Mirrors the date field's enabled state, which ChangePereofOsnInformation toggles for
        ' basis p8_9; that method then tightens it again to require a non-empty date.
        cbD_SIGN_EQ_D_BEGIN.Enabled = tbD_SIGN_PEREOF.Enabled
    End Sub

    Private Sub tbD_END_PREV_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END_PREV.Leave
        Common.FormatInputDate(tbD_END_PREV, True)
    End Sub

    Private Sub tbD_END_PREV_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END_PREV.TextChanged
        Common.FiltrInputDate(tbD_END_PREV)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closing does not save, and records already saved by earlier clicks stay in the database.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Called when a basis button becomes checked. It highlights the new button in blue, returns
    ''' the previous one to black, and enables or disables the dependent fields. It also stores the
    ''' button in currentRbPereofOsn, whose Tag is the basis code later sent to the database.
    ''' </summary>
    Private Sub ChangePereofOsnInformation(ByVal rb As RadioButton)
        ' Layout is suspended so that the many Enabled changes are laid out once, at ResumeLayout.
        gbPEREOF_OSN.SuspendLayout()
        rb.ForeColor = Color.FromArgb(0, 102, 204)
        ' Only basis p8_8 uses the earlier end date, matching the save, which sends @D_END_PREV
        ' only for that basis.
        If rb Is rbPEREOF_OSN_p8_8 Then
            txtPEREOF_OSN_p8_8.Enabled = True
            tbD_END_PREV.Enabled = True
        Else
            txtPEREOF_OSN_p8_8.Enabled = False
            tbD_END_PREV.Enabled = False
        End If
        ' Basis p8_9 disables the submission date, document number and signing date. Disabling the
        ' signing date also disables the check box through its EnabledChanged handler.
        If rb Is rbPEREOF_OSN_p8_9 Then
            txtD_PRED_PEREOF.Enabled = False
            tbD_PRED_PEREOF.Enabled = False
            txtN_DOC_PEREOF.Enabled = False
            tbN_DOC_PEREOF.Enabled = False
            txtD_SIGN_PEREOF.Enabled = False
            tbD_SIGN_PEREOF.Enabled = False
        Else
            txtD_PRED_PEREOF.Enabled = True
            tbD_PRED_PEREOF.Enabled = True
            txtN_DOC_PEREOF.Enabled = True
            tbN_DOC_PEREOF.Enabled = True
            txtD_SIGN_PEREOF.Enabled = True
            tbD_SIGN_PEREOF.Enabled = True
        End If
        ' Example: a non-p8_9 basis with an empty signing date leaves the check box disabled, and
        ' its EnabledChanged handler then clears any tick.
        cbD_SIGN_EQ_D_BEGIN.Enabled = (tbD_SIGN_PEREOF.Enabled And Not String.IsNullOrWhiteSpace(tbD_SIGN_PEREOF.Text))
        If currentRbPereofOsn IsNot Nothing Then
            currentRbPereofOsn.ForeColor = Color.Black
        End If
        ' Must run after the old button's colour is reset, since currentRbPereofOsn still points
        ' to the previous button until this line.
        currentRbPereofOsn = rb
        gbPEREOF_OSN.ResumeLayout()
    End Sub

    'Контролы 'Основания для переоформления ПС'.
    Dim currentRbPereofOsn As RadioButton = Nothing

    ''' <summary>
    ''' Each handler reacts only to the button becoming checked, so unchecking the previous button
    ''' does not call ChangePereofOsnInformation a second time.
    ''' </summary>
    Private Sub rbPEREOF_OSN_p8_4_a3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPEREOF_OSN_p8_4_a3.CheckedChanged
        If CType(sender, RadioButton).Checked Then ChangePereofOsnInformation(CType(sender, RadioButton))
    End Sub

    Private Sub rbPEREOF_OSN_p8_8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPEREOF_OSN_p8_8.CheckedChanged
        If CType(sender, RadioButton).Checked Then ChangePereofOsnInformation(CType(sender, RadioButton))
    End Sub

    Private Sub rbPEREOF_OSN_p7_10_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPEREOF_OSN_p7_10.CheckedChanged
        If CType(sender, RadioButton).Checked Then ChangePereofOsnInformation(CType(sender, RadioButton))
    End Sub

    Private Sub rbPEREOF_OSN_p8_9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPEREOF_OSN_p8_9.CheckedChanged
        If CType(sender, RadioButton).Checked Then ChangePereofOsnInformation(CType(sender, RadioButton))
    End Sub

    Private Sub rbPEREOF_OSN_XmlChangeKVALK_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPEREOF_OSN_XmlChangeKVALK.CheckedChanged
        If CType(sender, RadioButton).Checked Then ChangePereofOsnInformation(CType(sender, RadioButton))
    End Sub

    Private Sub rbPEREOF_OSN_p8_4_a1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPEREOF_OSN_p8_4_a1.CheckedChanged
        If CType(sender, RadioButton).Checked Then ChangePereofOsnInformation(CType(sender, RadioButton))
    End Sub

    Private Sub tbN_PS_MOD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_PS_MOD.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter acts like Tab here: focus moves to the next control in tab order, wrapping at
            ' the end.
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbPRIM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPRIM.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter in the note field wraps back to the number field instead of inserting a line
            ' break.
            tbN_PS_MOD.Focus()
        End If
    End Sub

    Private Sub tbD_PS_MOD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PS_MOD.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbD_PRED_PEREOF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PRED_PEREOF.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbN_DOC_PEREOF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_DOC_PEREOF.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbD_SIGN_PEREOF_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_SIGN_PEREOF.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter in the signing date jumps straight to the note field, skipping the controls in
            ' between in tab order.
            tbPRIM.Select()
        End If
    End Sub

    Private Sub cbD_SIGN_EQ_D_BEGIN_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbD_SIGN_EQ_D_BEGIN.EnabledChanged
        ' EnabledChangedByForm is tested first; when it returns True the handler leaves the tick
        ' alone.
        If EnabledChangedByForm() Then Exit Sub
        ' A disabled check box never keeps a tick, so a stale value cannot be sent later.
        If Not cbD_SIGN_EQ_D_BEGIN.Enabled Then cbD_SIGN_EQ_D_BEGIN.Checked = False
    End Sub

    'Проверка переоформления ПС на наличие нарушений.
    Private Function CheckViolations() As Integer
        'Флаг наличия кодов ошибок при выполнении процедуры.
        Dim ERR_FLAG As Boolean = False
        'Фиктивное возвращаемое значение функции, используемое при проверке переоформления ПС на наличие нарушений.
        Dim returnValue As Integer = 0
        'Флаги наличия нарушений статей 138.8.4, 138.8.8 при выполнении процедуры PS_MOD_CHECK_VIOLATIONS.
        FLAG_138_8_4 = False
        ' Runs PS_MOD_CHECK_VIOLATIONS with the current form values, keeps its result sets in
        ' DS_VIOLATIONS, and shows FrmListViolations_PS when either rule is flagged. It returns
        ' that dialog's result as an Integer (1 OK, 3 Abort), or 0 when no dialog was shown or the
        ' check failed, in which case the save goes ahead without adding violations.
        FLAG_138_8_8 = False
        Try
            Dim _MOD_ID As String
            If _userOperation = Action.Insert Then
                ' On insert there is no record yet, so @MOD_ID is passed as the SQL literal NULL.
                _MOD_ID = "NULL"
            Else
                _MOD_ID = FrmPS_MOD.FGrid.Item(FrmPS_MOD.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, FrmPS_MOD.FTSColumnsCount, "MOD_ID")).ToString
            End If
            ' The call is built as a single EXECUTE string. The basis code is NULL when the group
            ' is disabled, and the dates are formatted by Common.FormatDateForSQL.
            Dim dSignPereof As SqlClient.SqlDataAdapter = _
                New SqlClient.SqlDataAdapter("EXECUTE PS_MOD_CHECK_VIOLATIONS " & " @BANK_ID	    = " & BCCAS.Current.Bank.ID.ToString & ",  @RESIDENT_ID   = " & _
                    _resident_id.ToString & ",  @PS_ID         = " & _ps_id.ToString & ",  @MOD_ID        = " & _
                    _MOD_ID & ",  @DECADE        = " & VK.DefCurrentDecade().ToString & ", @PRIZ_PEREOF   = " & IIf(gbPEREOF_OSN.Enabled = True, CType(currentRbPereofOsn.Tag, Object), "NULL") & ", " & _
                    " @D_SIGN_PEREOF = " & Common.FormatDateForSQL(tbD_SIGN_PEREOF.Text.Trim()) & "," & _
                    " @D_PRED_PEREOF = " & Common.FormatDateForSQL(tbD_PRED_PEREOF.Text.Trim()) & "," & _
                    " @D_END_PREV    = " & Common.FormatDateForSQL(tbD_END_PREV.Text.Trim()) & "," & _
                    " @FLAG_138_8_4  = " & Convert.ToInt16(bln138_8_4_HANDE) & ", " & _
                    " @FLAG_138_8_8  = " & Convert.ToInt16(bln138_8_8_HANDE) & ", " & _
                    " @RC_181_7_4    = 0" & ", " & _
                    " @RC_181_7_8    = 0" & ", " & _
                    " @RC_181_7_9    = 0" & ", " & _
                    " @RC_138_8_4    = 0" & ", " & _
                    " @RC_138_8_8	= 0", gConString)
            dSignPereof.SelectCommand.CommandTimeout = gCommandTimeout
            'Обнуление выборки.
            DS_VIOLATIONS.Clear()
            ' Clearing first drops the rows from any earlier run, for example an earlier click
            ' that failed validation on the server.
            dSignPereof.Fill(DS_VIOLATIONS)
            'Результирующий код 'Дата пролонгации обязательств по контракту (договору) меньше или равна дате завершения обязательств до пролонгации'
            'в случае если проверяемая статья найдена в Перечисле норм Положения.
            'Параметры:
            '@RC_138_8_4	        int		= NULL OUTPUT,	// Результирующий код статьи 138.8.4.
            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_8_4")) Then
                ' Code "10" flags rule 138.8.4 as violated; code "30" means the rule is missing
                ' from the list of norms and only raises the error message below.
                Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_8_4").ToString
                    Case "10"
                        FLAG_138_8_4 = True
                    Case "30"
                        'Статья не найдена в Перечне норм Положения.
                        ERR_FLAG = True
                End Select
            End If
            'Результирующий код 'Дата завершения исполнения обязательств до пролонгации контракта (договора) не совпадает с текущей датой завершения исполнения обязательтв по контракту (договору)'
            'в случае если проверяемая статья найдена в Перечисле норм Положения.
            'Параметры:
            '@RC_138_8_8	int		= NULL OUTPUT	// Результирующий код статьи 138.8.8.        
            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_8_8")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_8_8").ToString
                    Case "10"
                        FLAG_138_8_8 = True
                    Case "30"
                        'Статья не найдена в Перечне норм Положения.
                        ERR_FLAG = True
                End Select
            End If

            'Ошибка в структуре Перечня норм Положения.
            If ERR_FLAG Then
                ' The error is only reported; any flag already set still opens the violation list.
                MsgError("Одна или несколько норм нормативных правовых актов," & vbCrLf & _
                         "выбранных в Настройке выявления нарушений -" & vbCrLf & _
                         "не найдена(ы) в Перечне норм нормативных правовых актов." & vbCrLf & _
                         "Информация в Перечне норм нормативных правовых актов нарушена." & vbCrLf & _
                         "Обратитесь к администраторам системы или разработчикам для " & vbCrLf & _
                         "восстановления информации Перечня норм нормативных правовых актов.", Me.Text)
            End If
            'Отображение Списка нарушений.
            If FLAG_138_8_4 Or FLAG_138_8_8 Then
                Dim FrmViol As New FrmListViolations_PS
                FrmViol.NameFormFrom = Name
                'Сохранение выбора действий после выполнения процедуры PS_MOD_CHECK_VIOLATIONS.
                returnValue = FrmViol.ShowDialog()
                FrmViol.Dispose()
            End If
        Catch EX As Exception
            ' Any failure, including an empty table 1, is reported here and the function returns
            ' 0, so the save is not blocked.
            MsgError("Ошибка при выполнении процедуры PS_MOD_CHECK_VIOLATIONS." & vbCrLf & EX.ToString, Me.Text)
        Finally
            ' The shared connection gConString is closed whether the check succeeded or failed.
            gConString.Close()
        End Try

        Return returnValue
    End Function

    'Добавление Нарушений в Текущий отчетный период.
    'Вх. Парам.: MOD_ID - ID переоформления ПС, при добавлении/корректировки которого
    '            будут добавлены нарушения в Текущий отчетный период.    
    Private Sub ViolationAdd(ByVal MOD_ID As String)
        'Выборка результатов процедуры VIOLATIONS_INSERT.
        Dim DS As New DataSet
        ' Inserts each violation row from DS_VIOLATIONS table 0 that IsSelectViolation accepts,
        ' tied to the given record ID through @SPR_TYPE 'PS_MOD' and @MOD_ID. It depends on
        ' CheckViolations having filled the data set during the same save.
        Dim result As Integer
        'Заголовок для сообщений об ошибках.
        Dim title As String = "Добавление нарушения в текущий отчетный период"
        Try
            For i As Int16 = 0 To DS_VIOLATIONS.Tables(0).Rows.Count - 1
                ' Rows are matched by act number and paragraph, both trimmed and upper-cased, for
                ' example " p8 " becomes "P8".
                If IsSelectViolation(DS_VIOLATIONS.Tables(0).Rows(i).Item("N_ACCEPT_AKT").ToString.Trim.ToUpper, _
                            DS_VIOLATIONS.Tables(0).Rows(i).Item("N_PUNKT").ToString.Trim.ToUpper, Me) Then
                    'Добавление нарушения в таблицу VIOLATION.
                    Dim dCheckViolationInsert As SqlClient.SqlDataAdapter = _
                        New SqlClient.SqlDataAdapter("EXECUTE VIOLATIONS_INSERT " & _
                            "@BANK_ID	            = " & BCCAS.Current.Bank.ID & ", " & _
                            " @UID                 = " & BCCAS.Current.User.UID & ", " & _
                            " @YEAR                = '" & DS_VIOLATIONS.Tables(0).Rows(i).Item("YEAR") & "', " & _
                            " @MONTH               = '" & DS_VIOLATIONS.Tables(0).Rows(i).Item("MONTH") & "', " & _
                            " @DECADE              = " & DS_VIOLATIONS.Tables(0).Rows(i).Item("DECADE").ToString & ", " & _
                            " @RESIDENT_ID         = " & _resident_id.ToString & ", " & _
                            " @VIOLATION_ID_ORIGINAL   = " & DS_VIOLATIONS.Tables(0).Rows(i).Item("VIOLATION_ID").ToString & ", " & _
                            " @VIOLATION_TYPE      = " & DS_VIOLATIONS.Tables(0).Rows(i).Item("VIOLATION_TYPE").ToString & ", " & _
                            " @DATE_VIOLATION      = " & Common.FormatDateForSQL(Format(DS_VIOLATIONS.Tables(0).Rows(i).Item("DATE_VIOLATION"), "dd.MM.yyyy")) & ", " & _
                            " @DATE_DEF_VIOLATION  = " & Common.FormatDateForSQL(Format(gBaseDate, "dd.MM.yyyy")) & ", " & _
                            " @N_KONTR             = " & _
                            IIf(IsDBNull(DS_VIOLATIONS.Tables(0).Rows(i).Item("N_KONTR")), _
                            "NULL", "'" & DS_VIOLATIONS.Tables(0).Rows(i).Item("N_KONTR").ToString.Replace("'", "''") & "'") & ", " & _
                            " @D_KONTR             = " & _
                            IIf(IsDBNull(DS_VIOLATIONS.Tables(0).Rows(i).Item("D_KONTR")), "NULL", _
                            FormatDateForSQL(Format(DS_VIOLATIONS.Tables(0).Rows(i).Item("D_KONTR"), "dd.MM.yyyy"))) & ", " & _
                            " @KOD_VAL             = " & _
                            IIf(IsDBNull(DS_VIOLATIONS.Tables(0).Rows(i).Item("KOD_VAL")), _
                            "NULL", "'" & DS_VIOLATIONS.Tables(0).Rows(i).Item("KOD_VAL").ToString.Replace("'", "''") & "'") & ", " & _
                            " @SUM_VIOLATION       = " & _
                            IIf(IsDBNull(DS_VIOLATIONS.Tables(0).Rows(i).Item("SUM_VIOLATION")), "NULL", _
                            FormatSumForSQL(DS_VIOLATIONS.Tables(0).Rows(i).Item("SUM_VIOLATION").ToString)) & ", " & _
                            " @SPR_TYPE            = '" & "PS_MOD" & "', " & _
                            " @PS_ID               = " & _ps_id.ToString & ", " & _
                            " @MOD_ID              = " & MOD_ID & ", " & _
                            " @SPR_D_CHECK         = " & Common.FormatDateForSQL(Format(DS_VIOLATIONS.Tables(0).Rows(i).Item("SPR_D_CHECK"), "dd.MM.yyyy")) & ", " & _
                            " @SPR_COUNT_DIFF      = " & DS_VIOLATIONS.Tables(0).Rows(i).Item("SPR_COUNT_DIFF").ToString & ", " & _
                            " @VIOLATION_ID        = 0, " & _
                            " @VIOLATION_NPP       = 0, " & _
                            " @RC                  = 0", gConString)
                    ' DS is reused for every row, so it is cleared before each fill and the RC
                    ' column is read from row 0 of table 0.
                    dCheckViolationInsert.SelectCommand.CommandTimeout = gCommandTimeout
                    DS.Clear()
                    dCheckViolationInsert.Fill(DS)
                    result = CInt(DS.Tables(0).Rows(0).Item("RC"))
                    ' 0 moves on to the next row. Codes 40, 10 and 130 show their message and stop
                    ' the loop, so rows after a failure are not inserted while earlier ones stay
                    ' saved.
                    Select Case result
                        Case 0 'Операция выполнена успешно.
                        Case 40
                            MsgError("Код валюты отсутствует в справочнике.", title)
                            Exit For
                        Case 10
                            MsgError("Ошибка при добавлении записи.", title)
                            Exit For
                        Case 130
                            MsgError("Дублирование информации." & vbNewLine & _
                                     "Для данного нарушения - уже есть запись с такой же нормой нормативного правового акта.", title)
                            Exit For
                    End Select
                End If
            Next i
        Catch EX As Exception
            ' An exception also ends the loop, and rows inserted before it remain in place.
            MsgError("Ошибка при добавлении нарушения в таблицу VIOLATION." & vbCrLf & _
                EX.ToString, title)
        Finally
            ' Closes the shared connection after the loop, as CheckViolations does.
            gConString.Close()
        End Try
    End Sub

End Class
