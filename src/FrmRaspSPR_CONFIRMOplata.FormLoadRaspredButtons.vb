' Implements the form that distributes a confirming document's sum onto payments and cancels such
' distributions, in automatic (chosen rows) and manual (current row) modes. On load, FillFields
' reads the document and its contract and sets the shared state the later steps depend on:
' intTYPE_PD, _dog_id, _vid_kontr, _noKODD and the remainder text box. The grid loaders then fill
' the distributed and undistributed grids from stored procedures, and SetEnblBtns and
' SetEnblBtnsForAudit enable controls from that state. Each action button validates, disables the
' buttons, calls MakeRaspred or CancelRaspred, and then reloads all grids.
Option Explicit On

Imports System.Data.SqlClient
Imports BCCAS

Partial Public Class FrmRaspSPR_CONFIRMOplata
    Inherits Form

    ''' <summary>
    ''' Set to True by FillFields when the document has no KODD; SetEnblBtns checks it so the
    ''' distribution controls stay disabled after every reload. Nothing here sets it back to False.
    ''' </summary>
    Private _noKODD As Boolean

    ''' <summary>
    ''' The two ids are stored after InitializeComponent and are passed to every query and stored
    ''' procedure the form runs.
    ''' </summary>
    Public Sub New(resident_id As Integer, pd_id As Integer)
        InitializeComponent()
        _resident_id = resident_id
        _PD_id = pd_id
    End Sub

    Private Sub FrmRaspSPR_CONFIRMOplata_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' TabPageAuto is selected before the placeholder tab is disposed, so the selection sits on
        ' a live page.
        TabControl1.SelectedTab = TabPageAuto
        TabPageNull.Dispose()
        FillFields()
        ' FillFields closes and disposes the form when the document is not found, so loading stops
        ' here instead of touching disposed controls.
        If Me.IsDisposed Then Return
        ' The grids load after FillFields because the undistributed query sends intTYPE_PD and its
        ' prefill reads the remainder text box, both of which FillFields sets.
        Load_Grids_Raspr()
        Load_Grid_NotRaspr()
        SetEnblBtns()
        ' Runs last because it only disables buttons; running SetEnblBtns after it could re-enable
        ' them for audit users.
        SetEnblBtnsForAudit()
    End Sub


    ''' <summary>
    '''  Считать информацию о контракте из таблицы DOGOVOR
    ''' Используется для того,чтобы проверить главный контракт и платёжный контракт на совпадение с контрактом по Платежу
    ''' </summary>
    ''' <param name="pDOG_ID">Dog_Id из таблицы DOGOVOR</param>
    Private Sub Read_DOGOVOR(pDOG_ID As Integer)
        Dim ds As New DataSet

        Try
            Dim cmdText As String
            ' The ids are integers turned into text, so the command holds only digits in the
            ' parameter values.
            cmdText = "EXECUTE DOGOVOR_SELECT_BY_ID " _
                      & " @BANK_ID     = " & Current.Bank.ID.ToString() & "," _
                      & " @RESIDENT_ID = " & _resident_id.ToString() & "," _
                      & " @DOG_ID      = " & pDOG_ID.ToString()

            Dim da As New SqlDataAdapter(cmdText, gConString)
            da.Fill(ds)

            ' When no contract row comes back, the error is shown and _dog_id, _vid_kontr and the
            ' contract text boxes keep their previous values.
            If ds.Tables(0).Rows.Count <= 0 Then
                MsgError("Контракт, на который ссылается Платёж, не найден.", Me.Text)
                Return
            End If

            ' _dog_id is later compared with the payment's contract in CheckForHandRasp, and
            ' _vid_kontr is one of the inputs to CheckSPR_CONFIRMForRaspredToOplata in FillFields.
            _dog_id = CInt(ds.Tables(0).Rows(0).Item("DOG_ID"))
            _vid_kontr = ds.Tables(0).Rows(0).Item("VID_KONTR").ToString()
            tbN_KONTR.Text = ds.Tables(0).Rows(0).Item("N_KONTR").ToString().Trim()
            tbD_KONTR.Text = Format(ds.Tables(0).Rows(0).Item("D_KONTR"), "dd.MM.yyyy")

        Catch ex As Exception
            ' The exception is reported but not rethrown, so FillFields carries on filling the
            ' other fields.
            MsgError("Ошибка чтения информации из таблицы DOGOVOR." & vbNewLine & ex.Message.ToString, Me.Text)
        Finally
            ' Runs on success, on the early return and on error alike.
            gConString.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Заполнить все поля формы
    ''' </summary>
    Private Sub FillFields()
        Dim ds As New DataSet

        Dim ret_info_valut As Integer
        Dim name_valut As String
        Dim str_message As String

        ' Both start empty, so a failed currency lookup shows an empty message rather than a stale
        ' one.
        name_valut = ""
        str_message = ""

        Try
            Dim cmdText As String
            cmdText = "EXECUTE SPR_CONFIRM_SELECT_PD_BY_ID " _
               & " @BANK_ID      = " & Current.Bank.ID.ToString() & ", " _
               & " @RESIDENT_ID  = " & _resident_id.ToString() & ", " _
               & " @PD_ID        = " & _PD_id.ToString()

            Dim da As New SqlDataAdapter(cmdText, gConString)
            da.Fill(ds)

            ' A missing document closes and disposes the form; the Finally block below still runs,
            ' and the Load handler checks IsDisposed afterwards.
            If ds.Tables(0).Rows.Count <= 0 Then
                MsgError("Подтверждающий документ не найден. Обновите списочную форму.", Me.Text)
                Me.Close()
                Me.Dispose(True)
            Else
                ' The payment contract is read only when PS_ID and both payment contract fields
                ' are present.
                If Not IsDBNull(ds.Tables(0).Rows(0).Item("PS_ID")) AndAlso (Not IsDBNull(ds.Tables(0).Rows(0).Item("PS_DOG_ID")) And Not IsDBNull(ds.Tables(0).Rows(0).Item("PS_DOG_NPP"))) Then
                    Read_DOGOVOR(CInt(ds.Tables(0).Rows(0).Item("PS_DOG_ID")))
                End If

                ' When the document's own contract is also present, this second read runs later
                ' and its values overwrite those from the payment contract.
                If Not IsDBNull(ds.Tables(0).Rows(0).Item("DOG_ID")) And Not IsDBNull(ds.Tables(0).Rows(0).Item("DOG_NPP")) Then
                    Read_DOGOVOR(CInt(ds.Tables(0).Rows(0).Item("DOG_ID")))
                End If

                If IsDBNull(ds.Tables(0).Rows(0).Item("D_DOC")) Then
                    txtD_REFER.Text = ""
                Else
                    txtD_REFER.Text = Format(ds.Tables(0).Rows(0).Item("D_DOC"), "dd.MM.yyyy")
                End If

                If IsDBNull(ds.Tables(0).Rows(0).Item("PS_ID")) Then
                    TxtN_PS.Text = ""
                Else
                    TxtN_PS.Text = CStr(ds.Tables(0).Rows(0).Item("N_PS"))
                End If


                ' Each currency code is trimmed and looked up; a return of 0 fills the name box,
                ' and any other value shows the returned message and leaves the name box
                ' unchanged.
                If IsDBNull(ds.Tables(0).Rows(0).Item("VALP")) Then
                    TxtVALP.Text = ""
                Else
                    TxtVALP.Text = Trim(CType(ds.Tables(0).Rows(0).Item("VALP"), String))
                    ret_info_valut = ReadValutaName(TxtVALP.Text.Trim(), name_valut, str_message)
                    If ret_info_valut = 0 Then
                        TxtNameVALP.Text = name_valut
                    Else
                        MsgBox(str_message)
                    End If
                End If

                ' Null amounts give empty text rather than an error.
                If IsDBNull(ds.Tables(0).Rows(0).Item("SUMP")) Then
                    TxtSUMP.Text = ""
                Else
                    TxtSUMP.Text = Trim(CType(ds.Tables(0).Rows(0).Item("SUMP"), String))
                End If

                If IsDBNull(ds.Tables(0).Rows(0).Item("VALK")) Then
                    TxtVALK.Text = ""
                Else
                    TxtVALK.Text = Trim(CType(ds.Tables(0).Rows(0).Item("VALK"), String))
                    ret_info_valut = ReadValutaName(TxtVALK.Text.Trim(), name_valut, str_message)
                    If ret_info_valut = 0 Then
                        TxtNameVALK.Text = name_valut
                    Else
                        MsgBox(str_message)
                    End If
                End If

                If IsDBNull(ds.Tables(0).Rows(0).Item("SUMK")) Then
                    TxtSUMK.Text = ""
                Else
                    TxtSUMK.Text = Trim(CType(ds.Tables(0).Rows(0).Item("SUMK"), String))
                End If

                If IsDBNull(ds.Tables(0).Rows(0).Item("SUMK_RASP")) Then
                    TxtRasp_SUMK_Raspred_All.Text = ""
                Else
                    TxtRasp_SUMK_Raspred_All.Text = Trim(CType(ds.Tables(0).Rows(0).Item("SUMK_RASP"), String))
                    ' The distributed total and the remainder are reformatted with FormatInputSum
                    ' after they are read.
                    FormatInputSum(TxtRasp_SUMK_Raspred_All, 16)
                End If

                ' The remainder text is used by SetEnblBtns, Load_Grid_NotRaspr, btnAutoRasp_Click
                ' and CheckForHandRasp; an empty value makes SetEnblBtns disable distribution.
                If IsDBNull(ds.Tables(0).Rows(0).Item("SUMK_OSTATOK")) Then
                    TxtRasp_SUMK_Ostatok.Text = ""
                Else
                    TxtRasp_SUMK_Ostatok.Text = Trim(CType(ds.Tables(0).Rows(0).Item("SUMK_OSTATOK"), String))
                    FormatInputSum(TxtRasp_SUMK_Ostatok, 16)
                End If
                '------------------------------------

                Dim str_KODD As String = ""
                Dim str_Direction As String = ""
                Dim str_Type As String = ""
                Dim str_PR_NOT_CALC As String = ""
                Dim str_PR_PERERAB As String = ""

                ' With no KODD, distribution is disabled here and flagged in _noKODD, so
                ' SetEnblBtns keeps it disabled later on.
                If IsDBNull(ds.Tables(0).Rows(0).Item("KODD")) Then
                    str_KODD = ""
                    _noKODD = True
                    MsgError("В ПД не указан код вида документа. Распределение невозможно.", Me.Text)
                    btnAutoRasp.Enabled = False
                    btnHandRasp.Enabled = False
                    TxtSumRasp.Enabled = False
                Else
                    str_KODD = CType(ds.Tables(0).Rows(0).Item("KODD"), String)
                End If

                ' The remaining codes become empty strings when null, so the classification call
                ' below always receives six strings.
                If IsDBNull(ds.Tables(0).Rows(0).Item("DIRECTION")) Then
                    str_Direction = ""
                Else
                    str_Direction = CType(ds.Tables(0).Rows(0).Item("DIRECTION"), String)
                End If

                If IsDBNull(ds.Tables(0).Rows(0).Item("TYPE")) Then
                    str_Type = ""
                Else
                    str_Type = CType(ds.Tables(0).Rows(0).Item("TYPE"), String)
                End If

                If IsDBNull(ds.Tables(0).Rows(0).Item("PR_NOT_CALC")) Then
                    str_PR_NOT_CALC = ""
                Else
                    str_PR_NOT_CALC = CType(ds.Tables(0).Rows(0).Item("PR_NOT_CALC"), String)
                End If

                If IsDBNull(ds.Tables(0).Rows(0).Item("PR_PERERAB")) Then
                    str_PR_PERERAB = ""
                Else
                    str_PR_PERERAB = CType(ds.Tables(0).Rows(0).Item("PR_PERERAB"), String)
                End If

                ' The result depends on _vid_kontr, so Read_DOGOVOR has to run earlier in this
                ' method; the value also becomes @FLAG_SELECT for the undistributed grid.
                intTYPE_PD = CheckSPR_CONFIRMForRaspredToOplata(str_KODD, str_Direction, str_Type, str_PR_NOT_CALC, _vid_kontr, str_PR_PERERAB)

                Me.Text = "Распределение ПД на Платежи"
                ' Values 1 to 6 add a suffix to the title, and any other value leaves the base
                ' title; for example, 3 gives the base title followed by " (Импорт товаров)".
                Select Case intTYPE_PD
                    Case 1
                        Me.Text = Me.Text & " (Экспорт товаров)"
                    Case 2
                        Me.Text = Me.Text & " (Экспорт услуг)"
                    Case 3
                        Me.Text = Me.Text & " (Импорт товаров)"
                    Case 4
                        Me.Text = Me.Text & " (Импорт услуг)"
                    Case 5
                        Me.Text = Me.Text & " (Экспорт товаров и Экспорт услуг)"
                    Case 6
                        Me.Text = Me.Text & " (Импорт товаров и Импорт услуг)"
                End Select

                '------------------------------------
            End If
        Catch ex As Exception
            ' Errors in the document read are reported, and the form stays open with whatever
            ' fields were filled before the failure.
            MsgError("Ошибка чтения информации из таблицы SPR_CONFIRM." & vbNewLine & ex.Message.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Проверить доступность кнопок и полей в зависимости от состояния таблиц
    ''' </summary>
    Private Sub SetEnblBtns()

        '---Кнопки распределения и поле сумма к расп.
        If _noKODD OrElse GridsNotRaspRowCount <= 0 OrElse TxtRasp_SUMK_Ostatok.Text.Trim().Length = 0 OrElse CDbl(TxtRasp_SUMK_Ostatok.Text.Trim()) <= 0 Then
            ' Distribution is off when KODD is missing, there are no undistributed payments, or
            ' the remainder is empty or not above zero; for example, a remainder of "0.00"
            ' disables it. OrElse checks the empty text before CDbl, so an empty box is never
            ' parsed.
            btnAutoRasp.Enabled = False
            btnHandRasp.Enabled = False
            TxtSumRasp.Enabled = False
        Else
            btnAutoRasp.Enabled = True
            btnHandRasp.Enabled = True
            TxtSumRasp.Enabled = True
        End If
        '---Кнопки отмены и поле сумма к отм.
        If GridsRaspRowCount <= 0 Then
            ' The cancel controls depend only on whether any distributed rows exist.
            btnAutoCancel.Enabled = False
            btnHandCancel.Enabled = False
            TxtSumCancelRasp.Enabled = False
        Else
            btnAutoCancel.Enabled = True
            btnHandCancel.Enabled = True
            TxtSumCancelRasp.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Заполнение Таблиц Раcпределено
    ''' </summary>
    Private Sub Load_Grids_Raspr()
        ' Unlike the SpR_CONFIRM reads, these queries pass their values as command parameters.
        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.OPLATA_SELECT_RASPRED", System.Data.CommandType.StoredProcedure)

        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@PD_ID", _PD_id)
        End With

        ' ExecuteQuery reports success or failure in its Status and returns the rows in DT.
        Dim eqi As BCCAS.Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd)

        ' On failure the grids, GridsRaspRowCount and the labels keep their previous contents.
        If eqi.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            Message.Error("Произошла ошибка при считывании информации платежей из базы данных.", eqi.Error, "Список платежей, распределённых на данный ПД")
            Return
        End If

        '---Таблица "Распределено" (автом.)
        gridAuto.UpdateDataSource(eqi.DT)
        ' Both grids are bound to the same table, so the row count taken from the auto grid also
        ' holds for the manual grid.
        Me.GridsRaspRowCount = gridAuto.RowCount
        ' The label shows "current / total", so current index 2 of 5 rows gives "3 / 5"; an empty
        ' grid gives "0 / 0" without reading CurrentRow.
        LbCountAutoRasp.Text = If(gridAuto.RowCount = 0, "0 / 0", (gridAuto.CurrentRow.Index + 1).ToString + " / " + gridAuto.RowCount.ToString)

        '---Таблица "Распределено" (ручн.)
        gridHand.UpdateDataSource(eqi.DT)
        LbCountHandRasp.Text = If(gridHand.RowCount = 0, "0 / 0", (gridHand.CurrentRow.Index + 1).ToString + " / " + gridHand.RowCount.ToString)
        ' The cancel amount is cleared, then prefilled with the full sum distributed from the
        ' current row onto this document.
        TxtSumCancelRasp.Text = ""

        If gridHand.RowCount > 0 Then
            TxtSumCancelRasp.Text = CType(gridHand.CurrentRow.Cells("H_SUM_RASPR_THIS_PD").FormattedValue, String)
        End If

    End Sub

    ''' <summary>
    ''' Заполнение таблицы нераспределенное
    ''' </summary> 
    Private Sub Load_Grid_NotRaspr()
        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.OPLATA_SELECT_NOTRASPRED", System.Data.CommandType.StoredProcedure)

        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@PD_ID", _PD_id)
            ' intTYPE_PD comes from FillFields and selects which payments the procedure returns.
            .AddWithValue("@FLAG_SELECT", intTYPE_PD)
        End With

        Dim eqi As BCCAS.Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd)

        If eqi.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            Message.Error("Произошла ошибка при считывании информации платежей из базы данных.", eqi.Error, "Список нераспределённых платежей")
            Return
        End If

        '---Таблица "Нераспределено" (автом.)
        gridAutoN.UpdateDataSource(eqi.DT)
        ' SetEnblBtns reads this count to decide whether distribution can be enabled.
        Me.GridsNotRaspRowCount = gridAutoN.RowCount
        LbCountAutoNotRasp.Text = If(gridAutoN.RowCount = 0, "0 / 0", (gridAutoN.CurrentRow.Index + 1).ToString + " / " + gridAutoN.RowCount.ToString)

        '---Таблица "Нераспределено" (ручн.)
        gridHandN.UpdateDataSource(eqi.DT)
        LbCountHandNotRasp.Text = If(gridHandN.RowCount = 0, "0 / 0", (gridHandN.CurrentRow.Index + 1).ToString + " / " + gridHandN.RowCount.ToString)
        ' The prefill is the smaller of the payment's remainder and the document's remainder; for
        ' example, a payment remainder of 500 and a document remainder of 300 gives 300.
        TxtSumRasp.Text = ""

        If gridHandN.RowCount > 0 Then
            If CDbl(gridHandN.CurrentRow.Cells("HN_SUM_OST").FormattedValue) <= CDbl(TxtRasp_SUMK_Ostatok.Text.Trim()) Then
                TxtSumRasp.Text = CType(gridHandN.CurrentRow.Cells("HN_SUM_OST").FormattedValue, String)
            Else
                TxtSumRasp.Text = TxtRasp_SUMK_Ostatok.Text.Trim()
            End If
        End If

    End Sub

    Private Sub FrmRaspSPR_CONFIRMOplata_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' A carriage return is marked as handled at form level.
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control in tab order, counting only tab stops, including
    ''' nested controls, and wrapping around at the end.
    ''' </summary>
    Private Sub cmbTYPE_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Audit users get all four action buttons disabled; the amount text boxes are left as they
    ''' are.
    ''' </summary>
    Private Sub SetEnblBtnsForAudit()
        If Current.User.IsAUDIT Then
            btnAutoCancel.Enabled = False
            btnAutoRasp.Enabled = False
            btnHandCancel.Enabled = False
            btnHandRasp.Enabled = False
        End If
    End Sub

    Private Sub btnAutoCancel_Click(sender As Object, e As EventArgs) Handles btnAutoCancel.Click

        ' Nothing is done unless at least one row is chosen.
        If gridAuto.ChosenRowCount <= 0 Then
            Message.Information("Не выбраны платежи для отмены распределения.", Text)
            Return
        End If

        ' The buttons are disabled before the loop; ReLoad_AllGrids runs once it finishes.
        DisAllBtns()

        ' The counters and the stop flag are reset before each run and reported in the summary
        ' below.
        intCountPForAction = gridAuto.ChosenRowCount
        intCountPFinishedOK = 0
        intCountPFinishedBAD = 0
        blnStopAction = False
        strSUMMA_ITOGO = 0

        Dim str_OPL_ID As String = ""
        Dim str_OPL_SUM As String = ""

        For Each R As DataGridViewRow In gridAuto.ChosenRows
            str_OPL_ID = CType(R.Cells("A_OPL_ID").FormattedValue, String)
            str_OPL_SUM = CType(R.Cells("A_SUM_RASPR_THIS_PD").FormattedValue, String)
            ' Each chosen row has its whole distributed sum cancelled; True marks the automatic
            ' path, while the manual path passes False.
            CancelRaspred(str_OPL_ID, str_OPL_SUM, True)
            ' The loop ends as soon as blnStopAction becomes True, and the grids are still
            ' reloaded and the summary shown.
            If blnStopAction Then Exit For
        Next

        ReLoad_AllGrids()

        Message.Information("Отмена распределения завершена.", "Выбрано Платежей для отмены распределения: " + intCountPForAction.ToString +
                            vbNewLine + " успешно обработано : " + intCountPFinishedOK.ToString + vbNewLine + " отклонено из-за ошибок : " + intCountPFinishedBAD.ToString, Text)
    End Sub

    Private Sub btnAutoRasp_Click(sender As Object, e As EventArgs) Handles btnAutoRasp.Click

        If gridAutoN.ChosenRowCount <= 0 Then
            Message.Information("Не выбраны платежи для распределения.", Text)
            Return
        End If

        DisAllBtns()

        intCountPForAction = gridAutoN.ChosenRowCount
        intCountPFinishedOK = 0
        intCountPFinishedBAD = 0
        blnStopAction = False
        strSUMMA_ITOGO = 0

        Dim str_OPL_ID As String = ""
        Dim str_OPL_SUM As String = ""

        For Each R As DataGridViewRow In gridAutoN.ChosenRows
            str_OPL_ID = CType(R.Cells("AN_OPL_ID").FormattedValue, String)
            str_OPL_SUM = CType(R.Cells("AN_SUM_OST").FormattedValue, String)
            ' The payment's remainder is capped at the document's remainder; for example, 800
            ' against 250 sends 250.
            If CDbl(str_OPL_SUM.Trim()) > CDbl(TxtRasp_SUMK_Ostatok.Text.Trim()) Then
                str_OPL_SUM = TxtRasp_SUMK_Ostatok.Text.Trim()
            End If
            MakeRaspred(str_OPL_ID, str_OPL_SUM, True)
            If blnStopAction Then Exit For

            ' The document remainder is read again after each call, and once it is zero or below
            ' the loop ends with a message before the remaining chosen rows.
            If CDbl(TxtRasp_SUMK_Ostatok.Text.Trim()) <= 0 Then
                Message.Information("Распределение выполнено: ПД полностью распределён.", Text)
                Exit For
            End If

        Next

        ReLoad_AllGrids()

        Message.Information("Распределение завершено.", "Выбрано Платежей для распределения: " + intCountPForAction.ToString +
                            vbNewLine + " успешно обработано : " + intCountPFinishedOK.ToString + vbNewLine + " отклонено из-за ошибок : " + intCountPFinishedBAD.ToString, Text)
    End Sub

    Private Sub btnHandCancel_Click(sender As Object, e As EventArgs) Handles btnHandCancel.Click
        ' Validation runs before the buttons are disabled, so a rejected amount leaves the form as
        ' it was.
        If CheckForHandCancelRasp() Then
            DisAllBtns()
            Dim str_OPL_ID As String = CType(gridHand.CurrentRow.Cells("H_OPL_ID").FormattedValue, String)
            Dim str_SUM_TO_RASPRED As String = TxtSumCancelRasp.Text.Trim()

            ' Only the current row of the manual grid is processed, with the amount typed in the
            ' text box.
            CancelRaspred(str_OPL_ID, str_SUM_TO_RASPRED, False)

            ReLoad_AllGrids()
        End If
    End Sub

    Private Sub btnHandRasp_Click(sender As Object, e As EventArgs) Handles btnHandRasp.Click
        If CheckForHandRasp() Then
            DisAllBtns()
            Dim str_OPL_ID As String = CType(gridHandN.CurrentRow.Cells("HN_OPL_ID").FormattedValue, String)
            Dim str_SUM_TO_RASPRED As String = TxtSumRasp.Text.Trim()

            ' Uses the current row of the undistributed manual grid and the amount already checked
            ' by CheckForHandRasp.
            MakeRaspred(str_OPL_ID, str_SUM_TO_RASPRED, False)

            ReLoad_AllGrids()
        End If
    End Sub

    ''' <summary>
    ''' Проверка перед ручной отменой распределения
    ''' </summary>
    Private Function CheckForHandCancelRasp() As Boolean
        ' The checks run in order and stop at the first failure, putting focus back on the amount
        ' box.
        If TxtSumCancelRasp.Text.Trim.Length = 0 Then
            Message.Information("Не заполнена сумма к отмене распределения.", Text)
            TxtSumCancelRasp.Focus()
            Return False
        End If

        ' A non-numeric amount makes CDbl throw, and the Catch turns that into the same message as
        ' a value that is not above zero.
        Try
            If CDbl(TxtSumCancelRasp.Text) <= 0 Then
                Message.Information("Некорректное значение суммы к отмене распределения.", Text)
                TxtSumCancelRasp.Focus()
                Return False
            End If
        Catch ex As Exception
            Message.Information("Некорректное значение суммы к отмене распределения.", Text)
            TxtSumCancelRasp.Focus()
            Return False
        End Try

        Dim R As DataGridViewRow = gridHand.CurrentRow

        ' The amount cannot exceed what this payment has distributed onto the document.
        If CDbl(R.Cells("H_SUM_RASPR_THIS_PD").FormattedValue) < CDbl(TxtSumCancelRasp.Text.Trim()) Then
            Message.Information("Сумма к отмене распределения не может быть больше распределённой на данный ПД суммы.", Text)
            TxtSumCancelRasp.Focus()
            Return False
        End If

        ' A partial cancel needs matching price currencies, while a full cancel skips the currency
        ' check; for example, with 100 distributed and differing currencies, 40 is rejected and
        ' 100 passes.
        If CDbl(R.Cells("H_SUM_RASPR_THIS_PD").FormattedValue) > CDbl(TxtSumCancelRasp.Text.Trim()) Then
            If R.Cells("H_VALK").FormattedValue <> TxtVALK.Text.Trim Then
                Message.Information("Код валюты цены контракта платежа отличен от кода валюты цены контракта данного ПД." & vbCrLf & "Отменить распределение можно только указав всю распределённую сумму", Text)
                TxtSumCancelRasp.Focus()
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Проверка перед ручным распределением
    ''' </summary>
    Private Function CheckForHandRasp() As Boolean
        ' Same order as the cancel check: empty, not numeric or not positive, then the limits.
        If TxtSumRasp.Text.Trim.Length = 0 Then
            Message.Information("Не заполнена сумма к распределению.", Text)
            TxtSumRasp.Focus()
            Return False
        End If

        Try
            If CDbl(TxtSumRasp.Text) <= 0 Then
                Message.Information("Некорректное значение суммы к распределению.", Text)
                TxtSumRasp.Focus()
                Return False
            End If
        Catch ex As Exception
            Message.Information("Некорректное значение суммы к распределению.", Text)
            TxtSumRasp.Focus()
            Return False
        End Try

        Dim R As DataGridViewRow = gridHandN.CurrentRow
        ' The amount must fit both the payment's remainder and the document's remainder.
        If CDbl(R.Cells("HN_SUM_OST").FormattedValue) < CDbl(TxtSumRasp.Text.Trim()) Then
            Message.Information("Сумма к распределению не может быть больше остатка на платеже.", Text)
            TxtSumRasp.Focus()
            Return False
        End If

        If CDbl(TxtRasp_SUMK_Ostatok.Text.Trim()) < CDbl(TxtSumRasp.Text.Trim()) Then
            Message.Information("Сумма к распределению не может быть больше остатка на ПД.", Text)
            TxtSumRasp.Focus()
            Return False
        End If

        ' Unlike cancelling, any distribution needs the payment's price currency to equal the
        ' document's.
        If R.Cells("HN_VALK").FormattedValue <> TxtVALK.Text.Trim Then
            Message.Information("Код валюты цены контракта платежа отличен от кода валюты цены контракта данного ПД." & vbCrLf & "Распределение невозможно.", Text)
            TxtSumRasp.Focus()
            Return False
        End If

        ' The payment's contract must equal _dog_id, which Read_DOGOVOR filled.
        If R.Cells("HN_OPL_DOG_ID").FormattedValue <> _dog_id Then
            Message.Information("Контракт платежа отличен от контракта данного ПД." & vbCrLf & "Распределение невозможно.", Text)
            TxtSumRasp.Focus()
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Посчитать выбранные платежи
    ''' </summary>
    Private Function CheckCountSelectedItems(ByRef pGrid As DataGrid, pRowCount As Integer, ByRef pTS As DataGridTableStyle, pTSColumnsCount As Integer) As Integer
        ' Counts rows of a DataGrid whose MARK cell converts to True, looking up the MARK column
        ' index on each row; a row count of zero or less returns 0.
        CheckCountSelectedItems = 0

        For i As Integer = 0 To pRowCount - 1
            If Convert.ToBoolean(pGrid(i, TSGrids.GetColNumberByName(pTS, pTSColumnsCount, "MARK"))) = True Then
                CheckCountSelectedItems += 1
            End If
        Next

    End Function

    Private Sub TxtSumCancelRasp_LostFocus(sender As Object, e As EventArgs) Handles TxtSumCancelRasp.LostFocus
        ' The cancel amount is reformatted with FormatInputSum when the box loses focus.
        FormatInputSum(TxtSumCancelRasp, 16)
    End Sub


    Private Sub TxtSumCancelRasp_TextChanged(sender As Object, e As EventArgs) Handles TxtSumCancelRasp.TextChanged
        ' Each text change in the cancel amount is passed through FiltrInputSum.
        FiltrInputSum(TxtSumCancelRasp)
    End Sub

End Class
