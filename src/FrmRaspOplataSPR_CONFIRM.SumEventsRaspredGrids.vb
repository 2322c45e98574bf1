' Handles a form that allocates a payment (identified by _opl_id and _resident_id) onto documents
' referred to as ПД, and cancels such allocations. Sum text boxes are filtered while typing and
' reformatted on losing focus. Grid current-cell handlers keep row-position labels in step and
' prefill the amount boxes. MakeRaspred and CancelRaspred run stored procedures with the current
' bank and user IDs and turn the returned RC code into messages. With pAUTO set, they leave
' per-row results in the shared counters intCountPDFinishedOK, intCountPDFinishedBAD,
' strSUMMA_ITOGO and the blnStopAction flag, so a calling loop can run many rows and report once.
Imports System.Data.SqlClient

Imports BCCAS
Imports BCCAS.Data
Imports System.Net.Mail
Imports CrystalDecisions.CrystalReports.Engine
Imports BCCAS.Window.Docs
Imports BCCAS.Filters
Imports BCCAS.Venbank


Partial Public Class FrmRaspOplataSPR_CONFIRM
    Inherits System.Windows.Forms.Form

    '#############################################################################################
    Private Sub TxtSumCancelRasp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSumCancelRasp.LostFocus
        ' When focus leaves, the entered amount is rewritten by Common.FormatInputSum, with the
        ' same argument 16 used for both editable sum boxes.
        Common.FormatInputSum(TxtSumCancelRasp, 16)
    End Sub
    Private Sub TxtSumCancelRasp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSumCancelRasp.TextChanged
        ' Every change, typed or assigned by code (such as the prefill from gridHand), passes
        ' through Common.FiltrInputSum.
        Common.FiltrInputSum(TxtSumCancelRasp)
    End Sub
    Private Sub TxtSumRasp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSumRasp.LostFocus
        Common.FormatInputSum(TxtSumRasp, 16)
    End Sub
    Private Sub TxtSumRasp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSumRasp.TextChanged
        Common.FiltrInputSum(TxtSumRasp)
    End Sub

    ''' <summary>
    ''' Enter acts like Tab: focus goes forward to the next tab-stop control, searching nested
    ''' controls and wrapping at the end. Handled = True stops the text box from processing the key
    ''' itself.
    ''' </summary>
    Private Sub TxtSumCancelRasp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSumCancelRasp.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Same Enter-to-next-control behaviour as the cancel-amount box, so both amount fields behave
    ''' alike.
    ''' </summary>
    Private Sub TxtSumRasp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSumRasp.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Both grids are refilled first and button states are recomputed afterwards, so the enable
    ''' rules run against the freshly loaded rows rather than the old ones.
    ''' </summary>
    Private Sub ReLoad_AllGrids()
        Load_Grid_Raspr()
        Load_Grid_NotRaspr()
        SetEnblBtns()
        SetEnblBtnsForAudit()
    End Sub

    ''' <summary>
    ''' Cancels pSUMK of this payment's allocation to document pPD_ID. pAUTO selects batch mode:
    ''' failures are counted instead of shown one by one. The outcome comes only from the RC code
    ''' the procedure returns.
    ''' </summary>
    Private Sub CancelRaspred(ByVal pPD_ID As String, ByVal pSUMK As String, ByVal pAUTO As Boolean)
        Dim dsCAN As New DataSet
        Dim adpCAN As SqlDataAdapter
        Dim strCAN As String
        Dim intRC As Integer
        Try
            ' Bank, resident, payment and user IDs are concatenated into the text, while the
            ' caller-supplied PD ID and sum are bound as parameters. @RC = 0 is a literal, so the
            ' result is read from the returned row, not from an output parameter.
            strCAN = "" & _
            "EXECUTE OPLATA_SPR_CONFIRM_CANCEL_RASPRED " & _
            " @BANK_ID       = " & BCCAS.Current.Bank.ID.ToString & "" & _
            ", @RESIDENT_ID   = " & _resident_id.ToString & "" & _
            ", @OPL_ID        = " & _opl_id.ToString & "" & _
            ", @PD_ID         = @PD_ID" & _
            ", @SUMK          = @SUMK" & _
            ", @UID	        = " & BCCAS.Current.User.UID.ToString & "" & _
            ", @RC            = 0"

            adpCAN = New SqlDataAdapter(strCAN, Common.gConString)
            ' Both values are trimmed first; the sum text is converted by Common.FormatSumForSQL
            ' before binding, so pSUMK is expected in the same display format the sum boxes
            ' produce.
            adpCAN.SelectCommand.Parameters.AddWithValue("@PD_ID", pPD_ID.Trim)
            adpCAN.SelectCommand.Parameters.AddWithValue("@SUMK", Common.FormatSumForSQL(pSUMK.Trim))
            dsCAN.Clear()
            adpCAN.Fill(dsCAN)
            ' Takes RC from the first row of the first result table. If the procedure returns no
            ' row or no RC column, this throws and the Catch block reports it.
            intRC = CInt(dsCAN.Tables(0).Rows(0).Item("RC"))

            ' Code 10 concerns the payment itself, so it ends the call in both modes. The other
            ' non-zero codes concern only this document: in batch mode they are counted as
            ' failures, in manual mode they show a message.
            Select Case intRC
                Case 10 'Платёж с ID=@OPL_ID не найден'
                    ' In batch mode blnStopAction tells the caller to stop the whole run, since no
                    ' further document can succeed for a missing payment.
                    If pAUTO Then
                        blnStopAction = True
                        Common.MsgError("Отмена распределения прервана." & vbCrLf & _
                                        "Платёж не найден. Обновите списочную форму Платежей.", Me.Text)
                    Else
                        Common.MsgError("Платёж не найден. Обновите списочную форму Платежей.", Me.Text)
                    End If
                    Return

                Case 20 'Причина "ПД не найден""'
                    If pAUTO Then
                        ' Batch mode only counts the failure and falls out of the Select. The
                        ' Finally block still runs either way, whether the manual branch returns
                        ' or not.
                        intCountPDFinishedBAD += 1
                    Else
                        Common.MsgError("ПД не найден.", Me.Text)
                        Return
                    End If

                Case 30 'Причина "Недопустимая Сумма к отмене распределения (<=0)"'
                    If pAUTO Then
                        intCountPDFinishedBAD += 1
                    Else
                        Common.MsgError("Недопустимая Сумма к отмене распределения (<=0).", Me.Text)
                        Return
                    End If

                Case 35 'Причина "Сумма к отмене распределения превышает распределённую сумму"'
                    If pAUTO Then
                        intCountPDFinishedBAD += 1
                    Else
                        Common.MsgError("Сумма к отмене распределения превышает распределённую сумму.", Me.Text)
                        Return
                    End If

                Case 40 'Причина "Код валюты цены контракта ПД отличен от Кода валюты цены контракта Платежа"'
                    If pAUTO Then
                        intCountPDFinishedBAD += 1
                    Else
                        Common.MsgError("Код валюты цены контракта ПД отличен от Кода валюты цены контракта Платежа.", Me.Text)
                        Return
                    End If

                Case 45 'Причина "Код валюты распределения отличен от Кода валюты цены контракта Платежа"'
                    If pAUTO Then
                        intCountPDFinishedBAD += 1
                    Else
                        Common.MsgError("Код валюты распределения отличен от Кода валюты цены контракта Платежа." & vbCrLf & _
                                        "Отменить распределение можно только указав всю сумму распределения", Me.Text)
                        Return
                    End If

                Case 50
                    If pAUTO Then
                        intCountPDFinishedBAD += 1
                    Else
                        Common.MsgError("Ошибка при отмене распределения.", Me.Text)
                        Return
                    End If

                Case 100 'Ошибка при регистрации события'
                    If pAUTO Then
                        intCountPDFinishedBAD += 1
                    Else
                        Common.MsgError("Ошибка при регистрации события.", Me.Text)
                        Return
                    End If


                ' Code 0 is the only path that refreshes the form via FillFields. In manual mode
                ' FillFields runs before the confirmation box, so the updated totals are already
                ' visible behind it.
                Case 0
                    If pAUTO Then
                        intCountPDFinishedOK += 1
                        ' The running total grows by the requested sum, not by any amount the
                        ' procedure returns. Example: three successful rows of 100, 250 and 50 add
                        ' 400.
                        strSUMMA_ITOGO += CDbl(pSUMK.Trim)
                        Call FillFields()
                    Else
                        FillFields()
                        MsgBox("Отмена распределения выполнена успешно.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)
                    End If

                ' An unknown code goes to a programmer-facing message and leaves all counters
                ' untouched, even in batch mode, so batch totals can then fall short of the number
                ' of rows processed.
                Case Else
                    Common.MsgError("Необработанный код возврата процедуры OPLATA_SPR_CONFIRM_CANCEL_RASPRED: " & intRC.ToString, "Сообщение для программиста")
                    Exit Sub
            End Select


        Catch ex As Exception
            ' Any exception (connection, missing RC, a sum text CDbl cannot parse) is shown with
            ' its full text. No counter changes and blnStopAction is not set.
            Common.MsgError("Ошибка при отмене распределения." & vbCrLf & ex.ToString, Me.Text)
        Finally
            Common.gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Allocates pSUMK of this payment to document pPD_ID. It follows the same request, RC-dispatch
    ''' and batch-counter pattern as CancelRaspred, with a wider set of return codes.
    ''' </summary>
    Private Sub MakeRaspred(ByVal pPD_ID As String, ByVal pSUMK As String, ByVal pAUTO As Boolean)
        Dim dsRSPD As New DataSet
        Dim adpRSPD As SqlDataAdapter
        Dim strRASPRED As String
        Dim intRC As Integer
        Try
            ' The command text is identical to the cancel one apart from the procedure name, so
            ' the two procedures share the same parameter list.
            strRASPRED = "" & _
            "EXECUTE OPLATA_SPR_CONFIRM_RASPRED " & _
            " @BANK_ID       = " & BCCAS.Current.Bank.ID.ToString & "" & _
            ", @RESIDENT_ID   = " & _resident_id.ToString & "" & _
            ", @OPL_ID        = " & _opl_id.ToString & "" & _
            ", @PD_ID         = @PD_ID" & _
            ", @SUMK          = @SUMK" & _
            ", @UID	        = " & BCCAS.Current.User.UID.ToString & "" & _
            ", @RC            = 0"

            adpRSPD = New SqlDataAdapter(strRASPRED, Common.gConString)
            adpRSPD.SelectCommand.Parameters.AddWithValue("@PD_ID", pPD_ID.Trim)
            adpRSPD.SelectCommand.Parameters.AddWithValue("@SUMK", Common.FormatSumForSQL(pSUMK.Trim))
            dsRSPD.Clear()
            adpRSPD.Fill(dsRSPD)
            ' RC is read from the first row of the first result table; an empty result throws and
            ' lands in the Catch block.
            intRC = CInt(dsRSPD.Tables(0).Rows(0).Item("RC"))

            Select Case intRC
                Case 10 'Платёж с ''ID''=''@OPL_ID'' не найден'
                    If pAUTO Then
                        blnStopAction = True
                        Common.MsgError("Распределение прервано." & vbCrLf & _
                                        "Платёж не найден. Обновите списочную форму Платежей.", Me.Text)
                    Else
                        Common.MsgError("Платёж не найден. Обновите списочную форму Платежей.", Me.Text)
                    End If
                    Return

                ' Code 11, like 10, concerns the payment's contract rather than the document, so
                ' it stops a batch run and returns in both modes.
                Case 11 'Не определён Договор (контракт), на который ссылается Платёж'
                    If pAUTO Then
                        blnStopAction = True
                        Common.MsgError("Распределение прервано." & vbCrLf & _
                                        "Не определён Договор (контракт), на который ссылается Платёж." & vbCrLf & _
                                        "Обновите списочную форму Платежей.", Me.Text)
                    Else
                        Common.MsgError("Не определён Договор (контракт), на который ссылается Платёж." & vbCrLf & _
                                        "Обновите списочную форму Платежей.", Me.Text)
                    End If
                    Return

                Case 20 'Причина "ПД не найден""'
                    If pAUTO Then
                        intCountPDFinishedBAD += 1
                    Else
                        Common.MsgError("ПД не найден.", Me.Text)
                        Return
                    End If

                Case 21
                    If pAUTO Then
                        intCountPDFinishedBAD += 1
                    Else
                        Common.MsgError("ПД имеет признак ''Не учитывать в расчёте сальдо, оборотов и не показывать в ВБК'': распределение невозможно.", Me.Text)
                        Return
                    End If

                Case 22 'Не определён Договор (контракт), на который ссылается ПД'
                    If pAUTO Then
                        intCountPDFinishedBAD += 1
                    Else
                        Common.MsgError("Не определён Договор (контракт), на который ссылается ПД.", Me.Text)
                        Return
                    End If

                Case 30 'Причина "Недопустимая Сумма распределения (<=0)"'
                    If pAUTO Then
                        intCountPDFinishedBAD += 1
                    Else
                        Common.MsgError("Недопустимая Сумма распределения (<=0).", Me.Text)
                        Return
                    End If

                ' Codes 31 and 32 reject a sum above what is left on the payment and on the
                ' document respectively. The gridHandN handler prefills the smaller of these two
                ' remainders to avoid both.
                Case 31 'Причина ''Сумма распределения превышает остаток на Платеже'''
                    If pAUTO Then
                        intCountPDFinishedBAD += 1
                    Else
                        Common.MsgError("Сумма распределения превышает остаток на Платеже.", Me.Text)
                        Return
                    End If

                Case 32 'Причина ''Сумма распределения превышает остаток на ПД'''
                    If pAUTO Then
                        intCountPDFinishedBAD += 1
                    Else
                        Common.MsgError("Сумма распределения превышает остаток на ПД.", Me.Text)
                        Return
                    End If

                Case 40 'Причина ''Код валюты цены контракта ПД отличен от Кода валюты цены контракта Платежа'''
                    If pAUTO Then
                        intCountPDFinishedBAD += 1
                    Else
                        Common.MsgError("Код валюты цены контракта ПД отличен от Кода валюты цены контракта Платежа.", Me.Text)
                        Return
                    End If

                Case 41 'Причина ''Договор (контракт) ПД отличен от Договора (контракта) Платежа'
                    If pAUTO Then
                        intCountPDFinishedBAD += 1
                    Else
                        Common.MsgError("Договор (контракт) ПД отличен от Договора (контракта) Платежа.", Me.Text)
                        Return
                    End If

                Case 45 'Причина ''Код валюты распределения отличен от Кода валюты цены контракта Платежа'
                    If pAUTO Then
                        intCountPDFinishedBAD += 1
                    Else
                        Common.MsgError("Код валюты распределения отличен от Кода валюты цены контракта Платежа." & vbCrLf & _
                                        "(В базе данных уже имеется распределение данного Платежа на данный ПД)", Me.Text)
                        Return
                    End If

                ' Code 50 is treated as payment-level: in batch mode it sets blnStopAction like
                ' codes 10 and 11 instead of counting a single failure.
                Case 50 'Причина "По направлению, коду вида валютной операции и детализации кода данный Платёж не может быть распределён на ПД""'
                    If pAUTO Then
                        blnStopAction = True
                        Common.MsgError("Распределение прервано." & vbCrLf & _
                                        "По направлению, коду вида валютной операции и детализации кода данный Платёж не может быть распределён на ПД. Обновите списочную форму Платежей.", Me.Text)
                    Else
                        Common.MsgError("По направлению, коду вида валютной операции и детализации кода данный Платёж не может быть распределён на ПД. Обновите списочную форму Платежей.", Me.Text)
                        Return
                    End If

                Case 51 'Причина "''По коду вида документа и детализации кода данный ПД не может быть распределён на Платёж""'
                    If pAUTO Then
                        intCountPDFinishedBAD += 1
                    Else
                        Common.MsgError("По коду вида документа и детализации кода данный ПД не может быть распределён на Платёж.", Me.Text)
                        Return
                    End If

                Case 52
                    If pAUTO Then
                        intCountPDFinishedBAD += 1
                    Else
                        Common.MsgError("Направление, код валютной операции и детализации кода Платёжа не соответствуют коду вида документа и детализации кода ПД. Распределение невозможно.", Me.Text)
                        Return
                    End If

                Case 60
                    If pAUTO Then
                        intCountPDFinishedBAD += 1
                    Else
                        Common.MsgError("Ошибка при распределении.", Me.Text)
                        Return
                    End If

                ' Codes 70 and 75 report a balance breach on the payment and on the document;
                ' codes 90 and 95 report that one of them is closed for editing. All four are
                ' counted per document in batch mode.
                Case 70
                    If pAUTO Then
                        intCountPDFinishedBAD += 1
                    Else
                        Common.MsgError("Распределение не может быть выполнено - нарушение баланса по Платежу.", Me.Text)
                        Return
                    End If

                Case 75
                    If pAUTO Then
                        intCountPDFinishedBAD += 1
                    Else
                        Common.MsgError("Распределение не может быть выполнено - нарушение баланса по ПД.", Me.Text)
                        Return
                    End If

                Case 90
                    If pAUTO Then
                        intCountPDFinishedBAD += 1
                    Else
                        Common.MsgError("Распределение не может быть выполнено - Платеж закрыт для редактирования.", Me.Text)
                        Return
                    End If

                Case 95
                    If pAUTO Then
                        intCountPDFinishedBAD += 1
                    Else
                        Common.MsgError("Распределение не может быть выполнено - ПД закрыт для редактирования.", Me.Text)
                        Return
                    End If

                Case 100
                    If pAUTO Then
                        intCountPDFinishedBAD += 1
                    Else
                        Common.MsgError("Ошибка при регистрации события.", Me.Text)
                        Return
                    End If

                ' Success follows the same order as in CancelRaspred: count and add the sum in
                ' batch mode, or refresh and confirm in manual mode.
                Case 0
                    If pAUTO Then
                        intCountPDFinishedOK += 1
                        strSUMMA_ITOGO += CDbl(pSUMK.Trim)
                        Call FillFields()
                    Else
                        Call FillFields()
                        MsgBox("Распределение выполнено успешно.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)
                    End If

                Case Else
                    Common.MsgError("Необработанный код возврата процедуры OPLATA_SPR_CONFIRM_RASPRED: " & intRC.ToString, "Сообщение для программиста")
                    Exit Sub
            End Select


        Catch ex As Exception
            ' Failures here are reported but not counted, so a batch caller sees neither an OK nor
            ' a BAD increment for this row.
            Common.MsgError("Ошибка при распределении." & vbCrLf & ex.ToString, Me.Text)
        Finally
            Common.gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Locks all four action buttons and both amount inputs together. Among the handlers here, only
    ''' gridHandN re-enables anything (btnHandRasp and TxtSumRasp), and only under its currency and
    ''' remainder checks.
    ''' </summary>
    Private Sub DisAllBtns()
        btnAutoCancel.Enabled = False
        btnAutoRasp.Enabled = False
        btnHandCancel.Enabled = False
        btnHandRasp.Enabled = False
        TxtSumRasp.Enabled = False
        TxtSumCancelRasp.Enabled = False
    End Sub

    ''' <summary>
    ''' Each summary sum box is filtered on every text change, including values assigned from code.
    ''' </summary>
    Private Sub TxtRasp_SUMK_Ostatok_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRasp_SUMK_Ostatok.TextChanged
        Common.FiltrInputSum(TxtRasp_SUMK_Ostatok)
    End Sub
    Private Sub TxtRasp_SUMK_Raspred_All_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRasp_SUMK_Raspred_All.TextChanged
        Common.FiltrInputSum(TxtRasp_SUMK_Raspred_All)
    End Sub
    Private Sub TxtRasp_SUMK_Raspred_PD_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRasp_SUMK_Raspred_PD.TextChanged
        Common.FiltrInputSum(TxtRasp_SUMK_Raspred_PD)
    End Sub
    Private Sub TxtRasp_SUMK_Raspred_Vozvrat_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRasp_SUMK_Raspred_Vozvrat.TextChanged
        Common.FiltrInputSum(TxtRasp_SUMK_Raspred_Vozvrat)
    End Sub

    ''' <summary>
    ''' The label shows the 1-based current position over the row count; for example, the third of
    ''' 12 rows gives "3 / 12". An empty grid or no current row gives "0 / 0".
    ''' </summary>
    Private Sub gridAuto_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridAuto.CurrentCellChanged
        If gridAuto.CurrentRow Is Nothing Or gridAuto.RowCount = 0 Then
            LbCountAutoRasp.Text = "0 / 0"
        Else
            LbCountAutoRasp.Text = (gridAuto.CurrentRow.Index + 1).ToString & " / " & gridAuto.RowCount.ToString
        End If
    End Sub
    Private Sub gridAutoN_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridAutoN.CurrentCellChanged
        If gridAutoN.CurrentRow Is Nothing Or gridAutoN.RowCount = 0 Then
            LbCountAutoNotRasp.Text = "0 / 0"
        Else
            LbCountAutoNotRasp.Text = (gridAutoN.CurrentRow.Index + 1).ToString & " / " & gridAutoN.RowCount.ToString
        End If
    End Sub

    ''' <summary>
    ''' Besides updating the position label, this prefills the cancel amount from the selected
    ''' allocation row.
    ''' </summary>
    Private Sub gridHand_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridHand.CurrentCellChanged
        If gridHand.CurrentRow Is Nothing Or gridHand.RowCount = 0 Then
            LbCountHandRasp.Text = "0 / 0"
        Else
            LbCountHandRasp.Text = (gridHand.CurrentRow.Index + 1).ToString & " / " & gridHand.RowCount.ToString
        End If

        ' Without a current row there is nothing to prefill, so TxtSumCancelRasp keeps its
        ' previous text.
        If gridHand.CurrentRow Is Nothing Then
            Exit Sub
        End If
        ' The default cancel amount is the whole sum allocated from this payment to the selected
        ' document. The user may edit it, but code 45 only accepts the full amount when currencies
        ' differ.
        TxtSumCancelRasp.Text = CStr(gridHand.CurrentRow.Cells("H_SUM_RASPR_THIS_OPLATA").FormattedValue)
    End Sub

    ''' <summary>
    ''' Selecting an unallocated document proposes an allocation amount and decides whether manual
    ''' allocation is allowed for it.
    ''' </summary>
    Private Sub gridHandN_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridHandN.CurrentCellChanged
        If gridHandN.CurrentRow Is Nothing Or gridHandN.RowCount = 0 Then
            LbCountHandNotRasp.Text = "0 / 0"
        Else
            LbCountHandNotRasp.Text = (gridHandN.CurrentRow.Index + 1).ToString & " / " & gridHandN.RowCount.ToString
        End If
        If gridHandN.CurrentRow Is Nothing Then
            Exit Sub
        End If

        ' Proposes the smaller of the document remainder and the payment remainder. Example:
        ' HN_SUM_OST 500 and remainder 300 gives 300; with remainder 800 it gives 500. Both texts
        ' must parse with CDbl, or an exception escapes this handler.
        If CDbl(gridHandN.CurrentRow.Cells("HN_SUM_OST").FormattedValue) <= CDbl(TxtRasp_SUMK_Ostatok.Text.Trim) Then
            TxtSumRasp.Text = CStr(gridHandN.CurrentRow.Cells("HN_SUM_OST").FormattedValue)
        Else
            TxtSumRasp.Text = TxtRasp_SUMK_Ostatok.Text.Trim
        End If
        ' A document whose HN_VALK differs from TxtVALK cannot be allocated by hand, so the button
        ' and amount box are disabled regardless of remainder.
        If gridHandN.CurrentRow.Cells("HN_VALK").FormattedValue <> TxtVALK.Text.Trim Then
            btnHandRasp.Enabled = False
            TxtSumRasp.Enabled = False
        Else
            ' With matching currency, controls are enabled only while the payment still has a
            ' positive remainder. At zero or below they keep whatever state they already had.
            If CDbl(TxtRasp_SUMK_Ostatok.Text.Trim) > 0 Then
                btnHandRasp.Enabled = True
                TxtSumRasp.Enabled = True
            End If
        End If
    End Sub

End Class 'FrmRaspOplataSPR_CONFIRM
