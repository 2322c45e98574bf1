' Event handlers and helpers for a form that distributes a payment (OPL_ID) onto a PD and cancels
' such distributions. Sum text boxes are filtered on each change and reformatted on losing focus,
' and Enter moves focus onward. CancelRaspred and MakeRaspred each run one stored procedure and
' read its return code from the first result row. In manual mode that code becomes a message; in
' auto mode it updates the shared counters intCountPFinishedOK and intCountPFinishedBAD,
' strSUMMA_ITOGO and the stop flag blnStopAction. The grid CurrentCellChanged handlers keep the
' "current / total" labels up to date and prefill the sum boxes from the selected row.
Imports System.Data.SqlClient   'для работы с базами данных

Partial Public Class FrmRaspSPR_CONFIRMOplata
    Inherits System.Windows.Forms.Form

    Private Sub TxtSumRasp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSumRasp.LostFocus
        ' Reformatting happens only when focus leaves the box, while TextChanged below filters
        ' characters on every edit, so the text is checked as typed and normalised once at the
        ' end.
        FormatInputSum(TxtSumRasp, 16)
    End Sub

    Private Sub TxtSumRasp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSumRasp.TextChanged
        'вставляем текст в переменную tmp и проверяем, чтобы в строке не было недопустимых символов 
        FiltrInputSum(TxtSumRasp)
    End Sub

    ''' <summary>
    ''' Enter is treated like Tab. Setting Handled stops the key's default processing, and
    ''' SelectNextControl moves forward through tab-stop controls, including nested ones, wrapping
    ''' at the end.
    ''' </summary>
    Private Sub TxtSumCancelRasp_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtSumCancelRasp.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub TxtSumRasp_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtSumRasp.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Both distributed and not-distributed grids are reloaded first, and only then are the normal
    ''' and audit button states recomputed.
    ''' </summary>
    Private Sub ReLoad_AllGrids()
        Load_Grids_Raspr()
        Load_Grid_NotRaspr()
        SetEnblBtns()
        SetEnblBtnsForAudit()
    End Sub

    ''' <summary>
    ''' Cancels all or part (pSUMK) of the distribution of payment pOPL_ID on the form's current PD
    ''' (_pd_id). pAUTO selects batch mode: errors are counted instead of shown, and only a missing
    ''' PD stops the batch.
    ''' </summary>
    Private Sub CancelRaspred(ByVal pOPL_ID As String, ByVal pSUMK As String, ByVal pAUTO As Boolean)
        Dim RetDS As New DataSet()
        Dim rc As Integer
        Try
            ' Bank, resident, PD and user IDs are numbers built into the text, while the
            ' user-supplied payment ID and sum go in as SQL parameters. @RC = 0 is only an input;
            ' the real result code is read from the returned row set.
            Dim sql As String = "EXECUTE OPLATA_SPR_CONFIRM_CANCEL_RASPRED  " + _
                                "@BANK_ID       = " + BCCAS.Current.Bank.ID.ToString + ", " + _
                                "@RESIDENT_ID   = " + _resident_id.ToString + ", " + _
                                "@OPL_ID        = @P_OPL_ID, " + _
                                "@PD_ID         = " + _pd_id.ToString + ", " + _
                                "@SUMK          = @P_SUMK, " + _
                                "@UID" + vbTab + "        = " + BCCAS.Current.User.UID.ToString + ", " + _
                                "@RC            = 0"
            Dim da As New SqlDataAdapter(sql, gConString)
            ' Both values are trimmed before binding, so surrounding spaces from grid or text box
            ' values never reach the procedure.
            da.SelectCommand.Parameters.AddWithValue("@P_OPL_ID", pOPL_ID.Trim)
            da.SelectCommand.Parameters.AddWithValue("@P_SUMK", FormatSumForSQL(pSUMK.Trim))
            RetDS.Clear()
            ' Fill runs the procedure and collects its SELECT output. The code expects at least
            ' one table with a row that has an RC column; otherwise the lookup below throws and
            ' the Catch reports it.
            da.Fill(RetDS)
            rc = RetDS.Tables(0).Rows(0).Item("RC")

            ' Code 0 is success. Code 20 (PD missing) is the only code that sets blnStopAction in
            ' auto mode, because every further item would fail against the same PD. Every other
            ' known code only adds to the failure count in auto mode or shows its message in
            ' manual mode.
            Select Case rc
                Case 10
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        MsgError("Платёж не найден.", Me.Text)
                    End If
                Case 20
                    If pAUTO Then
                        blnStopAction = True
                        MsgError("Отмена распределения прервана." + vbCrLf + _
                                 "ПД не найден. Обновите списочную форму ПД.", Me.Text)
                    Else
                        MsgError("ПД не найден. Обновите списочную форму ПД.", Me.Text)
                    End If
                Case 30
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        MsgError("Недопустимая Сумма к отмене распределения (<=0).", Me.Text)
                    End If
                Case 35
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        MsgError("Сумма к отмене распределения превышает распределённую сумму.", Me.Text)
                    End If
                Case 40
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        MsgError("Код валюты цены контракта ПД отличен от Кода валюты цены контракта Платежа.", Me.Text)
                    End If
                Case 45
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        MsgError("Код валюты распределения отличен от Кода валюты цены контракта Платежа." + vbCrLf + _
                                 "Отменить распределение можно только указав всю сумму распределения", Me.Text)
                    End If
                Case 50
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        MsgError("Ошибка при отмене распределения.", Me.Text)
                    End If
                Case 100
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        MsgError("Ошибка при регистрации события.", Me.Text)
                    End If

                ' In auto mode a success adds one to the OK counter and appends the trimmed sum to
                ' strSUMMA_ITOGO. Manual mode shows a confirmation instead.
                Case 0
                    If pAUTO Then
                        intCountPFinishedOK += 1
                        strSUMMA_ITOGO += pSUMK.Trim
                    Else
                        MsgBox("Отмена распределения выполнена успешно.", MsgBoxStyle.Information, Me.Text)
                    End If

                    ' FillFields runs after success in both modes, so the form's fields show the
                    ' state after cancellation.
                    FillFields()

                ' Unknown codes are shown even in auto mode and change no counter, so a batch
                ' keeps running past them.
                Case Else
                    MsgError("Необработанный код возврата процедуры OPLATA_SPR_CONFIRM_CANCEL_RASPRED: " & rc.ToString, "Сообщение для программиста")
            End Select
        Catch ex As Exception
            MsgError("Ошибка при отмене распределения." + vbCrLf + ex.ToString, Me.Text)
        Finally
            ' The shared connection is closed in Finally, so it runs after success, after any
            ' error message and after a caught exception.
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Distributes sum pSUMK of payment pOPL_ID onto the current PD. The call and result handling
    ''' mirror CancelRaspred, with a wider set of return codes from OPLATA_SPR_CONFIRM_RASPRED.
    ''' </summary>
    Private Sub MakeRaspred(ByVal pOPL_ID As String, ByVal pSUMK As String, ByVal pAUTO As Boolean)
        Dim RetDS As New DataSet()
        Dim rc As Integer
        Try
            Dim sql As String = "EXECUTE OPLATA_SPR_CONFIRM_RASPRED  " + _
                                "@BANK_ID       = " + BCCAS.Current.Bank.ID.ToString + ", " + _
                                "@RESIDENT_ID   = " + _resident_id.ToString + ", " + _
                                "@OPL_ID        = @P_OPL_ID, " + _
                                "@PD_ID         = " + _pd_id.ToString + ", " + _
                                "@SUMK          = @P_SUMK, " + _
                                "@UID" + vbTab + "        = " + BCCAS.Current.User.UID.ToString + ", " + _
                                "@RC            = 0"
            ' The command is built the same way as in CancelRaspred: fixed IDs in the text,
            ' payment ID and sum as parameters, and RC read from the first returned row.
            Dim da As New SqlDataAdapter(sql, gConString)
            da.SelectCommand.Parameters.AddWithValue("@P_OPL_ID", pOPL_ID.Trim)
            da.SelectCommand.Parameters.AddWithValue("@P_SUMK", FormatSumForSQL(pSUMK.Trim))
            RetDS.Clear()
            da.Fill(RetDS)
            rc = RetDS.Tables(0).Rows(0).Item("RC")

            ' In auto mode, codes 20, 21, 22 and 51 set blnStopAction and show a message, since
            ' each describes a problem with the PD itself. All other known error codes only
            ' increment intCountPFinishedBAD.
            Select Case rc
                Case 10
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        MsgError("Платёж не найден.", Me.Text)
                    End If
                Case 11
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        MsgError("Не определён Договор (контракт), на который ссылается Платёж.", Me.Text)
                    End If
                Case 20
                    If pAUTO Then
                        blnStopAction = True
                        MsgError("Распределение прервано." + vbCrLf + _
                                 "ПД не найден. Обновите списочную форму.", Me.Text)
                    Else
                        MsgError("ПД не найден. Обновите списочную форму.", Me.Text)
                    End If
                Case 21
                    If pAUTO Then
                        blnStopAction = True
                        MsgError("Распределение прервано." + vbCrLf + _
                                 "ПД имеет признак ''Не учитывать в расчёте сальдо, оборотов и не показывать в ВБК'': распределение невозможно.", Me.Text)
                    Else
                        MsgError("ПД имеет признак ''Не учитывать в расчёте сальдо, оборотов и не показывать в ВБК'': распределение невозможно.", Me.Text)
                    End If
                Case 22
                    If pAUTO Then
                        blnStopAction = True
                        MsgError("Распределение прервано." + vbCrLf + _
                                 "Не определён Договор (контракт), на который ссылается ПД." + vbCrLf + _
                                 "Обновите списочную форму.", Me.Text)
                    Else
                        MsgError("Не определён Договор (контракт), на который ссылается ПД." + vbCrLf + _
                                 "Обновите списочную форму.", Me.Text)
                    End If
                Case 30
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        MsgError("Недопустимая Сумма распределения (<=0).", Me.Text)
                        ' Exit Sub here leaves through the Try, so Finally still closes the
                        ' connection. Nothing follows End Select, so the result is the same as
                        ' falling through.
                        Exit Sub
                    End If
                Case 31
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        MsgError("Сумма распределения превышает остаток на Платеже.", Me.Text)
                        Exit Sub
                    End If
                Case 32
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        MsgError("Сумма распределения превышает остаток на ПД.", Me.Text)
                        Exit Sub
                    End If
                Case 40
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        MsgError("Код валюты цены контракта ПД отличен от Кода валюты цены контракта Платежа.", Me.Text)
                        Exit Sub
                    End If
                Case 41
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        MsgError("Договор (контракт) ПД отличен от Договора (контракта) Платежа.", Me.Text)
                        Exit Sub
                    End If
                Case 45
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        MsgError("Код валюты распределения отличен от Кода валюты цены контракта Платежа." + vbCrLf + _
                                 "(В базе данных уже имеется распределение данного Платежа на данный ПД)", Me.Text)
                        Exit Sub
                    End If
                Case 50
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        MsgError("По направлению, коду вида валютной операции и детализации кода данный Платёж не может быть распределён на ПД.", Me.Text)
                        Exit Sub
                    End If
                Case 51
                    If pAUTO Then
                        blnStopAction = True
                        MsgError("Распределение прервано." + vbCrLf + _
                                "По коду вида документа и детализации кода данный ПД не может быть распределён на Платёж. " + _
                                "Обновите списочную форму Справок о подтверждающих документах", Me.Text)
                    Else
                        MsgError("По коду вида документа и детализации кода данный ПД не может быть распределён на Платёж. " + _
                                "Обновите списочную форму Справок о подтверждающих документах", Me.Text)
                        Exit Sub
                    End If
                Case 52
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        MsgError("Направление, код валютной операции и детализации кода Платёжа не соответствуют коду вида документа и детализации кода ПД. Распределение невозможно.", Me.Text)
                        Exit Sub
                    End If
                Case 60
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        MsgError("Ошибка при распределении.", Me.Text)
                        Exit Sub
                    End If
                Case 70
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        MsgError("Распределение не может быть выполнено - нарушение баланса по Платежу.", Me.Text)
                        Exit Sub
                    End If
                Case 75
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        MsgError("Распределение не может быть выполнено - нарушение баланса по ПД.", Me.Text)
                        Exit Sub
                    End If
                Case 90
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        MsgError("Распределение не может быть выполнено - Платеж закрыт для редактирования.", Me.Text)
                        Exit Sub
                    End If
                Case 95
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        MsgError("Распределение не может быть выполнено - ПД закрыт для редактирования.", Me.Text)
                        Exit Sub
                    End If
                Case 100
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        MsgError("Ошибка при регистрации события.", Me.Text)
                        Exit Sub
                    End If
                ' On success, FillFields runs before the message box in manual mode, so the
                ' refreshed values are already visible behind the confirmation.
                Case 0
                    If pAUTO Then
                        intCountPFinishedOK += 1
                        strSUMMA_ITOGO += pSUMK.Trim
                        FillFields()
                    Else
                        FillFields()
                        MsgBox("Распределение выполнено успешно.", MsgBoxStyle.Information, Me.Text)
                    End If
                ' As in CancelRaspred, an unhandled code is reported to the programmer in both
                ' modes and is not counted.
                Case Else
                    MsgError("Необработанный код возврата процедуры OPLATA_SPR_CONFIRM_RASPRED: " & rc.ToString, "Сообщение для программиста")
            End Select
        Catch ex As Exception
            ' Any exception, including a missing RC row or a failed conversion, ends here. It is
            ' shown with its full text and does not change the auto-mode counters.
            MsgError("Ошибка при распределении." + vbCrLf + ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Disables all four distribute/cancel buttons and both sum inputs. Nothing here re-enables
    ''' them; that is left to the button-state routines or the grid handlers.
    ''' </summary>
    Private Sub DisAllBtns()
        Me.btnAutoCancel.Enabled = False
        Me.btnAutoRasp.Enabled = False
        Me.btnHandCancel.Enabled = False
        Me.btnHandRasp.Enabled = False
        Me.TxtSumRasp.Enabled = False
        Me.TxtSumCancelRasp.Enabled = False
    End Sub

    ''' <summary>
    ''' The remaining-amount and total-distributed boxes use the same character filter as the input
    ''' sums, because gridHandN_CurrentCellChanged later converts the remaining amount with CDbl.
    ''' </summary>
    Private Sub TxtRasp_SUMK_Ostatok_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRasp_SUMK_Ostatok.TextChanged
        'вставляем текст в переменную tmp и проверяем, чтобы в строке не было недопустимых символов 
        FiltrInputSum(TxtRasp_SUMK_Ostatok)
    End Sub

    Private Sub TxtRasp_SUMK_Raspred_All_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRasp_SUMK_Raspred_All.TextChanged
        'вставляем текст в переменную tmp и проверяем, чтобы в строке не было недопустимых символов 
        FiltrInputSum(TxtRasp_SUMK_Raspred_All)
    End Sub

    Private Sub gridAuto_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridAuto.CurrentCellChanged
        ' The label shows a one-based position, so row index 2 of 5 rows displays "3 / 5". If()
        ' evaluates only the chosen branch, so CurrentRow.Index is never read when there is no
        ' current row.
        LbCountAutoRasp.Text = If(gridAuto.CurrentRow Is Nothing Or gridAuto.RowCount = 0, "0 / 0", gridAuto.CurrentRow.Index + 1 & " / " & gridAuto.RowCount.ToString)
    End Sub

    Private Sub gridAutoN_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridAutoN.CurrentCellChanged
        LbCountAutoNotRasp.Text = If(gridAutoN.CurrentRow Is Nothing Or gridAutoN.RowCount = 0, "0 / 0", gridAutoN.CurrentRow.Index + 1 & " / " & gridAutoN.RowCount.ToString)
    End Sub
    ''' <summary>
    ''' Besides the position label, selecting a distributed row copies that row's distributed amount
    ''' into the cancel box, so by default the whole distribution is cancelled. With no current row
    ''' the previous text stays.
    ''' </summary>
    Private Sub gridHand_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridHand.CurrentCellChanged
        LbCountHandRasp.Text = If(gridHand.CurrentRow Is Nothing Or gridHand.RowCount = 0, "0 / 0", gridHand.CurrentRow.Index + 1 & " / " & gridHand.RowCount.ToString)
        If Not gridHand.CurrentRow Is Nothing Then
            ' FormattedValue is the cell's display text, so the box gets the same formatting the
            ' grid shows.
            TxtSumCancelRasp.Text = gridHand.CurrentRow.Cells("H_SUM_RASPR_THIS_PD").FormattedValue
        End If
    End Sub
    ''' <summary>
    ''' Handles selection in the not-yet-distributed grid. It suggests a distribution sum and
    ''' enables or disables manual distribution for the selected PD.
    ''' </summary>
    Private Sub gridHandN_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridHandN.CurrentCellChanged

        LbCountHandNotRasp.Text = If(gridHandN.CurrentRow Is Nothing Or gridHandN.RowCount = 0, "0 / 0", gridHandN.CurrentRow.Index + 1 & " / " & gridHandN.RowCount.ToString)

        If Not gridHandN.CurrentRow Is Nothing Then
            With gridHandN.CurrentRow
                'Сумма распределения
                If CDbl(.Cells("HN_SUM_OST").FormattedValue) <= CDbl(TxtRasp_SUMK_Ostatok.Text.Trim) Then
                    TxtSumRasp.Text = .Cells("HN_SUM_OST").FormattedValue
                Else
                    TxtSumRasp.Text = TxtRasp_SUMK_Ostatok.Text.Trim
                End If
                'Ошибка - Недопустимый код валюты ПД
                If .Cells("HN_VALK").FormattedValue <> (TxtVALK.Text.Trim) Then
                    btnHandRasp.Enabled = False
                    TxtSumRasp.Enabled = False
                Else
                    ' Matching currency enables input only while the payment still has a positive
                    ' remainder. At zero or below, the controls keep whatever state they already
                    ' had.
                    If CDbl(TxtRasp_SUMK_Ostatok.Text.Trim) > 0 Then
                        btnHandRasp.Enabled = True
                        TxtSumRasp.Enabled = True
                    End If
                End If
            End With
        End If
    End Sub
End Class
