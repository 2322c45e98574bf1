' Dialog in which the user picks a target reporting period (year, month, ten-day decade) and then
' copies or moves one violation row, or every chosen row of the calling grid, into that period.
' The caller sets sHeader, sPeriodHeader and Action, passes the grid, the row and the single/all
' flag to the constructor, then shows the form. Load fills the period pickers and preselects a
' default period derived from Common.gBaseDate. BtnRun_Click checks the period, warns when archive
' files already exist for it, and hands off to the single-row or bulk routine. Both routines read
' the source period from Frm4498U's filter controls and call VIOLATIONS_MOVE for each row; for
' MOVE they then remove the source through DeleteItemAfterMove and refill the grid on Frm4498U.
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports BCCAS.Data
Imports BCCAS.Current

Public Class FrmMoveViolations
    ''' <summary>
    ''' Title for the form caption. The caller must set it before Show, because Load copies it into
    ''' Me.Text. The bulk routine also uses it as the title of its nothing-to-process message.
    ''' </summary>
    Public sHeader As String
    ''' <summary>
    ''' Caption for the period group box, copied in Load, so it too must be set before the form
    ''' loads.
    ''' </summary>
    Public sPeriodHeader As String
    ''' <summary>
    ''' Selects the operation. "MOVE" runs the archive-journal checks and deletes the source after
    ''' each successful copy. Any other value, such as "COPY", only copies. The comparison is
    ''' case-sensitive.
    ''' </summary>
    Public Action As String
    ''' <summary>
    ''' Grid on the calling form. Its CurrentRow and ChosenRows decide what is processed, and its
    ''' FindForm result is cast to Frm4498U so that form can be refilled.
    ''' </summary>
    Dim GridVIOL As GridView
    ''' <summary>
    ''' Row whose cells supply the IDs and the displayed details in the single-row path.
    ''' </summary>
    Dim Row As DataGridViewRow
    ''' <summary>
    ''' 0 means act on Row only; any other value means act on every row in GridVIOL.ChosenRows. It
    ''' also picks singular or plural wording in the archive warning.
    ''' </summary>
    Dim CurAllItem As Short = 0

    ''' <summary>
    ''' Only stores the grid, row and mode. The header fields and Action must be assigned separately
    ''' before the form loads.
    ''' </summary>
    Public Sub New(ByRef _GridVIOL As DataGridView, _
                   ByRef _Row As DataGridViewRow, _
                   ByVal _CurAllItem As Short)
        InitializeComponent()

        GridVIOL = _GridVIOL
        Row = _Row
        CurAllItem = _CurAllItem
    End Sub

    ''' <summary>
    ''' Builds the month, year and decade lists and preselects a default target period relative to
    ''' Common.gBaseDate.
    ''' </summary>
    Private Sub FrmMoveViolations_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lYear As Integer

        Me.Text = Me.sHeader
        Me.gbPeriod.Text = Me.sPeriodHeader

        Me.cmbMonth.Items.Clear()
        Me.cmbMonth.Items.Add("Январь")
        Me.cmbMonth.Items.Add("Февраль")
        Me.cmbMonth.Items.Add("Март")
        Me.cmbMonth.Items.Add("Апрель")
        Me.cmbMonth.Items.Add("Май")
        Me.cmbMonth.Items.Add("Июнь")
        Me.cmbMonth.Items.Add("Июль")
        Me.cmbMonth.Items.Add("Август")
        Me.cmbMonth.Items.Add("Сентябрь")
        Me.cmbMonth.Items.Add("Октябрь")
        Me.cmbMonth.Items.Add("Ноябрь")
        Me.cmbMonth.Items.Add("Декабрь")
        ' The month list is zero-based, so a base date in March (Month 3) selects index 2.
        Me.cmbMonth.SelectedIndex = Common.gBaseDate.Month - 1

        Me.cmbYear.Items.Clear()
        ' Years run from 2018 through the year after the base date, so base year 2024 gives
        ' 2018..2025. The base year is then selected by exact text match.
        For lYear = 2018 To Common.gBaseDate.Year + 1
            Me.cmbYear.Items.Add(CStr(lYear))
        Next
        Me.cmbYear.SelectedIndex = Me.cmbYear.FindStringExact(Common.gBaseDate.Year.ToString)

        Me.cmbDecade.Items.Clear()
        Me.cmbDecade.Items.Add("1  (1   -   10 число месяца)")
        Me.cmbDecade.Items.Add("2  (11  -   20 число месяца)")
        Me.cmbDecade.Items.Add("3  (21  -   последнее число месяца)")

        ' Picks the default decade from the base day. Days 1-3 point at the last decade of the
        ' previous month, 4-13 at decade 1, 14-23 at decade 2, and later days at decade 3.
        ' Example: 2 March gives February, decade 3; 15 March gives March, decade 2.
        Select Case Common.gBaseDate.Day
            Case Is <= 3
                If cmbMonth.SelectedIndex > 0 Then
                    cmbMonth.SelectedIndex = cmbMonth.SelectedIndex - 1
                    Me.cmbDecade.SelectedIndex = 2
                ElseIf CInt(Me.cmbYear.Text) > 2018 Then
                    cmbYear.SelectedIndex = cmbYear.SelectedIndex - 1
                    Me.cmbMonth.SelectedIndex = 11
                    Me.cmbDecade.SelectedIndex = 2
                Else
                    ' January 2018 has no earlier period in the list, so the first decade of that
                    ' month is kept.
                    Me.cmbDecade.SelectedIndex = 0
                End If
            Case Is <= 13
                Me.cmbDecade.SelectedIndex = 0
            Case Is <= 23
                Me.cmbDecade.SelectedIndex = 1
            Case Else
                Me.cmbDecade.SelectedIndex = 2
        End Select

    End Sub

    ''' <summary>
    ''' Checks the chosen period, warns about existing archive files, then runs the single or bulk
    ''' operation. The form stays open only when the operation returns 1, the same-period case, so
    ''' the user can pick another period.
    ''' </summary>
    Private Sub BtnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRun.Click
        Dim sMonth, sYear As String
        Dim iDecade As Integer

        ' Zero-pads the month to two characters: index 0 gives "01" and index 9 gives "10". Both
        ' copy routines repeat the same padding for their own months.
        sMonth = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
        sYear = Me.cmbYear.Text.Trim
        iDecade = Me.cmbDecade.SelectedIndex + 1
        ' Compares year and month as a "YYYYMM" string. Because the year has four digits and the
        ' month is padded, text order matches date order: "200709" < "200710" and "201801" >
        ' "200710".
        If (sYear & sMonth) < "200710" Then
            Beep()
            MsgBox("Информация о нарушениях лицами, осуществляющими валютные операции, актов валютного законодательства" & vbCrLf & "РФ и актов органов валютного регулирования в ЦБ России ведется, начиная с отчётной" & vbCrLf & "информации за октябрь 2007 года.", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        ' When VK.Check_ARHOS_EXISTS returns True for the bank and the target year, month and
        ' decade, the user is warned that archive files exist for that period. Only OK continues;
        ' Cancel closes the form with nothing changed.
        If VK.Check_ARHOS_EXISTS(Common.gBANK_ID, sYear, sMonth, iDecade) Then
            If MsgBox("Обратите внимание !" & vbCrLf & vbCrLf & _
                      "Вы " & IIf(Action = "MOVE", "переносите", "копируете") & " информацию о нарушени" & IIf(CurAllItem = 0, "и", "ях") & " в отчётный период:" & vbCrLf & _
                      "год - " & sYear & ", месяц - " & sMonth & ", декада - " & iDecade.ToString & "." & vbCrLf & vbCrLf & _
                      "Но, в Журнале регистрации архивных файлов ЭС уже есть информация о сформированных архивных файлов ЭС за данный отчётный период." & vbCrLf & vbCrLf & _
                      "Если Вы планируете переформировать ранее сформированные архивные файлы ЭС или сформировать ещё один архивный файл ЭС за данный отчётный период, то Вы можете продолжить выполнение операции." & vbCrLf & vbCrLf & _
                      "Если Вы не планируете переформировать ранее сформированные архивные файлы ЭС или сформировать ещё один архивный файл ЭС за данный отчётный период, то рекомендуем Вам отразить информацию о " & IIf(CurAllItem = 0, "данном нарушении", "данных нарушениях") & " в отчётном периоде, по которому ещё не формировались архиные файлы ЭС." & vbCrLf & vbCrLf & _
                      "Продолжить выполнение операции?", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") <> vbOK Then
                Me.Close()
                Exit Sub
            End If
        End If

        ' Both routines return 1 only for the same-period case. Every other outcome, success or
        ' error, closes the form here; the bulk routine also closes it itself.
        If Me.CurAllItem = 0 Then
            If Me.CopyOrMoveCurItemToNextMonth() <> 1 Then
                Me.Close()
            Else
                Exit Sub
            End If
        Else
            If Me.CopyOrMoveAllToNextMonth <> 1 Then
                Me.Close()
            Else
                Exit Sub
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies or moves the single violation in Row to the chosen period. Returns 1 when the target
    ''' equals the current filter period, otherwise 0 whatever the outcome. The order is: guard
    ''' checks, archive-journal checks for MOVE, user confirmation, VIOLATIONS_MOVE, deletion of the
    ''' source for MOVE, then an optional jump to the target period.
    ''' </summary>
    Private Function CopyOrMoveCurItemToNextMonth() As Integer
        Dim ds As New DataSet
        Dim Err, iRESIDENT_ID, iVIOLATION_ID, iVIOLATION_NPP, iDECADE_TO As Integer
        Dim sYEAR_FROM, sMONTH_FROM, sDECADE_FROM As String, sYEAR_TO, sMONTH_TO, sDecade_str As String
        Dim sTITLE_MSG As String = ""

        CopyOrMoveCurItemToNextMonth = 0

        ' The grid must have a current row, although the data used afterwards is read from Row.
        If GridVIOL.CurrentRow Is Nothing Then
            MsgBox("В списочной форме отсутствуют записи для переноса или копирования.", MsgBoxStyle.Information, sTITLE_MSG)
            Exit Function
        End If

        ' Compares the target with the period Frm4498U's filter currently shows, using the month
        ' text, the year text and the decade index.
        If (Me.cmbMonth.Text.Trim = Frm4498U.psMonth.Text.Trim And _
            Me.cmbYear.Text.Trim = Frm4498U.psYear.Text.Trim And _
            Me.cmbDecade.SelectedIndex = Frm4498U.psDecade.SelectedIndex) Then
            MsgBox("Выбран тот же отчётный период для переноса или копирования нарушения.", MsgBoxStyle.Information, Me.Text)
            Me.cmbMonth.Focus()
            CopyOrMoveCurItemToNextMonth = 1
            Exit Function
        End If

        ' The source period comes from Frm4498U's filter. The source decade is not sent to any
        ' procedure below; only the source year and month are.
        sMONTH_FROM = IIf(Len(CStr(Frm4498U.psMonth.SelectedIndex + 1)) < 2, "0" & CStr(Frm4498U.psMonth.SelectedIndex + 1), CStr(Frm4498U.psMonth.SelectedIndex + 1))
        sYEAR_FROM = Frm4498U.psYear.Text.Trim
        sDECADE_FROM = CStr(Frm4498U.psDecade.SelectedIndex + 1)

        sMONTH_TO = IIf(Len(CStr(Me.cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(Me.cmbMonth.SelectedIndex + 1), CStr(Me.cmbMonth.SelectedIndex + 1))
        sYEAR_TO = Me.cmbYear.Text.Trim()
        iDECADE_TO = Me.cmbDecade.SelectedIndex + 1

        ' The resident, violation and VIOLATION_NPP cells are the three key values. They are
        ' reused to reselect the new record after the operation.
        iRESIDENT_ID = Convert.ToInt64(Row.Cells("RESIDENT_ID").FormattedValue)
        iVIOLATION_ID = Convert.ToInt64(Row.Cells("VIOLATION_ID").FormattedValue)
        iVIOLATION_NPP = Convert.ToInt64(Row.Cells("VIOLATION_NPP").FormattedValue)

        If Action = "MOVE" Then
            sTITLE_MSG = "Перенос нарушения"
        ElseIf Action = "COPY" Then
            sTITLE_MSG = "Копирование нарушения"
        End If

        ' A non-null PR_CLOSE marks the document as closed, and the row is refused with a message.
        If Not IsDBNull(Row.Cells("PR_CLOSE").Value) Then
            MsgBox("Документ закрыт для редактирования." & vbCrLf & "Для осуществления переноса или копирования нарушения документ необходимо открыть для редактирования.", MsgBoxStyle.Information, sTITLE_MSG)
            Exit Function
        End If

        ' Rows that the system added as recommendations under 173-ФЗ may not change period. This
        ' covers article 19 part 1 points 1-3 and article 24 part 4. Matching trims and
        ' upper-cases each cell's text.
        If Not IsDBNull(Row.Cells("N_ACCEPT_AKT").Value) And Not IsDBNull(Row.Cells("N_PUNKT").Value) Then
            If Row.Cells("PR_USER_ADD").FormattedValue.ToString.Trim.ToUpper = "РЕКОМЕНДОВАНО СИСТЕМОЙ" And _
               Row.Cells("N_ACCEPT_AKT").FormattedValue.ToString.Trim.ToUpper = "173-ФЗ" And _
                  (Row.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 1" Or _
                   Row.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 2" Or _
                   Row.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 3" Or _
                   Row.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper = "СТАТЬЯ 24, ЧАСТЬ 4") Then
                MsgBox("Нарушения 173-ФЗ не могут быть перенесены или копированы в другой отчётный период.", MsgBoxStyle.Information, sTITLE_MSG)
                Exit Function
            End If
        End If

        ' Only a move deletes the source, so only a move checks the two archive journals (ЭС and
        ' ЭСПД) that the delete would also clear.
        If Action = "MOVE" Then
            Dim cmdArhos As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.VIOLATIONS_ARHOS_CHECK_DELETE", CommandType.StoredProcedure)
            With cmdArhos.Parameters
                .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
                .AddWithValue("@YEAR", sYEAR_FROM)
                .AddWithValue("@MONTH", sMONTH_FROM)
                .AddWithValue("@RESIDENT_ID", iRESIDENT_ID)
                .AddWithValue("@VIOLATION_ID", iVIOLATION_ID)
                .AddWithValue("@VIOLATION_NPP", iVIOLATION_NPP)
                .AddWithValue("@RC", 0)
            End With
            Dim infoArhos As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmdArhos)

            ' Return value 0 means nothing is linked, so the move continues. Value 10 means
            ' journal entries exist, and the user must answer Yes to continue. Any other code, or
            ' a failed call, stops the operation. The check receives only the source year and
            ' month.
            Select Case infoArhos.Status
                Case BCCAS.Security.ExecuteCommandStatus.Successful
                    Select Case infoArhos.ReturnValue
                        Case 0
                        Case 10
                            ' Not applies to the whole comparison, so any answer other than Yes
                            ' leaves the function.
                            If Not BCCAS.Message.Question("Внимание!" & vbCrLf & vbCrLf & _
                                                          "После переноса нарушения в другой отчётный период, данное нарушение будет удалено из данного отчётного периода." & vbCrLf & vbCrLf & _
                                                          "По данному нарушению найдена информация в Журнале регистрации архивных файлов ЭС." & vbCrLf & _
                                                          "При удалении данного нарушения автоматически будут удалены все записи из Журнала регистрации архивных файлов ЭС, относящиеся к данному нарушению." & vbCrLf & vbCrLf & _
                                                          "Если архивный файл ЭС уже был направлен в ТУ Банка России, то после удаления информации из Журнала будет невозможно принять извещения о принятии (об отказе в принятии) архивных файлов и ЭС.", _
                                                          "Вы действительно хотите продолжить выполнение операции?" & vbCrLf & vbCrLf & _
                                                          "Для подтверждения операции нажмите кнопку ""Да""." & vbCrLf & _
                                                          "Для отказа от операции нажмите кнопку ""Нет"".", _
                                                          "Удаление нарушения после переноса в другой отчётный период", False) = Windows.Forms.DialogResult.Yes _
                            Then
                                Exit Function
                            End If
                        Case Else
                            BCCAS.Message.Information("Необработанный код возврата: " & infoArhos.ReturnValue.ToString, _
                                                      "Проверка возможности удаления информации о нарушении после переноса в другой отчётный период")
                            Exit Function
                    End Select
                Case Else
                    BCCAS.Message.Error("Ошибка при проверке возможности удаления информацию о нарушении", _
                                        infoArhos.Error, _
                                        "Проверка возможности удаления информации о нарушении после переноса в другой отчётный период")
                    Exit Function
            End Select

            ' The same check and code handling for the ЭСПД journal. It runs only after the ЭС
            ' check passed or was confirmed.
            Dim cmdArhspd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.VIOLATIONS_ARHSPD_CHECK_DELETE", CommandType.StoredProcedure)
            With cmdArhspd.Parameters
                .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
                .AddWithValue("@YEAR", sYEAR_FROM)
                .AddWithValue("@MONTH", sMONTH_FROM)
                .AddWithValue("@RESIDENT_ID", iRESIDENT_ID)
                .AddWithValue("@VIOLATION_ID", iVIOLATION_ID)
                .AddWithValue("@VIOLATION_NPP", iVIOLATION_NPP)
                .AddWithValue("@RC", 0)
            End With
            Dim infoArhspd As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmdArhspd)

            Select Case infoArhspd.Status
                Case BCCAS.Security.ExecuteCommandStatus.Successful
                    Select Case infoArhspd.ReturnValue
                        Case 0
                        Case 10
                            If Not BCCAS.Message.Question("Внимание!" & vbCrLf & vbCrLf & _
                                                          "После переноса нарушения в другой отчётный период, данное нарушение будет удалено из данного отчётного периода." & vbCrLf & vbCrLf & _
                                                          "По данному нарушению найдена информация в Журнале регистрации архивных файлов ЭСПД." & vbCrLf & _
                                                          "При удалении данного нарушения автоматически будут удалены все записи из Журнала регистрации архивных файлов ЭСПД, относящиеся к данному нарушению." & vbCrLf & vbCrLf & _
                                                          "Если архивный файл ЭСПД уже был направлен в ТУ Банка России, то после удаления информации из Журнала будет невозможно принять извещения о принятии (об отказе в принятии) архивных файлов ЭСПД.", _
                                                          "Вы действительно хотите продолжить выполнение операции?" & vbCrLf & vbCrLf & _
                                                          "Для подтверждения операции нажмите кнопку ""Да""." & vbCrLf & _
                                                          "Для отказа от операции нажмите кнопку ""Нет"".", _
                                                          "Удаление нарушения после переноса в другой отчётный период", False) = Windows.Forms.DialogResult.Yes _
                            Then
                                Exit Function
                            End If
                        Case Else
                            BCCAS.Message.Information("Необработанный код возврата: " & infoArhspd.ReturnValue.ToString, _
                                                      "Проверка возможности удаления информации о нарушении после переноса в другой отчётный период")
                            Exit Function
                    End Select
                Case Else
                    BCCAS.Message.Error("Ошибка при проверке возможности удаления информацию о нарушении", _
                                        infoArhspd.Error, _
                                        "Проверка возможности удаления информации о нарушении после переноса в другой отчётный период")
                    Exit Function
            End Select
        End If

        ' Final confirmation listing the client, date, currency, amount and violated norm taken
        ' from Row. Nothing is written unless the answer is Yes.
        If BCCAS.Message.Question("Вы действительно хотите " & IIf(Action = "MOVE", "перенести", "копировать") & " нарушение в указанный отчётный период?" & vbCrLf & vbCrLf & _
                                  "Клиент Банка: " & Row.Cells("NAMER").FormattedValue.ToString.Trim & vbCrLf & _
                                  "Дата нарушения: " & Row.Cells("DATE_VIOLATION").FormattedValue.ToString & vbCrLf & _
                                  "Код валюты: " & Row.Cells("KOD_VAL").FormattedValue.ToString & vbCrLf & _
                                  "Сумма операции / нарушения: " & Row.Cells("SUM_VIOLATION").FormattedValue.ToString & vbCrLf & _
                                  "Нарушенная норма нормативного правового акта: " & Row.Cells("N_ACCEPT_AKT").FormattedValue.ToString & " от " & Row.Cells("D_ACCEPT_AKT").FormattedValue.ToString & " " & Row.Cells("N_PUNKT").FormattedValue.ToString & vbCrLf & vbCrLf & _
                                  "Для подтверждения операции нажмите кнопку ""Да""." & vbCrLf & _
                                  "Для отказа от операции нажмите кнопку ""Нет"".", _
                                  IIf(Action = "MOVE", "Перенос", "Копирование") & " нарушения в другой отчётный период", True) _
        = Windows.Forms.DialogResult.Yes Then
            Try

                ' VIOLATIONS_MOVE serves both actions. It creates the record in the target period
                ' and returns a row with RC plus the new VIOLATION_ID and VIOLATION_NPP. A move is
                ' this copy followed by DeleteItemAfterMove.
                Dim da As New SqlDataAdapter("EXECUTE VIOLATIONS_MOVE  @BANK_ID = @BANK_ID" & _
                                             ",  @YEAR            = @YEAR" & _
                                             ",  @MONTH           = @MONTH" & _
                                             ",  @VIOLATION_ID    = @VIOLATION_ID" & _
                                             ",  @VIOLATION_NPP   = @VIOLATION_NPP" & _
                                             ",  @YEAR_TO         = @YEAR_TO" & _
                                             ",  @MONTH_TO        = @MONTH_TO" & _
                                             ",  @DECADE_TO       = @DECADE_TO" & _
                                             ",  @RESIDENT_ID     = @RESIDENT_ID" & _
                                             ",  @UID             = @UID" & _
                                             ",  @VIOLATION_ID_NEW  = 0,  @VIOLATION_NPP_NEW = 0,  @RC                = 0", Common.gConString)
                With da.SelectCommand.Parameters
                    .AddWithValue("@BANK_ID", Common.gBANK_ID)
                    .AddWithValue("@YEAR", Trim(sYEAR_FROM))
                    .AddWithValue("@MONTH", Trim(sMONTH_FROM))
                    .AddWithValue("@VIOLATION_ID", iVIOLATION_ID)
                    .AddWithValue("@VIOLATION_NPP", iVIOLATION_NPP)
                    .AddWithValue("@YEAR_TO", sYEAR_TO.Trim)
                    .AddWithValue("@MONTH_TO", sMONTH_TO.Trim)
                    .AddWithValue("@DECADE_TO", iDECADE_TO)
                    .AddWithValue("@RESIDENT_ID", iRESIDENT_ID)
                    .AddWithValue("@UID", BCCAS.Current.User.UID)
                End With
                da.SelectCommand.CommandTimeout = Common.gCommandTimeout
                da.Fill(ds)
                ' Reads the return code from the first row of the first result table. If the
                ' procedure returns no rows, the indexing throws and the Catch below reports it.
                Err = ds.Tables(0).Rows(0).Item("RC")

                ' Code 10 shows an error, and any other non-zero code ends silently. In both cases
                ' the source stays untouched, because the delete runs only on 0.
                If Err <> 0 Then
                    If Err = 10 Then
                        Common.MsgError("Ошибка при " & IIf(Action = "MOVE", "переносе", "копировании") & " записи.", sTITLE_MSG)
                    End If
                    Exit Function
                Else
                    If Action = "MOVE" Then
                        DeleteItemAfterMove(sYEAR_FROM, sMONTH_FROM, iRESIDENT_ID.ToString, iVIOLATION_ID.ToString, iVIOLATION_NPP.ToString)
                    End If
                End If

                ' After a move the source row is gone, so the calling form's grid is refilled. The
                ' Tag value is set before every FillGrid call in this file.
                If Action = "MOVE" Then
                    Frm4498U.psbtnRunFilter.Tag = "Обновляем фильтр"
                    DirectCast(GridVIOL.FindForm(), Frm4498U).FillGrid()
                    sDecade_str = "Перенос нарушения в другой отчётный период выполнен."
                Else
                    sDecade_str = "Копирование нарушения в другой отчётный период выполнено."
                End If

                ' Optionally switches the calling form's filter to the target period. It then
                ' selects the new record by the same resident ID plus the new IDs returned by
                ' VIOLATIONS_MOVE.
                If BCCAS.Message.Question(sDecade_str & vbCrLf & "Вы хотите перейти в этот отчётный период?", Me.Text, False) = Windows.Forms.DialogResult.Yes Then
                    Frm4498U.psMonth.SelectedIndex = Frm4498U.psMonth.FindStringExact(Me.cmbMonth.Text)

                    Dim iYear As Integer = Frm4498U.psYear.FindStringExact(Me.cmbYear.Text)
                    ' If the target year is not yet in the filter's year list, it is appended and
                    ' then selected.
                    If iYear >= 0 Then
                        Frm4498U.psYear.SelectedIndex = iYear
                    Else
                        Frm4498U.psYear.Items.Add(Me.cmbYear.Text.Trim)
                        Frm4498U.psYear.SelectedIndex = Frm4498U.psYear.FindStringExact(Me.cmbYear.Text)
                    End If

                    Frm4498U.psDecade.SelectedIndex = Me.cmbDecade.SelectedIndex
                    Frm4498U.psbtnRunFilter.Tag = "Обновляем фильтр"
                    DirectCast(GridVIOL.FindForm(), Frm4498U).FillGrid()
                    GridVIOL.SetCurrentRow(New BCCAS.Data.PrimaryKey From {{"RESIDENT_ID", iRESIDENT_ID}, _
                                                                           {"VIOLATION_ID", ds.Tables(0).Rows(0)("VIOLATION_ID_NEW")}, _
                                                                           {"VIOLATION_NPP", ds.Tables(0).Rows(0)("VIOLATION_NPP_NEW")}})
                End If

            Catch ex As Exception
                Common.MsgError("Ошибка при переносе или копировании нарушения." & vbCrLf & ex.ToString, sTITLE_MSG)
            Finally
                Common.gConString.Close()
            End Try
        End If

    End Function

    ''' <summary>
    ''' Copies or moves every chosen row to the selected period with one VIOLATIONS_MOVE call per
    ''' row. Closed rows and protected 173-ФЗ rows are skipped without a message. Returns 1 only for
    ''' the same-period case; on every other path the form closes.
    ''' </summary>
    Private Function CopyOrMoveAllToNextMonth() As Integer
        Dim ds As New DataSet
        Dim sTARGET_YEAR, sTARGET_MONTH, sSOURCE_YEAR, sSOURCE_MONTH As String, Count_row As Integer = 0
        Dim iTARGET_DECADE As Integer, Err As Integer
        Dim sDecade_str As String

        CopyOrMoveAllToNextMonth = 0

        If GridVIOL.ChosenRows.Count > 0 Then
            sTARGET_MONTH = IIf(Len(CStr(Me.cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(Me.cmbMonth.SelectedIndex + 1), CStr(Me.cmbMonth.SelectedIndex + 1))
            sTARGET_YEAR = Me.cmbYear.Text.Trim()
            iTARGET_DECADE = Me.cmbDecade.SelectedIndex + 1

            sSOURCE_MONTH = IIf(Len(CStr(Frm4498U.psMonth.SelectedIndex + 1)) < 2, "0" & CStr(Frm4498U.psMonth.SelectedIndex + 1), CStr(Frm4498U.psMonth.SelectedIndex + 1))
            sSOURCE_YEAR = Frm4498U.psYear.Text.Trim
            Dim iSOURCE_DECADE As Integer = Frm4498U.psDecade.SelectedIndex + 1

            ' Same-period guard as in the single-row path. It returns before the Try, so the
            ' Finally does not close the form and the user can choose again.
            If Me.cmbMonth.Text.Trim = Frm4498U.psMonth.Text.Trim And _
                Me.cmbYear.Text.Trim = Frm4498U.psYear.Text.Trim And _
                Me.cmbDecade.SelectedIndex = Frm4498U.psDecade.SelectedIndex Then
                MsgBox("Выбран тот же отчётный период для переноса или копирования нарушений.", MsgBoxStyle.Information, Me.Text)
                Me.cmbMonth.Focus()
                CopyOrMoveAllToNextMonth = 1
                Exit Function
            End If

            Try

                For Each ChosenRow As DataGridViewRow In GridVIOL.ChosenRows
                    ' Skips closed rows instead of stopping, so one closed document does not block
                    ' the rest.
                    If Not IsDBNull(ChosenRow.Cells("PR_CLOSE").Value) Then Continue For

                    If ChosenRow.Cells("PR_USER_ADD").FormattedValue.ToString.Trim.ToUpper = "РЕКОМЕНДОВАНО СИСТЕМОЙ" And _
                       ChosenRow.Cells("N_ACCEPT_AKT").FormattedValue.ToString.Trim.ToUpper = "173-ФЗ" And _
                       (ChosenRow.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 1" Or _
                        ChosenRow.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 2" Or _
                        ChosenRow.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 3" Or _
                        ChosenRow.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper = "СТАТЬЯ 24, ЧАСТЬ 4") Then Continue For

                    ' Counts rows sent to the procedure, not rows that succeeded. A count of 0
                    ' means every chosen row was skipped.
                    Count_row = Count_row + 1

                    Dim da As New SqlDataAdapter("EXECUTE VIOLATIONS_MOVE  @BANK_ID = @BANK_ID" & _
                                                ",  @YEAR               = @YEAR" & _
                                                ",  @MONTH              = @MONTH" & _
                                                ",  @VIOLATION_ID       = @VIOLATION_ID" & _
                                                ",  @VIOLATION_NPP      = @VIOLATION_NPP" & _
                                                ",  @YEAR_TO            = @YEAR_TO" & _
                                                ",  @MONTH_TO           = @MONTH_TO" & _
                                                ",  @DECADE_TO          = @DECADE_TO" & _
                                                ",  @RESIDENT_ID        = @RESIDENT_ID" & _
                                                ",  @UID                = @UID" & _
                                                ",  @VIOLATION_ID_NEW   = 0,  @VIOLATION_NPP_NEW  = 0,  @RC                 = 0", Common.gConString)
                    With da.SelectCommand.Parameters
                        .AddWithValue("@BANK_ID", Common.gBANK_ID)
                        .AddWithValue("@YEAR", sSOURCE_YEAR.Trim)
                        .AddWithValue("@MONTH", sSOURCE_MONTH.Trim)
                        ' Here the IDs are passed as formatted text, while the single-row path
                        ' passes numbers.
                        .AddWithValue("@VIOLATION_ID", ChosenRow.Cells("VIOLATION_ID").FormattedValue.ToString)
                        .AddWithValue("@VIOLATION_NPP", ChosenRow.Cells("VIOLATION_NPP").FormattedValue.ToString)
                        .AddWithValue("@YEAR_TO", sTARGET_YEAR.Trim)
                        .AddWithValue("@MONTH_TO", sTARGET_MONTH.Trim)
                        .AddWithValue("@DECADE_TO", iTARGET_DECADE)
                        .AddWithValue("@RESIDENT_ID", ChosenRow.Cells("RESIDENT_ID").FormattedValue.ToString)
                        .AddWithValue("@UID", BCCAS.Current.User.UID)
                    End With
                    ' Clearing the DataSet before each fill keeps Tables(0).Rows(0) tied to the
                    ' current row's result.
                    ds.Clear()
                    da.SelectCommand.CommandTimeout = Common.gCommandTimeout
                    da.Fill(ds)
                    Err = ds.Tables(0).Rows(0).Item("RC")

                    ' Code 10 reports an error and abandons the remaining rows; rows already
                    ' handled stay copied or moved. Other non-zero codes skip only this row and
                    ' leave its source in place.
                    If Err <> 0 Then
                        If Err = 10 Then
                            Common.MsgError("Ошибка при добавлении записи.", Me.Text)
                            ' Jumping out of the Try still runs the Finally block, so the form is
                            ' closed here too.
                            GoTo Met_Exit
                        Else
                            Continue For
                        End If
                    Else
                        ' For a move, each row's source is deleted right after its own copy
                        ' succeeds.
                        If Action = "MOVE" Then
                            DeleteItemAfterMove(sSOURCE_YEAR, sSOURCE_MONTH, ChosenRow.Cells("RESIDENT_ID").FormattedValue.ToString, ChosenRow.Cells("VIOLATION_ID").FormattedValue.ToString, ChosenRow.Cells("VIOLATION_NPP").FormattedValue.ToString)
                        End If
                    End If

                Next

                If Count_row = 0 Then
                    MsgBox("Нет нарушений для переноса или копирования" & vbCrLf & _
                           "или все нарушения закрыты для редактирования" & vbCrLf & _
                           "или все нарушения по 173-ФЗ.", MsgBoxStyle.Information, Me.sHeader)
                    GoTo Met_Exit
                End If

                If Action = "MOVE" Then
                    Frm4498U.psbtnRunFilter.Tag = "Обновляем фильтр"
                    DirectCast(GridVIOL.FindForm(), Frm4498U).FillGrid()
                    sDecade_str = "Перенос нарушений в другой отчётный период выполнен."
                Else
                    sDecade_str = "Копирование нарушений в другой отчётный период выполнено."
                End If

                ' OK/Cancel dialog with Cancel as the default. OK switches the filter to the
                ' target period and refills the grid, without selecting any particular row.
                If MsgBox(sDecade_str & vbCrLf & "Вы хотите перейти в этот отчётный период?", vbQuestion + vbOKCancel + vbDefaultButton2, Me.Text) = MsgBoxResult.Ok Then
                    Frm4498U.psMonth.SelectedIndex = Frm4498U.psMonth.FindStringExact(Me.cmbMonth.Text)

                    Dim iYear As Integer = Frm4498U.psYear.FindStringExact(Me.cmbYear.Text)
                    If iYear >= 0 Then
                        Frm4498U.psYear.SelectedIndex = iYear
                    Else
                        Frm4498U.psYear.Items.Add(Me.cmbYear.Text.Trim)
                        Frm4498U.psYear.SelectedIndex = Frm4498U.psYear.FindStringExact(Me.cmbYear.Text)
                    End If
                    Frm4498U.psDecade.SelectedIndex = Me.cmbDecade.SelectedIndex
                    Frm4498U.psbtnRunFilter.Tag = "Обновляем фильтр"
                    DirectCast(GridVIOL.FindForm(), Frm4498U).FillGrid()
                End If

            Catch ex As Exception
                Common.MsgError("Ошибка при переносе или копировании нарушений." & vbCrLf & ex.ToString, Me.Text)
            Finally
                Common.gConString.Close()
                ' Closes the form after success, early exit or error alike.
                Me.Close()
            End Try
        Else
            ' With no chosen rows there is nothing to do, so the form closes and 0 is returned.
            MsgBox("Не выбраны нарушения для переноса или копирования в другой отчётный период.", MsgBoxStyle.Information, Me.Text)
            Me.Close()
        End If

' Target of the early exits. The function returns the 0 set at its start.
Met_Exit:


    End Function

    ''' <summary>
    ''' Removes one violation from its source period through VIOLATIONS_DELETE after a successful
    ''' copy. Code 10 and exceptions are reported only by message, and nothing is returned. Callers
    ''' therefore continue the same way whether or not the delete succeeded.
    ''' </summary>
    Private Sub DeleteItemAfterMove(ByVal sYear As String, ByVal sMonth As String, ByVal sRESIDENT_ID As String, ByVal VIOLATION_ID As String, ByVal VIOLATION_NPP As String)
        Dim ds As New DataSet
        Dim Err As Integer

        Try
            Dim da As New SqlDataAdapter("EXECUTE VIOLATIONS_DELETE  @BANK_ID = @BANK_ID" & _
                                         ",  @YEAR            = @YEAR" & _
                                         ",  @MONTH           = @MONTH" & _
                                         ",  @RESIDENT_ID     = @RESIDENT_ID" & _
                                         ",  @VIOLATION_ID    = @VIOLATION_ID" & _
                                         ",  @VIOLATION_NPP   = @VIOLATION_NPP" & _
                                         ",  @RC              = 0", Common.gConString)
            With da.SelectCommand.Parameters
                .AddWithValue("@BANK_ID", Common.gBANK_ID)
                .AddWithValue("@YEAR", sYear.Trim)
                .AddWithValue("@MONTH", sMonth.Trim)
                .AddWithValue("@RESIDENT_ID", sRESIDENT_ID)
                .AddWithValue("@VIOLATION_ID", VIOLATION_ID)
                .AddWithValue("@VIOLATION_NPP", VIOLATION_NPP)
            End With
            da.SelectCommand.CommandTimeout = Common.gCommandTimeout
            da.Fill(ds)
            ' Reads RC the same way as the move calls; an empty result ends in the Catch.
            Err = ds.Tables(0).Rows(0).Item("RC")

            If Err <> 0 Then
                If Err = 10 Then
                    Common.MsgError("Ошибка при удалении нарушения.", "Удаление нарушения")
                End If
            End If

        Catch ex As Exception
            Common.MsgError("Ошибка при удалении нарушения." & vbCrLf & ex.ToString, "Удаление нарушения")
        Finally
            Common.gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Closes the dialog without copying or moving anything.
    ''' </summary>
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

End Class
