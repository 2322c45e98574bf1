' Applies or undoes the allocation of a sum between the form's current return and a chosen payment
' by calling stored procedures, and handles the current-row changes of the allocation grids.
' CancelRaspred and MakeRaspred share one pattern: build the EXECUTE text, bind the other
' payment's id and the sum, read a numeric code from column RC, then react to it. With pAUTO set
' they update the shared counters intCountPFinishedOK/intCountPFinishedBAD and strSUMMA_ITOGO, and
' may set blnStopAction. Without it they show one message per outcome. On success both call
' FillFields. The grid handlers keep "position / count" labels current and prefill the manual sum
' boxes from the selected row.
Imports System.Windows.Forms.DataGridView
Imports System.Data
Imports System.Windows.Forms
Imports BCCAS.Data
Imports System.Data.SqlClient
Partial Public Class FrmRaspOplataOplata
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Undoes pSUMK of the allocation between this form's payment (_opl_id) and payment pOPL_ID.
    ''' The outcome is reported only through the RC code, counters and messages; nothing is returned
    ''' to the caller.
    ''' </summary>
    Private Sub CancelRaspred(ByVal pOPL_ID As String, ByVal pSUMK As String, ByVal pAUTO As Boolean)
        Dim ds As New DataSet
        Try
            Dim b As Integer
            ' Bank, resident, _opl_id and user ids are concatenated into the command text; only
            ' @OPL_ID2 and @SUMK are bound as parameters. @RC is passed as the literal 0, and the
            ' result is read from the RC column of the returned row, not from an output parameter.
            Dim strSQL As String = "EXECUTE OPLATA_OPLATA_CANCEL_RASPRED  @BANK_ID       = " & BCCAS.Current.Bank.ID.ToString & _
                ", @RESIDENT_ID   = " & _resident_id.ToString & _
                ", @OPL_ID        = " & _opl_id.ToString & _
                ", @OPL_ID2       = @OPL_ID2" & _
                ", @SUMK          = @SUMK" & _
                ", @UID" & vbTab & "        = " & BCCAS.Current.User.UID.ToString & _
                ", @RC            = 0"
            ' The Finally block closes Common.gConString, so the connection ends up closed whether
            ' Fill succeeds or throws.
            Dim da As New SqlDataAdapter(strSQL, Common.gConString)
            da.SelectCommand.Parameters.AddWithValue("@OPL_ID2", pOPL_ID.Trim)
            ' The trimmed sum is reformatted by Common.FormatSumForSQL before binding. The same
            ' pSUMK text is parsed again with CDbl on success to add to the running total.
            da.SelectCommand.Parameters.AddWithValue("@SUMK", Common.FormatSumForSQL(pSUMK.Trim))
            ds.Clear()
            da.Fill(ds)
            ' If the procedure returns no table or no row, this line throws, and the Catch below
            ' reports it as a general error. Example: RC = 35 in auto mode only increments
            ' intCountPFinishedBAD and shows nothing.
            b = CInt(ds.Tables(0).Rows(0)("RC"))
            ' Code 10 (return not found) is the only code here that sets blnStopAction in auto
            ' mode and shows a message even then. Every other failure code is just counted
            ' silently in auto mode.
            Select Case b
                Case 10
                    If pAUTO Then
                        blnStopAction = True
                        Common.MsgError("Отмена распределения прервана." & vbCrLf & "Возврат не найден. Обновите списочную форму Платежей.", Me.Text)
                    Else
                        Common.MsgError("Возврат не найден. Обновите списочную форму Платежей.", Me.Text)
                    End If
                Case 20
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        Common.MsgError("Платёж не найден.", Me.Text)
                    End If
                Case 30
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        Common.MsgError("Недопустимая Сумма к отмене распределения (<=0).", Me.Text)
                    End If
                Case 35
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        Common.MsgError("Сумма к отмене распределения превышает распределённую сумму.", Me.Text)
                    End If
                Case 40
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        Common.MsgError("Код валюты цены контракта Платежа отличен от Кода валюты цены контракта Возврата.", Me.Text)
                    End If
                Case 45
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        Common.MsgError("Код валюты распределения отличен от Кода валюты цены контракта Возврата." & vbCrLf & "Отменить распределение можно только указав всю сумму распределения", Me.Text)
                    End If
                Case 50
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        Common.MsgError("Ошибка при отмене распределения.", Me.Text)
                    End If
                Case 100
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        Common.MsgError("Ошибка при регистрации события.", Me.Text)
                    End If
                ' In auto mode a success adds the cancelled sum to strSUMMA_ITOGO. Example: a
                ' total of 100 and pSUMK " 25.50 " gives 125.50. FillFields then refreshes the
                ' form after each row.
                Case 0
                    If pAUTO Then
                        intCountPFinishedOK += 1
                        strSUMMA_ITOGO = CDec(strSUMMA_ITOGO + CDbl(pSUMK.Trim))
                        FillFields()
                    Else
                        ' In manual mode FillFields runs before the dialog, so the refreshed
                        ' values are already on screen while the message is shown.
                        FillFields()
                        MsgBox("Отмена распределения выполнена успешно.", MsgBoxStyle.Information, Me.Text)
                    End If
                ' An unlisted code is shown with its raw value in both modes. No counter changes,
                ' so in auto mode such a row counts neither as OK nor as BAD.
                Case Else
                    Common.MsgError("Необработанный код возврата процедуры OPLATA_OPLATA_CANCEL_RASPRED: " & b.ToString, "Сообщение для программиста")
            End Select
        Catch ex As Exception
            ' Exceptions from the call, from Fill or from reading RC are shown with the full
            ' exception text. No counter changes in auto mode either.
            Common.MsgError("Ошибка при отмене распределения." & vbCrLf & ex.ToString, Me.Text)
        Finally
            Common.gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Allocates pSUMK from this form's return (_opl_id) to payment pOPL_ID via
    ''' OPLATA_OPLATA_RASPRED. It has the same structure as CancelRaspred but recognises more result
    ''' codes.
    ''' </summary>
    Private Sub MakeRaspred(ByVal pOPL_ID As String, ByVal pSUMK As String, ByVal pAUTO As Boolean)
        Dim ds As New DataSet
        Try
            Dim b As Integer
            Dim strSQL As String = "EXECUTE OPLATA_OPLATA_RASPRED  @BANK_ID       = " & BCCAS.Current.Bank.ID.ToString & _
                ", @RESIDENT_ID   = " & _resident_id.ToString & _
                ", @OPL_ID        = " & _opl_id.ToString & _
                ", @OPL_ID2       = @OPL_ID2" & _
                ", @SUMK          = @SUMK" & _
                ", @UID" & vbTab & "        = " & BCCAS.Current.User.UID.ToString & _
                ", @RC            = 0"
            ' The same shared connection is used and closed in Finally, as in CancelRaspred.
            Dim da As New SqlDataAdapter(strSQL, Common.gConString)
            da.SelectCommand.Parameters.AddWithValue("@OPL_ID2", pOPL_ID.Trim)
            da.SelectCommand.Parameters.AddWithValue("@SUMK", Common.FormatSumForSQL(pSUMK.Trim))
            ds.Clear()
            da.Fill(ds)
            ' Any missing table, row or non-numeric RC throws here and ends in the Catch below,
            ' not in Case Else.
            b = CInt(ds.Tables(0).Rows(0)("RC"))
            ' In auto mode, codes 10, 11 and 50 set blnStopAction and show a message; their texts
            ' concern the return itself. All other failure codes only increment
            ' intCountPFinishedBAD.
            Select Case b
                Case 10
                    If pAUTO Then
                        blnStopAction = True
                        Common.MsgError("Распределение прервано." & vbCrLf & "Возврат не найден. Обновите списочную форму Платежей.", Me.Text)
                    Else
                        Common.MsgError("Возврат не найден. Обновите списочную форму Платежей.", Me.Text)
                    End If
                Case 11
                    If pAUTO Then
                        blnStopAction = True
                        Common.MsgError("Распределение прервано." & vbCrLf & "Не определён Договор (контракт), на который ссылается Возврат." & vbCrLf & "Обновите списочную форму Платежей.", Me.Text)
                    Else
                        Common.MsgError("Не определён Договор (контракт), на который ссылается Возврат." & vbCrLf & "Обновите списочную форму Платежей.", Me.Text)
                    End If
                Case 20
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        Common.MsgError("Платёж не найден.", Me.Text)
                    End If
                Case 22
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        Common.MsgError("Не определён Договор (контракт), на который ссылается Платёж.", Me.Text)
                    End If
                Case 30
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        Common.MsgError("Недопустимая Сумма распределения (<=0).", Me.Text)
                    End If
                Case 31
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        Common.MsgError("Сумма распределения превышает остаток на Возврате.", Me.Text)
                    End If
                Case 32
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        Common.MsgError("Сумма распределения превышает остаток на Платеже.", Me.Text)
                    End If
                Case 40
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        Common.MsgError("Код валюты цены контракта Платежа отличен от Кода валюты цены контракта Возврата.", Me.Text)
                    End If
                Case 41
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        Common.MsgError("Договор (контракт) Платежа отличен от Договор (контракт) Возврата.", Me.Text)
                    End If
                Case 45
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        Common.MsgError("Код валюты распределения отличен от Кода валюты цены контракта Возврата." & vbCrLf & "(В базе данных уже имеется распределение данного Возврата на данный Платёж)", Me.Text)
                    End If
                Case 50
                    If pAUTO Then
                        blnStopAction = True
                        Common.MsgError("Распределение прервано." & vbCrLf & "По направлению, коду вида валютной операции и детализации кода данный Возврат не может быть распределён на Платёж. Обновите списочную форму Платежей.", Me.Text)
                    Else
                        Common.MsgError("По направлению, коду вида валютной операции и детализации кода данный Возврат не может быть распределён на Платёж. Обновите списочную форму Платежей.", Me.Text)
                    End If
                Case 51
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        Common.MsgError("По направлению, коду вида валютной операции и детализации кода данный Платёж не может быть распределён на Возврат.", Me.Text)
                    End If
                Case 52
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        Common.MsgError("Направление, код валютной операции и детализации кода Возврата не соответствуют направлению, коду валютной операции и детализации кода Платежа. Распределение невозможно.", Me.Text)
                    End If
                Case 60
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        Common.MsgError("Ошибка при распределении.", Me.Text)
                    End If
                Case 70
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        Common.MsgError("Распределение не может быть выполнено - нарушение баланса по Возврату.", Me.Text)
                    End If
                Case 75
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        Common.MsgError("Распределение не может быть выполнено - нарушение баланса по Платежу.", Me.Text)
                    End If
                Case 90
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        Common.MsgError("Распределение не может быть выполнено - Возврат закрыт для редактирования.", Me.Text)
                    End If
                Case 95
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        Common.MsgError("Распределение не может быть выполнено - Платеж закрыт для редактирования.", Me.Text)
                    End If
                Case 100
                    If pAUTO Then
                        intCountPFinishedBAD += 1
                    Else
                        Common.MsgError("Ошибка при регистрации события.", Me.Text)
                    End If
                ' On success in auto mode the allocated sum is added to strSUMMA_ITOGO and the
                ' form is refreshed. Example: 40 allocated to three payments gives a total of 120.
                Case 0
                    If pAUTO Then
                        intCountPFinishedOK += 1
                        strSUMMA_ITOGO = CDec(strSUMMA_ITOGO + CDbl(pSUMK.Trim))
                        FillFields()
                    Else
                        FillFields()
                        MsgBox("Распределение выполнено успешно.", MsgBoxStyle.Information, Me.Text)
                    End If
                ' Unhandled codes leave the counters untouched in both modes, as in CancelRaspred.
                Case Else
                    Common.MsgError("Необработанный код возврата процедуры OPLATA_OPLATA_RASPRED: " & b.ToString, "Сообщение для программиста")
            End Select
        Catch ex As Exception
            Common.MsgError("Ошибка при распределении." & vbCrLf & ex.ToString, Me.Text)
        Finally
            Common.gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Disables both the automatic and manual action buttons and both sum inputs. Of these, only
    ''' the gridHandN handler below re-enables anything (btnHandRasp and TxtSumRasp).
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
    ''' FiltrInputSum runs on every change, including text assigned by code such as FillFields.
    ''' </summary>
    Private Sub TxtRasp_SUMK_Ostatok_TextChanged(sender As Object, e As EventArgs) Handles TxtRasp_SUMK_Ostatok.TextChanged
        Common.FiltrInputSum(TxtRasp_SUMK_Ostatok)
    End Sub

    Private Sub TxtRasp_SUMK_Raspred_All_TextChanged(sender As Object, e As EventArgs) Handles TxtRasp_SUMK_Raspred_All.TextChanged
        Common.FiltrInputSum(TxtRasp_SUMK_Raspred_All)
    End Sub

    ''' <summary>
    ''' Or evaluates both operands; neither reads CurrentRow members, so this is harmless when there
    ''' is no current row. The label shows a 1-based position, e.g. row index 4 of 10 gives "5 /
    ''' 10".
    ''' </summary>
    Private Sub gridAuto_CurrentCellChanged(sender As Object, e As EventArgs) Handles gridAuto.CurrentCellChanged
        If gridAuto.CurrentRow Is Nothing Or gridAuto.RowCount = 0 Then
            LbCountAutoRasp.Text = "0 / 0"
        Else
            LbCountAutoRasp.Text = (gridAuto.CurrentRow.Index + 1).ToString & " / " & gridAuto.RowCount.ToString
        End If
    End Sub

    Private Sub gridAutoN_CurrentCellChanged(sender As Object, e As EventArgs) Handles gridAutoN.CurrentCellChanged
        If gridAutoN.CurrentRow Is Nothing Or gridAutoN.RowCount = 0 Then
            LbCountAutoNotRasp.Text = "0 / 0"
        Else
            LbCountAutoNotRasp.Text = (gridAutoN.CurrentRow.Index + 1).ToString & " / " & gridAutoN.RowCount.ToString
        End If
    End Sub

    Private Sub gridHand_CurrentCellChanged(sender As Object, e As EventArgs) Handles gridHand.CurrentCellChanged
        If gridHand.CurrentRow Is Nothing Or gridHand.RowCount = 0 Then
            LbCountHandRasp.Text = "0 / 0"
        Else
            LbCountHandRasp.Text = (gridHand.CurrentRow.Index + 1).ToString & " / " & gridHand.RowCount.ToString
        End If
        ' Prefills the cancel amount with the selected row's full allocated sum, so by default a
        ' manual cancel removes the whole allocation. The user can still edit it.
        If Not gridHand.CurrentRow Is Nothing Then
            TxtSumCancelRasp.Text = gridHand.CurrentRow.Cells.Item("H_SUM_RASPR_THIS_VOZV").FormattedValue
        End If
    End Sub

    Private Sub gridHandN_CurrentCellChanged(sender As Object, e As EventArgs) Handles gridHandN.CurrentCellChanged
        If gridHandN.CurrentRow Is Nothing Or gridHandN.RowCount = 0 Then
            LbCountHandNotRasp.Text = "0 / 0"
        Else
            LbCountHandNotRasp.Text = (gridHandN.CurrentRow.Index + 1).ToString & " / " & gridHandN.RowCount.ToString
        End If

        ' Proposes the smaller of the payment's remainder HN_SUM_OST and the return's remainder.
        ' Example: 300 against 120 gives 120, and 80 against 120 gives 80. Both texts must parse
        ' with CDbl.
        If Not gridHandN.CurrentRow Is Nothing Then
            With gridHandN.CurrentRow
                If CDbl(.Cells.Item("HN_SUM_OST").FormattedValue) <= CDbl(TxtRasp_SUMK_Ostatok.Text.Trim) Then
                    TxtSumRasp.Text = .Cells.Item("HN_SUM_OST").FormattedValue
                Else
                    TxtSumRasp.Text = TxtRasp_SUMK_Ostatok.Text.Trim
                End If
                ' If the payment's currency differs from TxtVALK, manual allocation is disabled
                ' for this row. A mismatch would otherwise be rejected by the procedure.
                If (.Cells.Item("HN_VALK").FormattedValue <> TxtVALK.Text.Trim) Then
                    btnHandRasp.Enabled = False
                    TxtSumRasp.Enabled = False
                Else
                    ' The text is compared with 0 through VB's implicit conversion. When the
                    ' remainder is zero or less, the two controls keep whatever Enabled state they
                    ' already had; nothing here disables them.
                    If (TxtRasp_SUMK_Ostatok.Text.Trim > 0) Then
                        btnHandRasp.Enabled = True
                        TxtSumRasp.Enabled = True
                    End If
                End If
            End With
        End If
    End Sub

End Class
