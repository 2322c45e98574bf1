' Runs the database violation check for the contract shown on this form and reacts to its result.
' CheckViolations gathers values from the form's text boxes and from the last two rows of
' gridPerevod, then calls the stored procedure PS_CHECK_VIOLATIONS and loads its result sets into
' DS_VIOLATIONS. It turns each returned code into one of the form's FLAG_ fields, and opens
' FrmListViolations_PS when any flag is set. SqlDateValue turns date text into a parameter value,
' giving DBNull for blank input.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FrmUK_Contract
    Inherits System.Windows.Forms.Form

#Region " Проверка данных выявления и определения нарушений "

  ''' <summary>
  ''' Returns 0 when no violation is flagged, the list dialog's result when one is, and
  ''' DialogResult.Abort (3) if any step throws. The default "NULL" for sPS_ID means no passport id,
  ''' which is sent as DBNull.
  ''' </summary>
  Private Function CheckViolations(Optional sPS_ID As String = "NULL") As Integer

    ' Collects every code "30" so the error text below is shown at most once per call, however
    ' many codes report it.
    Dim bMessage As Boolean = False

    CheckViolations = 0

    ' All FLAG_ fields are cleared first, so after the call each one reflects only the codes
    ' returned by this run, not an earlier one.
    FLAG_138_6_12_1 = False
    FLAG_138_6_12_4 = False
    FLAG_138_14_2 = False


    FLAG_181_5_7_1 = False
    FLAG_181_5_7_2 = False
    FLAG_181_5_7_3 = False
    FLAG_181_5_7_5 = False
    FLAG_181_5_7_6 = False
    FLAG_181_5_7_7 = False
    FLAG_181_5_7_8 = False
    FLAG_181_5_10 = False
    FLAG_181_10_2_5 = False
    FLAG_181_12_1 = False

    Try
      Dim sPEREVOD_OFORM_DR As String = ""
      Dim sPEREVOD_CLOSE_DR As String = ""
      Dim sPEREVOD_CLOSE_O As String = ""

      ' The last grid row supplies the transfer's formatting date. With three rows, row index 2 is
      ' read here and row index 1 is read below. With an empty grid the string stays "" and is
      ' later sent as DBNull.
      If gridPerevod.RowCount > 0 Then
        With gridPerevod.Rows(gridPerevod.RowCount - 1)
          sPEREVOD_OFORM_DR = If(.Cells("D_OFORM_PEREVOD").FormattedValue.ToString.Length > 0, .Cells("D_OFORM_PEREVOD").FormattedValue.ToString(), "")
        End With
      End If

      ' The close date and O_CLOSE come from the next-to-last row, so they need at least two rows;
      ' with one row they stay empty.
      If gridPerevod.RowCount > 1 Then
        With gridPerevod.Rows(gridPerevod.RowCount - 2)
          sPEREVOD_CLOSE_DR = If(.Cells("D_CLOSE").FormattedValue.ToString.Length > 0, .Cells("D_CLOSE").FormattedValue.ToString(), "")
          sPEREVOD_CLOSE_O = If(.Cells("O_CLOSE").FormattedValue.ToString.Length > 0, .Cells("O_CLOSE").FormattedValue.ToString(), "")
        End With
      End If

      ' Ids, the decade and every *_HANDE flag are pasted into the text as literals.
      ' Convert.ToInt16 and IIf both give 1 or 0 for a Boolean. User-entered text and dates go
      ' through the @-parameters added below. Each @RC_ argument is sent as 0, and @PRIZ_138 is
      ' fixed at '2'.
      Dim sSQL As String = "EXECUTE PS_CHECK_VIOLATIONS " & _
                            " @BANK_ID" & vbTab & "    = " & BCCAS.Current.Bank.ID.ToString + _
                            ",  @RESIDENT_ID   = " & _resident_id.ToString + _
                            ",  @PS_ID         = @PS_ID" + _
                            ",  @N_PS_DR       = @N_PS_DR" + _
                            ",  @D_CLOSE_DR    = @D_CLOSE_DR" + _
                            ",  @DECADE        = " & DefCurrentDecade.ToString + _
                            ", @PRIZ_138      = '2'," + _
                            " @D_PS          = @D_PS," + _
                            " @D_PRED        = @D_PRED" + _
                            ",  @D_UPOLNOMR1   = @D_UPOLNOMR1" + _
                            ",  @DOG_ID        = " & _dog_id.ToString + "," + _
                            " @DOG_NPP       = " & _dog_npp.ToString + "," + _
                            " @D_PRED_SIGNED_DOG  = @D_PRED_SIGNED_DOG," + _
                            " @D_PRED_PROJECT_DOG = @D_PRED_PROJECT_DOG," + _
                            " @D_OFORM_PEREVOD    = @D_OFORM_PEREVOD," + _
                            " @D_CLOSE            = @D_CLOSE," + _
                            " @O_CLOSE            = @O_CLOSE" & _
                            ", @FLAG_138_6_12_1    = " & Convert.ToInt16(bln138_6_12_1_HANDE) & ", " + _
                            " @FLAG_138_6_12_4    = " & Convert.ToInt16(bln138_6_12_4_HANDE) & ", " + _
                            " @FLAG_138_14_2      = " & Convert.ToInt16(bln138_14_2_HANDE) & ", " + _
                            " @FLAG_181_5_7_1     = " & IIf(bln181_5_7_1_HANDE, "1", "0") & ", " + _
                            " @FLAG_181_5_7_2     = " & IIf(bln181_5_7_2_HANDE, "1", "0") & ", " + _
                            " @FLAG_181_5_7_3     = " & IIf(bln181_5_7_3_HANDE, "1", "0") & ", " + _
                            " @FLAG_181_5_7_1_OPL     = " & IIf(bln181_5_7_1_OPL_HANDE, "1", "0") & ", " + _
                            " @FLAG_181_5_7_1_SPR     = " & IIf(bln181_5_7_1_SPR_HANDE, "1", "0") & ", " + _
                            " @FLAG_181_5_7_2_OPL     = " & IIf(bln181_5_7_2_OPL_HANDE, "1", "0") & ", " + _
                            " @FLAG_181_5_7_2_SPR     = " & IIf(bln181_5_7_2_SPR_HANDE, "1", "0") & ", " + _
                            " @FLAG_181_5_7_3_OPL     = " & IIf(bln181_5_7_3_OPL_HANDE, "1", "0") & ", " + _
                            " @FLAG_181_5_7_3_SPR     = " & IIf(bln181_5_7_3_SPR_HANDE, "1", "0") & ", " + _
                            " @FLAG_181_5_7_5     = " & IIf(bln181_5_7_5_HANDE, "1", "0") & ", " + _
                            " @FLAG_181_5_7_6     = " & IIf(bln181_5_7_6_HANDE, "1", "0") & ", " + _
                            " @FLAG_181_5_7_7     = " & IIf(bln181_5_7_7_HANDE, "1", "0") & ", " + _
                            " @FLAG_181_5_7_8     = " & IIf(bln181_5_7_8_HANDE, "1", "0") & ", " + _
                            " @FLAG_181_5_10      = " & Convert.ToInt16(bln181_5_10_HANDE) & ", " + _
                            " @FLAG_181_10_2_5    = " & Convert.ToInt16(bln181_10_2_5_HANDE) & ", " + _
                            " @FLAG_181_12_1      = " & Convert.ToInt16(bln181_12_1_HANDE) & ", " + _
                            " @FLAG_181_10_2_5_SPR = " & Convert.ToInt16(bln181_10_2_5_SPR_HANDE) & ", " + _
                            " @FLAG_181_10_2_5_OPL = " & Convert.ToInt16(bln181_10_2_5_OPL_HANDE) & ", " + _
                            " @RC_181_5_7_2   = 0" & ", " + _
                            " @RC_181_5_7_1   = 0" & ", " + _
                            " @RC_181_5_7_3   = 0" & ", " + _
                            " @RC_181_5_7_5   = 0" & ", " + _
                            " @RC_181_5_7_6   = 0" & ", " + _
                            " @RC_181_5_7_7   = 0" & ", " + _
                            " @RC_181_5_7_8   = 0" & ", " + _
                            " @RC_181_5_10    = 0" & ", " + _
                            " @RC_181_10_2_5  = 0" & ", " + _
                            " @RC_181_12_1    = 0" & ", " + _
                            " @RC_138_6_12_1  = 0" & ", " + _
                            " @RC_138_6_12_4  = 0" & ", " + _
                            " @RC_138_14_2    = 0"

      ' gConString serves as the adapter's connection and is closed in the Finally block on both
      ' success and failure.
      Dim da = New SqlDataAdapter(sSQL, gConString)

      With da.SelectCommand.Parameters
        ' Blank-tolerant id handling: Nothing, "NULL" or " null " (any case, after trimming)
        ' become DBNull, while "123 " is sent as "123".
        .AddWithValue("@PS_ID", If(sPS_ID Is Nothing OrElse String.Equals(sPS_ID.Trim(), "NULL", StringComparison.OrdinalIgnoreCase), CObj(DBNull.Value), CObj(sPS_ID.Trim())))
        ' A number made only of spaces is sent as DBNull rather than as an empty string.
        .AddWithValue("@N_PS_DR", If(Trim(tbN_PS_DR.Text).Length = 0, CObj(DBNull.Value), CObj(Trim(tbN_PS_DR.Text))))
        ' Date text that CDate cannot parse throws here, so the Catch block returns Abort before
        ' the procedure runs.
        .AddWithValue("@D_CLOSE_DR", SqlDateValue(tbD_CLOSE_DR.Text))
        .AddWithValue("@D_PS", SqlDateValue(tbD_UK.Text))
        .AddWithValue("@D_PRED", SqlDateValue(tbD_PRED.Text))
        .AddWithValue("@D_UPOLNOMR1", SqlDateValue(tbDatePodpisiR1.Text))
        .AddWithValue("@D_PRED_SIGNED_DOG", SqlDateValue(tbD_PRED_SIGNED_DOG.Text))
        .AddWithValue("@D_PRED_PROJECT_DOG", SqlDateValue(tbD_PRED_PROJECT_DOG.Text))
        .AddWithValue("@D_OFORM_PEREVOD", SqlDateValue(sPEREVOD_OFORM_DR))
        .AddWithValue("@D_CLOSE", SqlDateValue(sPEREVOD_CLOSE_DR))
        ' O_CLOSE is trimmed like the other text values, and a blank value becomes DBNull.
        .AddWithValue("@O_CLOSE", If(sPEREVOD_CLOSE_O.Trim().Length = 0, CObj(DBNull.Value), CObj(sPEREVOD_CLOSE_O.Trim())))
      End With


      ' The shared timeout applies because this procedure may run longer than the default command
      ' timeout.
      da.SelectCommand.CommandTimeout = gCommandTimeout


      '' Заполнение DS 
      DS_VIOLATIONS.Clear()
      ' The Clear just before Fill drops rows from the previous call so they do not pile up. Fill
      ' loads one table per result set. Only Tables(1).Rows(0) is read below, so the procedure
      ' must return at least two result sets with a row in the second; otherwise the lookup throws
      ' and the function returns Abort.
      da.Fill(DS_VIOLATIONS)
      ' Each RC_ column is handled alike. DBNull is skipped, and the value is compared as text, so
      ' a numeric 10 becomes "10" and sets the matching flag. "30" only raises the message, and
      ' any other code such as "0" leaves the flag False.
      If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_1")) Then
        Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_1").ToString
          Case "10"
            FLAG_181_5_7_1 = True
          Case "30"
            bMessage = True
        End Select
      End If

      ' The same "10" or "30" rule applies to the remaining codes of the 181 group down to
      ' RC_181_12_1, each setting only its own flag.
      If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_2")) Then
        Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_2").ToString
          Case "10"
            FLAG_181_5_7_2 = True
          Case "30"
            bMessage = True
        End Select
      End If

      If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_3")) Then
        Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_3").ToString
          Case "10"
            FLAG_181_5_7_3 = True
          Case "30"
            bMessage = True
        End Select
      End If

      If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_5")) Then
        Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_5").ToString
          Case "10"
            FLAG_181_5_7_5 = True
          Case "30"
            bMessage = True
        End Select
      End If

      If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_6")) Then
        Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_6").ToString
          Case "10"
            FLAG_181_5_7_6 = True
          Case "30"
            bMessage = True
        End Select
      End If

      If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_7")) Then
        Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_7").ToString
          Case "10"
            FLAG_181_5_7_7 = True
          Case "30"
            bMessage = True
        End Select
      End If

      If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_8")) Then
        Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_8").ToString
          Case "10"
            FLAG_181_5_7_8 = True
          Case "30"
            bMessage = True
        End Select
      End If

      If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_10")) Then
        Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_10").ToString
          Case "10"
            FLAG_181_5_10 = True
          Case "30"
            bMessage = True
        End Select
      End If

      If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_10_2_5")) Then
        Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_10_2_5").ToString
          Case "10"
            FLAG_181_10_2_5 = True
          Case "30"
            bMessage = True
        End Select
      End If

      If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_12_1")) Then
        Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_12_1").ToString
          Case "10"
            FLAG_181_12_1 = True
          Case "30"
            bMessage = True
        End Select
      End If

      ' The three codes of the 138 group follow the same rule and set the FLAG_138_ fields.
      If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_6_12_1")) Then
        Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_6_12_1").ToString
          Case "10"
            FLAG_138_6_12_1 = True
          Case "30"
            bMessage = True
        End Select
      End If

      If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_6_12_4")) Then
        Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_6_12_4").ToString
          Case "10"
            FLAG_138_6_12_4 = True
          Case "30"
            bMessage = True
        End Select
      End If

      If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_14_2")) Then
        Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_14_2").ToString
          Case "10"
            FLAG_138_14_2 = True
          Case "30"
            bMessage = True
        End Select
      End If

      ' The message does not end the check: if some flags were also set, the list dialog still
      ' opens after it.
      If bMessage = True Then
        MsgError("Одна или несколько норм нормативных правовых актов," + vbNewLine + _
                 "выбранных в Настройке выявления нарушений -" + vbNewLine + _
                 "не найдена(ы) в Перечне норм нормативных правовых актов." + vbNewLine + _
                 "Информация в Перечне норм нормативных правовых актов нарушена." + vbNewLine + _
                 "Обратитесь к администраторам системы или разработчикам для " + vbNewLine + _
                 "восстановления информации Перечня норм нормативных правовых актов.", Me.Text)
      End If

      ' One flag from either group is enough to open the violation list.
      If FLAG_181_5_7_1 Or FLAG_181_5_7_2 Or FLAG_181_5_7_3 Or FLAG_181_5_7_5 Or FLAG_181_5_7_6 Or FLAG_181_5_7_7 Or FLAG_181_5_7_8 Or  _
         FLAG_181_5_10 Or FLAG_181_10_2_5 Or FLAG_181_12_1 Or FLAG_138_6_12_1 Or FLAG_138_6_12_4 Or FLAG_138_14_2 Then

        ' NameFormFrom is set before ShowDialog so the list form receives the caller's name while
        ' it is open.
        Dim frm = New FrmListViolations_PS
        frm.NameFormFrom = Me.Name
        ' The DialogResult is returned as its integer value, for example OK gives 1 and Cancel
        ' gives 2. The 0 returned when no violation is flagged equals DialogResult.None.
        CheckViolations = frm.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here once
        ' its result has been read.
        frm.Dispose()

      End If

    Catch ex As Exception

      ' The full exception text, including the stack trace, is shown to the user, and the function
      ' returns Abort (3), which stops the save or authorisation.
      MsgError("Ошибка при выполнении процедуры PS_CHECK_VIOLATIONS." + vbNewLine & _
               ex.ToString(), Me.Text)
      CheckViolations = DialogResult.Abort

    Finally

      ' This runs after both the success and the error path, so the shared connection is always
      ' closed before the function returns.
      gConString.Close()

    End Try

  End Function

  ''' <summary>
  ''' Blank or whitespace-only text gives DBNull, and any other text is trimmed and parsed by CDate
  ''' using the current culture's date format. Text that does not parse throws InvalidCastException
  ''' to the caller.
  ''' </summary>
  Private Shared Function SqlDateValue(sDate As String) As Object
    If sDate Is Nothing OrElse sDate.Trim().Length = 0 Then Return DBNull.Value
    Return CDate(sDate.Trim())
  End Function


#End Region

End Class
