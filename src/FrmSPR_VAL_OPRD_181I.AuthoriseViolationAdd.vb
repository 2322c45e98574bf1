' The handlers on this form part reload the operation-code list after a tuning dialog, and toggle
' authorisation of the current record through FrmMDI_SVO.AuthoriseVO. When a violation check asks
' for it, they then copy the selected violations into the current reporting period. BtnAutor_Click
' gathers direction, PS and account values and calls CheckSPR_VAL_OPRViolations. Depending on its
' result, the handler stops, authorises only, or authorises and then calls ViolationAdd.
' ViolationAdd runs VIOLATIONS_INSERT once for each selected row of DS_VIOLATIONS, using the
' shared _resident_id and _vo_id.
Imports System.Data.SqlClient

Partial Public Class FrmSPR_VAL_OPRD_181I
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The character at index 19 of the PS text picks the dialog Tag; for example "5" gives
    ''' KODOP_FOR_KREDIT, while a value such as "7" matches no Case, so the Tag is left unset and
    ''' the dialog still opens.
    ''' </summary>
    Private Sub btnTuningKODOP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTuningKODOP.Click
        Dim vval As String

        Dim frmTuner As New FrmTunerVIDOP()

        ' Requiring exactly 22 characters keeps Substring(19, 1) here and in the reload call
        ' within range.
        If cmbPS.Text.Trim.Length = 22 Then
            vval = cmbPS.Text.Trim.Substring(19, 1)
            Select Case vval
                Case "1", "2", "3", "4", "9"
                    frmTuner.Tag = "KODOP_FOR_KONTRAKT"
                Case "5", "6"
                    frmTuner.Tag = "KODOP_FOR_KREDIT"
            End Select

            ' The reload below runs after the modal dialog closes, whatever way it was closed.
            frmTuner.ShowDialog()
            Dim vDefDate As String = ""

            ' The date comes from tbD_PRED when it has text after trimming, otherwise from
            ' tbD_SPR.
            vDefDate = VK.DefProvDate(2, IIf(Me.tbD_PRED.Text.Trim.Length > 0, Me.tbD_PRED.Text.Trim, Me.tbD_SPR.Text.Trim))

            ' Both the combo and its dataset are emptied first, so they hold only the freshly read
            ' operation codes.
            Me.cmbKODOP.Items.Clear()
            Me.DS_KODOP.Clear()

            If VK.Read_VIDOP_DS_2(Me.cmbKODOP, Me.DS_KODOP, cmbPS.Text.Trim.Substring(19, 1), vDefDate) = 0 Then
                cmbKODOP.SelectedIndex = -1
            End If

        End If

        ' The dialog object is created before the length check, so it is disposed on both paths.
        frmTuner.Dispose()
    End Sub

    Private Sub BtnAutor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAutor.Click

        Dim DataPresent As Integer = 1
        Dim VO_VID As Integer = 0
        Dim PS_VID As String = ""
        Dim DIRECTON As String = ""
        ' "NULL" is kept as literal text and passed on as-is when no account is chosen.
        Dim NUMSCHET_ID As String = "NULL"

        If DataPresent = 0 Then
            Exit Sub
        Else
            If cmbDIRECTION.Text.Trim.Length = 0 Then
                DIRECTON = "NULL"
            Else
                ' Only the first character of the direction text is sent to the check.
                DIRECTON = cmbDIRECTION.Text.Trim.Substring(0, 1)
            End If

            If Len(Trim(cmbPS.Text)) > 0 Then
                ' The PS id is looked up by SelectedIndex, so the combo items must be in the same
                ' order as the rows of DS_PS table 0.
                PS_VID = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex)("PS_ID").ToString
            End If

            ' Index 0 is treated as no account; any other selection must carry an Integer
            ' SelectedValue for DirectCast.
            If cmbNumSchet.SelectedIndex > 0 Then
                NUMSCHET_ID = CStr(DirectCast(cmbNumSchet.SelectedValue, Integer))
            End If

            ' A result of 3 aborts; 1 adds violations after a successful toggle; any other value
            ' only toggles authorisation.
            VO_VID = CheckSPR_VAL_OPRViolations(DIRECTON, PS_VID, _vo_id.ToString, NUMSCHET_ID)

            If VO_VID = 3 Then
                Exit Sub
            End If

            ' The last argument is True while the caption offers authorisation, so the same button
            ' both authorises and cancels; the form changes only when the call returns True.
            If FrmMDI_SVO.AuthoriseVO(_resident_id, _vo_id, Me.tbN_UVED.Text.Trim, BCCAS.Convert.Date.FromString(Me.tbD_SPR.Text, "dd.MM.yyyy"), Me.BtnAutor.Text = "Авторизовать") Then
                If Me.BtnAutor.Text = "Авторизовать" Then
                    Me.BtnAutor.Text = "Отменить авторизацию"
                    ' The authorisation time is re-read from the stored record rather than taken
                    ' from the local clock.
                    Me.tbD_AUTHORISE.Text = Format(CDate(VK.Read_VO_REKV_by_ID(_resident_id, _vo_id, "D_AUTHORISE")), "dd.MM.yyyy HH:mm")
                Else
                    Me.BtnAutor.Text = "Авторизовать"
                    Me.tbD_AUTHORISE.Text = ""
                End If

                ' This runs after cancelling as well as after authorising, because the check
                ' result does not depend on the caption.
                If VO_VID = 1 Then
                    ViolationAdd(_vo_id.ToString, PS_VID)
                End If
            End If
        End If
    End Sub

    Private Sub ViolationAdd(ByVal VO_ID As String, ByVal PS_ID As String)

        Dim ReturnValue As Integer
        Dim DS As New DataSet
        Dim MsgHead As String = ("Добавление нарушения в текущий отчетный период")
        Dim I As Short
        Dim vS As String = ""
        Dim NO_ID As String = ""
        Dim vKONTR As String = ""

        Try
            ' Every row is visited, but only rows that IsSelectViolation accepts for their
            ' trimmed, upper-cased act number and clause are inserted.
            For I = 0 To DS_VIOLATIONS.Tables(0).Rows.Count - 1 Step 1
                If VK.IsSelectViolation(DS_VIOLATIONS.Tables(0).Rows(I)("N_ACCEPT_AKT").ToString.Trim.ToUpper, DS_VIOLATIONS.Tables(0).Rows(I)("N_PUNKT").ToString.Trim.ToUpper, Me) Then
                    vKONTR = ""
                    If Convert.IsDBNull(DS_VIOLATIONS.Tables(0).Rows(I)("D_KONTR")) = True Then
                        vKONTR = "NULL"
                    Else
                        vKONTR = Common.FormatDateForSQL(Format(DS_VIOLATIONS.Tables(0).Rows(I)("D_KONTR"), "dd.MM.yyyy"))
                    End If

                    ' A "PS" row is linked through PS_ID and any other type through VO_ID; the
                    ' other id is sent as NULL, so exactly one of the two is set.
                    If DS_VIOLATIONS.Tables(0).Rows(I)("SPR_TYPE").ToString = "PS" Then
                        NO_ID = "NULL"
                        vS = PS_ID
                    Else
                        vS = "NULL"
                        NO_ID = VO_ID
                    End If

                    Dim DA As SqlDataAdapter

                    ' Most values are written into the command text, while YEAR, MONTH, N_KONTR,
                    ' KOD_VAL and SPR_TYPE are bound as parameters below; the last three arguments
                    ' are zero placeholders.
                    DA = New SqlDataAdapter("EXECUTE VIOLATIONS_INSERT @BANK_ID" & vbTab & "         = " & BCCAS.Current.Bank.ID & ", " & _
                                            " @UID                 = " & BCCAS.Current.User.UID & ", " & _
                                            " @YEAR                = @P_YEAR, " & _
                                            " @MONTH               = @P_MONTH, " & _
                                            " @DECADE              = " & DS_VIOLATIONS.Tables(0).Rows(I)("DECADE").ToString & ", " & _
                                            " @RESIDENT_ID         = " & _resident_id.ToString & ", " & _
                                            " @VIOLATION_ID_ORIGINAL   = " & DS_VIOLATIONS.Tables(0).Rows(I)("VIOLATION_ID").ToString & ", " & _
                                            " @VIOLATION_TYPE      = " & DS_VIOLATIONS.Tables(0).Rows(I)("VIOLATION_TYPE").ToString & ", " & _
                                            " @DATE_VIOLATION      = " & Common.FormatDateForSQL(Format(DS_VIOLATIONS.Tables(0).Rows(I)("DATE_VIOLATION"), "dd.MM.yyyy")) & ", " & _
                                            " @DATE_DEF_VIOLATION  = " & Common.FormatDateForSQL(Format(Common.gBaseDate, "dd.MM.yyyy")) & ", " & _
                                            " @N_KONTR             = @P_N_KONTR, " & _
                                            " @D_KONTR             = " & vKONTR & ", " & _
                                            " @KOD_VAL             = @P_KOD_VAL, " & _
                                            " @SUM_VIOLATION       = " & IIf(Convert.IsDBNull(DS_VIOLATIONS.Tables(0).Rows(I)("SUM_VIOLATION")), "NULL", Common.FormatSumForSQL(DS_VIOLATIONS.Tables(0).Rows(I)("SUM_VIOLATION").ToString)) & ", " & _
                                            " @SPR_TYPE            = @P_SPR_TYPE, " & _
                                            " @VO_ID               = " & NO_ID & ", " & _
                                            " @PS_ID               = " & vS & ", " & _
                                            " @SPR_D_CHECK         = " & Common.FormatDateForSQL(Format(DS_VIOLATIONS.Tables(0).Rows(I)("SPR_D_CHECK"), "dd.MM.yyyy")) & ", " & _
                                            " @SPR_COUNT_DIFF      = " & DS_VIOLATIONS.Tables(0).Rows(I)("SPR_COUNT_DIFF").ToString & ", " & _
                                            " @VIOLATION_ID        = 0, " & _
                                            " @VIOLATION_NPP       = 0, " & _
                                            " @RC                  = 0", Common.gConString)

                    DA.SelectCommand.Parameters.AddWithValue("@P_YEAR", DS_VIOLATIONS.Tables(0).Rows(I)("YEAR").ToString)
                    DA.SelectCommand.Parameters.AddWithValue("@P_MONTH", DS_VIOLATIONS.Tables(0).Rows(I)("MONTH").ToString)
                    ' A null source value is sent as DBNull; otherwise it is sent as its string
                    ' form.
                    DA.SelectCommand.Parameters.AddWithValue("@P_N_KONTR", IIf(Convert.IsDBNull(DS_VIOLATIONS.Tables(0).Rows(I)("N_KONTR")), DBNull.Value, DS_VIOLATIONS.Tables(0).Rows(I)("N_KONTR").ToString))
                    DA.SelectCommand.Parameters.AddWithValue("@P_KOD_VAL", IIf(Convert.IsDBNull(DS_VIOLATIONS.Tables(0).Rows(I)("KOD_VAL")), DBNull.Value, DS_VIOLATIONS.Tables(0).Rows(I)("KOD_VAL").ToString))
                    DA.SelectCommand.Parameters.AddWithValue("@P_SPR_TYPE", DS_VIOLATIONS.Tables(0).Rows(I)("SPR_TYPE").ToString)

                    DA.SelectCommand.CommandTimeout = Common.gCommandTimeout
                    ' One DataSet is reused for every row, so it is cleared so that
                    ' Tables(0).Rows(0) holds this insert's result.
                    DS.Clear()
                    DA.Fill(DS)

                    ReturnValue = DS.Tables(0).Rows(0)("RC")

                    ' Code 0 moves on to the next row; 10, 40 and 130 show a message and stop,
                    ' leaving rows inserted earlier in place; unlisted codes continue silently.
                    Select Case ReturnValue
                        Case 0
                        Case 10
                            Common.MsgError("Ошибка при добавлении записи.", MsgHead)
                            Exit Sub
                        Case 40
                            Common.MsgError("Код валюты отсутствует в справочнике.", MsgHead)
                            Exit Sub
                        Case 130
                            Common.MsgError("Дублирование информации." & vbNewLine & _
                                "Для данного нарушения - уже есть запись с такой же нормой нормативного правового акта.", MsgHead)
                            Exit Sub
                    End Select
                End If
            Next
        Catch ex As Exception
            ' Any exception ends the loop, and the message includes the full exception text.
            Common.MsgError("Ошибка при добавлении нарушения в таблицу VIOLATION." & vbNewLine & ex.ToString, MsgHead)
        Finally
            Common.gConString.Close()
        End Try
    End Sub

End Class
