' Drives a settings form. The mode combo box chooses which prepare and save routines run: index 0
' is auto mode, index 1 is hand mode, and any other index shows a programmer message. Named
' settings are read and written through stored procedures keyed by gBANK_ID and a parameter name,
' using the shared gConString and gCommandTimeout, and each call closes gConString when it
' finishes. Each option checkbox enables or disables its pair of SPR/OPL radio buttons, and one
' option also gates two sub-checkboxes. Each help button opens an .htm page named after the
' option.
Imports BCCAS
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Imports ClosedXML.Excel

Partial Public Class Frm4498U_Tuner
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Sends Save to the routine for the current mode, using the same index mapping as
  ''' cmbMode_SelectedIndexChanged. If a mode is added to the combo box, both Select blocks must
  ''' gain a matching case, or Save falls through to the programmer message.
  ''' </summary>
  Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
    Select Case cmbMode.SelectedIndex
      Case 0
        SaveForAutoMode()
      Case 1
        SaveForHandeMode()
      Case Else
        ' Reached when SelectedIndex is -1 (nothing selected) or 2 or more. The message shows the
        ' combo text so the unhandled mode can be identified.
        MsgBox("Нет обработки для режима " & vbNewLine &
               cmbMode.Text &
               "в процедуре btnSave_Click().",
               MsgBoxStyle.Information, "Сообщение для программистов")
    End Select
  End Sub

  ''' <summary>
  ''' Opens the VIDOP settings dialog modally. ShowDialog blocks until it closes, so the user cannot
  ''' work with this form while the dialog is open.
  ''' </summary>
  Private Sub btnTunerVIDOP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerVIDOP.Click
    Dim F As New FrmTunerVIDOP
    ' Tag is set before ShowDialog so the marker string is already there when the dialog loads and
    ' runs its own code.
    F.Tag = "VODOP_FROM_308P"
    F.ShowDialog()
  End Sub

  ''' <summary>
  ''' Reads one named setting for the current bank into strP_VALUE. Return codes: 0 means found
  ''' (including a stored NULL), 8 means no row matched the name, and 16 means an exception occurred
  ''' and a message was shown.
  ''' </summary>
  Private Function TUNER_DATA_GetValue(ByVal strP_NAME As String, _
                                       ByRef strP_VALUE As String) As Integer
    ' The result starts at 0 and is only changed on the no-row and exception paths.
    TUNER_DATA_GetValue = 0
    Dim ODA As New SqlDataAdapter
    Dim DS As New DataSet
    Dim strSQL As String
    Try
      ' The bank id is put into the text directly, while the setting name goes in as the @P_NAME
      ' parameter. The remaining procedure arguments get fixed placeholder literals, because the
      ' value is read from the returned row rather than from output parameters. The vbTab
      ' characters in the text are only whitespace to SQL Server.
      strSQL = "EXECUTE TUNER_DATA_SELECT_BY_NAME " & _
               "  @BANK_ID       =  " & gBANK_ID.ToString() & "," & _
               "    @P_NAME        = @P_NAME," & _
               "    @P_VALUE" & vbTab & vbTab & " = ''," & _
               "    @P_VALUE_TYPE" & vbTab & " = 0," & _
               "    @P_VALUE_MIN" & vbTab & " = 0," & _
               "    @P_VALUE_MAX" & vbTab & " = 0," & _
               "    @P_VALUE_NOTES = ''"

      '---------------------------
      ODA = New SqlDataAdapter(strSQL, gConString)
      ' Because AddWithValue binds the name as a parameter, quotes or other special characters in
      ' strP_NAME cannot change the statement text.
      ODA.SelectCommand.Parameters.AddWithValue("@P_NAME", strP_NAME)
      ' The timeout is applied before Fill, so a slow procedure raises an exception that is caught
      ' below and returns 16.
      ODA.SelectCommand.CommandTimeout = gCommandTimeout
      ' Fill puts each result set the procedure returns into DS as its own table, and only
      ' Tables(0) is read after this. If the procedure returns no result set, Tables(0) throws,
      ' and the Catch returns 16.
      ODA.Fill(DS)
      '---------------------------
      If DS.Tables(0).Rows.Count <= 0 Then
        ' An unknown name clears the caller's value and returns 8, so the caller can tell
        ' "missing" apart from "empty".
        strP_VALUE = ""
        TUNER_DATA_GetValue = 8
        Exit Function
      End If
      '-----------------------------------------------------------------------
      If IsDBNull(DS.Tables(0).Rows(0).Item("P_VALUE")) Then
        ' A stored NULL becomes an empty string with result 0, the same as a stored empty value.
        strP_VALUE = ""
      Else
        ' Only the first row is used if the name matches more than one. Surrounding spaces are
        ' removed, so " 15 " comes back as "15".
        strP_VALUE = DS.Tables(0).Rows(0).Item("P_VALUE").ToString().Trim()
      End If
      '-----------------------------------------------------------------------
      TUNER_DATA_GetValue = 0
    Catch ex As Exception
      TUNER_DATA_GetValue = 16
      MsgError("Ошибка чтения информации из таблицы TUNER_DATA." & vbNewLine & ex.ToString(),
               "Сообщение об ошибке")
    Finally
      ' Runs on every path, including the Exit Function after a missing row, so gConString is
      ' closed after each read.
      gConString.Close
    End Try
  End Function

  ''' <summary>
  ''' Writes one named setting for the current bank and returns the RC code from the procedure: 0
  ''' for success, 10 for a procedure error, 20 for an unknown name. Messages for 10 and 20 are
  ''' shown here, so callers only need to check whether the result is 0.
  ''' </summary>
  Private Function TUNER_DATA_SaveValue(ByVal strP_NAME As String, _
                                        ByVal strP_VALUE As String) As Integer
    Dim ODA As New SqlDataAdapter
    Dim DS As New DataSet
    Dim strSQL As String
    ' Holds the procedure's status so it can be both returned and used to pick the message.
    Dim intRC As Integer
    ' Starting at 10 means an exception returns the same code as a procedure-reported error,
    ' because the Catch never changes the result.
    TUNER_DATA_SaveValue = 10
    Try
      ' As in the read, the bank id is put into the text, and the name and value are bound as
      ' parameters. @RC is passed as a literal 0, and the real status is read from the "RC" column
      ' of the returned row, not from an output parameter.
      strSQL = "EXECUTE TUNER_DATA_UPDATE_VALUE_BY_NAME " & _
               "  @BANK_ID =  " & gBANK_ID.ToString() & "," & _
               "    @P_NAME  = @P_NAME," & _
               "    @P_VALUE = @P_VALUE," & _
               "    @RC" & vbTab & "   = 0"
      '---------------------------
      ODA = New SqlDataAdapter(strSQL, gConString)
      ODA.SelectCommand.Parameters.AddWithValue("@P_NAME", strP_NAME)
      ' The value is sent as a string whatever the setting's type, so a number, date or flag must
      ' already be turned into its text form by the caller.
      ODA.SelectCommand.Parameters.AddWithValue("@P_VALUE", strP_VALUE)
      ODA.SelectCommand.CommandTimeout = gCommandTimeout
      ' The update is run with Fill because the procedure reports its status as a result row
      ' rather than through output parameters.
      ODA.Fill(DS)
      ' If the procedure returns no row, or an RC value that cannot be converted, this line
      ' throws, and the method returns 10 through the Catch.
      intRC = Convert.ToInt32(DS.Tables(0).Rows(0).Item("RC"))
      ' The result is set before the message cases, so the Exit Function in case 10 still returns
      ' 10.
      TUNER_DATA_SaveValue = intRC
      ' Only 10 and 20 show a message. Any other non-zero RC is returned silently, so a caller
      ' that only tests for 0 treats it as a failure with no message shown.
      Select Case intRC
        Case 0
          ' -----OK -----------------------------------------------------------------
        Case 10
          ' -----Ошибка ------------------------------------------------------------
          MsgError("Ошибка при изменении значения настроечного параметра:" & vbNewLine &
                   strP_NAME, Me.Text)
          ' Leaving here still runs the Finally block, so the connection is closed on this path as
          ' well.
          Exit Function
        ' A missing name is reported, and the result is left at 20 for the caller.
        Case 20
          ' -----Нет записи с указанным именем P_NAME ------------------------------
          MsgError("Параметр " & strP_NAME & " не найден по имени.", Me.Text)
      End Select
    Catch ex As Exception
      ' -----Ошибка ------------------------------------------------------------
      MsgError("Ошибка при при изменении значения настроечного параметра:" & vbNewLine &
               strP_NAME & vbNewLine & ex.ToString(), Me.Text)
    Finally
      ' Runs on every path, so each save leaves gConString closed, the same as each read.
      gConString.Close
    End Try
  End Function

  ''' <summary>
  ''' Rebuilds the form for the newly chosen mode. SelectedIndex is also set to -1 when the list is
  ''' cleared or reset, and that reaches the Else message.
  ''' </summary>
  Private Sub cmbMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMode.SelectedIndexChanged
    Select Case cmbMode.SelectedIndex
      Case 0
        PrepareForAutoMode()
      Case 1
        PrepareForHandeMode()
      Case Else
        MsgBox("Нет обработки для режима " & cmbMode.Text & " в процедуре cmbMode_SelectedIndexChanged().",
               MsgBoxStyle.Information, "Сообщение для программистов")
    End Select
  End Sub

  ''' <summary>
  ''' Enabled on both radio buttons follows the checkbox. Their Checked state is kept while they are
  ''' disabled, so a choice made earlier comes back when the box is ticked again. The handlers below
  ''' follow the same pattern for each option.
  ''' </summary>
  Private Sub chk181_2_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk181_2_1.CheckedChanged
    rb181_2_1_SPR.Enabled = chk181_2_1.Checked
    rb181_2_1_OPL.Enabled = chk181_2_1.Checked
  End Sub

  ''' <summary>
  ''' Same rule: the 181_2_20 SPR/OPL pair is usable only while its checkbox is ticked.
  ''' </summary>
  Private Sub chk181_2_20_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk181_2_20.CheckedChanged
    rb181_2_20_SPR.Enabled = chk181_2_20.Checked
    rb181_2_20_OPL.Enabled = chk181_2_20.Checked
  End Sub

  Private Sub chk181_2_22_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk181_2_22.CheckedChanged
    rb181_2_22_SPR.Enabled = chk181_2_22.Checked
    rb181_2_22_OPL.Enabled = chk181_2_22.Checked
  End Sub

  Private Sub chk181_2_23_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk181_2_23.CheckedChanged
    rb181_2_23_SPR.Enabled = chk181_2_23.Checked
    rb181_2_23_OPL.Enabled = chk181_2_23.Checked
  End Sub

  Private Sub chk181_2_24_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk181_2_24.CheckedChanged
    rb181_2_24_SPR.Enabled = chk181_2_24.Checked
    rb181_2_24_OPL.Enabled = chk181_2_24.Checked
  End Sub

  ''' <summary>
  ''' The 181_5_7 options 1 to 4 each gate their own pair, with no link between them.
  ''' </summary>
  Private Sub chk181_5_7_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk181_5_7_1.CheckedChanged
    rb181_5_7_1_SPR.Enabled = chk181_5_7_1.Checked
    rb181_5_7_1_OPL.Enabled = chk181_5_7_1.Checked
  End Sub

  Private Sub chk181_5_7_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk181_5_7_2.CheckedChanged
    rb181_5_7_2_SPR.Enabled = chk181_5_7_2.Checked
    rb181_5_7_2_OPL.Enabled = chk181_5_7_2.Checked
  End Sub

  Private Sub chk181_5_7_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk181_5_7_3.CheckedChanged
    rb181_5_7_3_SPR.Enabled = chk181_5_7_3.Checked
    rb181_5_7_3_OPL.Enabled = chk181_5_7_3.Checked
  End Sub

  Private Sub chk181_5_7_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk181_5_7_4.CheckedChanged
    rb181_5_7_4_SPR.Enabled = chk181_5_7_4.Checked
    rb181_5_7_4_OPL.Enabled = chk181_5_7_4.Checked
  End Sub

  ''' <summary>
  ''' The 181_10 options gate their own pairs in the same way.
  ''' </summary>
  Private Sub chk181_10_2_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk181_10_2_5.CheckedChanged
    rb181_10_2_5_SPR.Enabled = chk181_10_2_5.Checked
    rb181_10_2_5_OPL.Enabled = chk181_10_2_5.Checked
  End Sub

  Private Sub chk181_10_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk181_10_4.CheckedChanged
    rb181_10_4_SPR.Enabled = chk181_10_4.Checked
    rb181_10_4_OPL.Enabled = chk181_10_4.Checked
  End Sub

  Private Sub chk181_10_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk181_10_5.CheckedChanged
    rb181_10_5_SPR.Enabled = chk181_10_5.Checked
    rb181_10_5_OPL.Enabled = chk181_10_5.Checked
  End Sub

  Private Sub chk181_10_11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk181_10_11.CheckedChanged
    rb181_10_11_SPR.Enabled = chk181_10_11.Checked
    rb181_10_11_OPL.Enabled = chk181_10_11.Checked
  End Sub

  Private Sub chk181_10_13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk181_10_13.CheckedChanged
    rb181_10_13_SPR.Enabled = chk181_10_13.Checked
    rb181_10_13_OPL.Enabled = chk181_10_13.Checked
  End Sub

  ''' <summary>
  ''' Same rule for option 181_14_2.
  ''' </summary>
  Private Sub chk181_14_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk181_14_2.CheckedChanged
    rb181_14_2_SPR.Enabled = chk181_14_2.Checked
    rb181_14_2_OPL.Enabled = chk181_14_2.Checked
  End Sub

  ''' <summary>
  ''' Builds a two-level gate. The SPR/OPL pair needs the checkbox ticked, and the two
  ''' sub-checkboxes also need OPL to be selected. Unticking the box disables all four controls at
  ''' once.
  ''' </summary>
  Private Sub chk117_1_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk117_1_3.CheckedChanged
    If (chk117_1_3.Checked = True) Then
      rb117_1_3_SPR.Enabled = True
      rb117_1_3_OPL.Enabled = True
      ' When SPR is selected the sub-checkboxes are left as they are. Since unticking disabled
      ' them, ticking the box while SPR is selected keeps them disabled.
      If (rb117_1_3_OPL.Checked = True) Then
        chk117_1_3_1.Enabled = True
        chk117_1_3_2.Enabled = True
      End If
    Else
      rb117_1_3_SPR.Enabled = False
      rb117_1_3_OPL.Enabled = False
      ' Only Enabled is cleared, so the sub-checkboxes keep their Checked state while hidden
      ' behind the gate.
      chk117_1_3_1.Enabled = False
      chk117_1_3_2.Enabled = False
    End If
  End Sub

  ''' <summary>
  ''' Written as an explicit If, but it gives the same result as the one-line form used elsewhere:
  ''' the pair follows the checkbox.
  ''' </summary>
  Private Sub chk258_2_7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk258_2_7.CheckedChanged
    If (chk258_2_7.Checked = True) Then
      rb258_2_7_SPR.Enabled = True
      rb258_2_7_OPL.Enabled = True
    Else
      rb258_2_7_SPR.Enabled = False
      rb258_2_7_OPL.Enabled = False
    End If
  End Sub

  ''' <summary>
  ''' Close raises the form's closing events, and any handlers for them run before the form goes
  ''' away.
  ''' </summary>
  Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
    Me.Close()
  End Sub

  ''' <summary>
  ''' Completes the 117_1_3 gate from the radio side. Picking OPL enables the sub-checkboxes and
  ''' picking SPR disables them. This handler does not check chk117_1_3. While the box is clear the
  ''' radio is disabled, so a user click cannot reach it, but setting Checked in code can.
  ''' </summary>
  Private Sub rb117_1_3_OPL_CheckedChanged(sender As Object, e As EventArgs) Handles rb117_1_3_OPL.CheckedChanged
    If (rb117_1_3_OPL.Checked = True) Then
      chk117_1_3_1.Enabled = True
      chk117_1_3_2.Enabled = True
    Else
      chk117_1_3_1.Enabled = False
      chk117_1_3_2.Enabled = False
    End If
  End Sub

  ''' <summary>
  ''' Same two-way rule as 258_2_7, written as an explicit If.
  ''' </summary>
  Private Sub chk117_2_4_CheckedChanged(sender As Object, e As EventArgs) Handles chk117_2_4.CheckedChanged
    If (chk117_2_4.Checked = True) Then
      rb117_2_4_SPR.Enabled = True
      rb117_2_4_OPL.Enabled = True
    Else
      rb117_2_4_SPR.Enabled = False
      rb117_2_4_OPL.Enabled = False
    End If
  End Sub

  ''' <summary>
  ''' The 138 options follow the one-line pattern: each checkbox drives only its own SPR/OPL pair.
  ''' </summary>
  Private Sub chk138_2_3_CheckedChanged(sender As Object, e As EventArgs) Handles chk138_2_3.CheckedChanged
    rb138_2_3_SPR.Enabled = chk138_2_3.Checked
    rb138_2_3_OPL.Enabled = chk138_2_3.Checked
  End Sub

  Private Sub chk138_2_5_CheckedChanged(sender As Object, e As EventArgs) Handles chk138_2_5.CheckedChanged
    rb138_2_5_SPR.Enabled = chk138_2_5.Checked
    rb138_2_5_OPL.Enabled = chk138_2_5.Checked
  End Sub

  Private Sub chk138_2_6_CheckedChanged(sender As Object, e As EventArgs) Handles chk138_2_6.CheckedChanged
    rb138_2_6_SPR.Enabled = chk138_2_6.Checked
    rb138_2_6_OPL.Enabled = chk138_2_6.Checked
  End Sub

  Private Sub chk138_2_9_CheckedChanged(sender As Object, e As EventArgs) Handles chk138_2_9.CheckedChanged
    rb138_2_9_SPR.Enabled = chk138_2_9.Checked
    rb138_2_9_OPL.Enabled = chk138_2_9.Checked
  End Sub

  Private Sub chk138_3_8_CheckedChanged(sender As Object, e As EventArgs) Handles chk138_3_8.CheckedChanged
    rb138_3_8_SPR.Enabled = chk138_3_8.Checked
    rb138_3_8_OPL.Enabled = chk138_3_8.Checked
  End Sub

  Private Sub chk138_3_10_CheckedChanged(sender As Object, e As EventArgs) Handles chk138_3_10.CheckedChanged
    rb138_3_10_SPR.Enabled = chk138_3_10.Checked
    rb138_3_10_OPL.Enabled = chk138_3_10.Checked
  End Sub

  Private Sub chk138_3_11_CheckedChanged(sender As Object, e As EventArgs) Handles chk138_3_11.CheckedChanged
    rb138_3_11_SPR.Enabled = chk138_3_11.Checked
    rb138_3_11_OPL.Enabled = chk138_3_11.Checked
  End Sub

  Private Sub chk138_3_15_CheckedChanged(sender As Object, e As EventArgs) Handles chk138_3_15.CheckedChanged
    rb138_3_15_SPR.Enabled = chk138_3_15.Checked
    rb138_3_15_OPL.Enabled = chk138_3_15.Checked
  End Sub

  ''' <summary>
  ''' The 138_6_5 options 1 to 3 are independent, and each gates its own pair.
  ''' </summary>
  Private Sub chk138_6_5_1_CheckedChanged(sender As Object, e As EventArgs) Handles chk138_6_5_1.CheckedChanged
    rb138_6_5_1_SPR.Enabled = chk138_6_5_1.Checked
    rb138_6_5_1_OPL.Enabled = chk138_6_5_1.Checked
  End Sub

  Private Sub chk138_6_5_2_CheckedChanged(sender As Object, e As EventArgs) Handles chk138_6_5_2.CheckedChanged
    rb138_6_5_2_SPR.Enabled = chk138_6_5_2.Checked
    rb138_6_5_2_OPL.Enabled = chk138_6_5_2.Checked
  End Sub

  Private Sub chk138_6_5_3_CheckedChanged(sender As Object, e As EventArgs) Handles chk138_6_5_3.CheckedChanged
    rb138_6_5_3_SPR.Enabled = chk138_6_5_3.Checked
    rb138_6_5_3_OPL.Enabled = chk138_6_5_3.Checked
  End Sub

  ''' <summary>
  ''' Same rule for option 138_11_10.
  ''' </summary>
  Private Sub chk138_11_10_CheckedChanged(sender As Object, e As EventArgs) Handles chk138_11_10.CheckedChanged
    rb138_11_10_SPR.Enabled = chk138_11_10.Checked
    rb138_11_10_OPL.Enabled = chk138_11_10.Checked
  End Sub

  Private Sub chk138_12_5_CheckedChanged(sender As Object, e As EventArgs) Handles chk138_12_5.CheckedChanged
    rb138_12_5_SPR.Enabled = chk138_12_5.Checked
    rb138_12_5_OPL.Enabled = chk138_12_5.Checked
  End Sub

  Private Sub chk138_12_6_CheckedChanged(sender As Object, e As EventArgs) Handles chk138_12_6.CheckedChanged
    rb138_12_6_SPR.Enabled = chk138_12_6.Checked
    rb138_12_6_OPL.Enabled = chk138_12_6.Checked
  End Sub

  ''' <summary>
  ''' Same rule for option 138_16_3.
  ''' </summary>
  Private Sub chk138_16_3_CheckedChanged(sender As Object, e As EventArgs) Handles chk138_16_3.CheckedChanged
    rb138_16_3_SPR.Enabled = chk138_16_3.Checked
    rb138_16_3_OPL.Enabled = chk138_16_3.Checked
  End Sub

  ''' <summary>
  ''' Each help handler passes ViewHelp a page name made from its own button name suffix plus
  ''' ".htm". For example, btnHelp_181_2_1 gives "181_2_1.htm". A new help button should follow the
  ''' same naming so the page name can be found from the control name.
  ''' </summary>
  Private Sub btnHelp_181_2_1_Click(sender As Object, e As EventArgs) Handles btnHelp_181_2_1.Click
    ViewHelp("181_2_1.htm")
  End Sub

  Private Sub btnHelp_181_2_20_Click(sender As Object, e As EventArgs) Handles btnHelp_181_2_20.Click
    ViewHelp("181_2_20.htm")
  End Sub

  Private Sub btnHelp_181_2_22_Click(sender As Object, e As EventArgs) Handles btnHelp_181_2_22.Click
    ViewHelp("181_2_22.htm")
  End Sub

  Private Sub btnHelp_181_2_23_Click(sender As Object, e As EventArgs) Handles btnHelp_181_2_23.Click
    ViewHelp("181_2_23.htm")
  End Sub

  Private Sub btnHelp_181_2_24_Click(sender As Object, e As EventArgs) Handles btnHelp_181_2_24.Click
    ViewHelp("181_2_24.htm")
  End Sub

  Private Sub btnHelp_181_5_7_1_Click(sender As Object, e As EventArgs) Handles btnHelp_181_5_7_1.Click
    ViewHelp("181_5_7_1.htm")
  End Sub

  Private Sub btnHelp_181_5_7_2_Click(sender As Object, e As EventArgs) Handles btnHelp_181_5_7_2.Click
    ViewHelp("181_5_7_2.htm")
  End Sub

  Private Sub btnHelp_181_5_7_3_Click(sender As Object, e As EventArgs) Handles btnHelp_181_5_7_3.Click
    ViewHelp("181_5_7_3.htm")
  End Sub

  Private Sub btnHelp_181_5_7_4_Click(sender As Object, e As EventArgs) Handles btnHelp_181_5_7_4.Click
    ViewHelp("181_5_7_4.htm")
  End Sub

  Private Sub btnHelp_181_5_7_5_Click(sender As Object, e As EventArgs) Handles btnHelp_181_5_7_5.Click
    ViewHelp("181_5_7_5.htm")
  End Sub

  Private Sub btnHelp_181_5_7_6_Click(sender As Object, e As EventArgs) Handles btnHelp_181_5_7_6.Click
    ViewHelp("181_5_7_6.htm")
  End Sub

  Private Sub btnHelp_181_5_7_7_Click(sender As Object, e As EventArgs) Handles btnHelp_181_5_7_7.Click
    ViewHelp("181_5_7_7.htm")
  End Sub

  Private Sub btnHelp_181_5_7_8_Click(sender As Object, e As EventArgs) Handles btnHelp_181_5_7_8.Click
    ViewHelp("181_5_7_8.htm")
  End Sub

  Private Sub btnHelp_181_5_10_Click(sender As Object, e As EventArgs) Handles btnHelp_181_5_10.Click
    ViewHelp("181_5_10.htm")
  End Sub

  Private Sub btnHelp_181_7_4_Click(sender As Object, e As EventArgs) Handles btnHelp_181_7_4.Click
    ViewHelp("181_7_4.htm")
  End Sub

  Private Sub btnHelp_181_7_8_Click(sender As Object, e As EventArgs) Handles btnHelp_181_7_8.Click
    ViewHelp("181_7_8.htm")
  End Sub

  Private Sub btnHelp_181_7_9_Click(sender As Object, e As EventArgs) Handles btnHelp_181_7_9.Click
    ViewHelp("181_7_9.htm")
  End Sub

  ''' <summary>
  ''' The same rule holds for deeper numbering: btnHelp_181_8_2_1 gives "181_8_2_1.htm".
  ''' </summary>
  Private Sub btnHelp_181_8_2_1_Click(sender As Object, e As EventArgs) Handles btnHelp_181_8_2_1.Click
    ViewHelp("181_8_2_1.htm")
  End Sub

  Private Sub btnHelp_181_8_2_2_Click(sender As Object, e As EventArgs) Handles btnHelp_181_8_2_2.Click
    ViewHelp("181_8_2_2.htm")
  End Sub

  Private Sub btnHelp_181_8_7_Click(sender As Object, e As EventArgs) Handles btnHelp_181_8_7.Click
    ViewHelp("181_8_7.htm")
  End Sub

  Private Sub btnHelp_181_8_8_Click(sender As Object, e As EventArgs) Handles btnHelp_181_8_8.Click
    ViewHelp("181_8_8.htm")
  End Sub

  Private Sub btnHelp_181_10_4_Click(sender As Object, e As EventArgs) Handles btnHelp_181_10_4.Click
    ViewHelp("181_10_4.htm")
  End Sub

  Private Sub btnHelp_181_10_5_Click(sender As Object, e As EventArgs) Handles btnHelp_181_10_5.Click
    ViewHelp("181_10_5.htm")
  End Sub

  Private Sub btnHelp_181_10_11_Click(sender As Object, e As EventArgs) Handles btnHelp_181_10_11.Click
    ViewHelp("181_10_11.htm")
  End Sub

  Private Sub btnHelp_181_10_13_Click(sender As Object, e As EventArgs) Handles btnHelp_181_10_13.Click
    ViewHelp("181_10_13.htm")
  End Sub

  Private Sub btnHelp_181_12_1_Click(sender As Object, e As EventArgs) Handles btnHelp_181_12_1.Click
    ViewHelp("181_12_1.htm")
  End Sub

  Private Sub btnHelp_181_14_2_Click(sender As Object, e As EventArgs) Handles btnHelp_181_14_2.Click
    ViewHelp("181_14_2.htm")
  End Sub

  ''' <summary>
  ''' This handler sits out of numeric order, but the mapping does not depend on order because each
  ''' handler is tied to its button by Handles.
  ''' </summary>
  Private Sub btnHelp_181_10_2_5_Click(sender As Object, e As EventArgs) Handles btnHelp_181_10_2_5.Click
    ViewHelp("181_10_2_5.htm")
  End Sub

  ''' <summary>
  ''' Two-part names work the same way: btnHelp_79_1 gives "79_1.htm".
  ''' </summary>
  Private Sub btnHelp_79_1_Click(sender As Object, e As EventArgs) Handles btnHelp_79_1.Click
    ViewHelp("79_1.htm")
  End Sub

  Private Sub btnHelp_79_2_Click(sender As Object, e As EventArgs) Handles btnHelp_79_2.Click
    ViewHelp("79_2.htm")
  End Sub

  Private Sub btnHelp_117_1_3_Click(sender As Object, e As EventArgs) Handles btnHelp_117_1_3.Click
    ViewHelp("117_1_3.htm")
  End Sub

  Private Sub btnHelp_117_3_14_Click(sender As Object, e As EventArgs) Handles btnHelp_117_3_14.Click
    ViewHelp("117_3_14.htm")
  End Sub

  Private Sub btnHelp_258_2_4_Click(sender As Object, e As EventArgs) Handles btnHelp_258_2_4.Click
    ViewHelp("258_2_4.htm")
  End Sub

  Private Sub btnHelp_258_2_7_Click(sender As Object, e As EventArgs) Handles btnHelp_258_2_7.Click
    ViewHelp("258_2_7.htm")
  End Sub

  Private Sub btnHelp_117_2_4_Click(sender As Object, e As EventArgs) Handles btnHelp_117_2_4.Click
    ViewHelp("117_2_4.htm")
  End Sub

  Private Sub btnHelp_258_2_17_Click(sender As Object, e As EventArgs) Handles btnHelp_258_2_17.Click
    ViewHelp("258_2_17.htm")
  End Sub

  Private Sub btnHelp_117_4_10_Click(sender As Object, e As EventArgs) Handles btnHelp_117_4_10.Click
    ViewHelp("117_4_10.htm")
  End Sub

  Private Sub btnHelp_117_3_15_Click(sender As Object, e As EventArgs) Handles btnHelp_117_3_15.Click
    ViewHelp("117_3_15.htm")
  End Sub

  ''' <summary>
  ''' The 173_19_1 pages follow the same pattern; the third one is handled further down the file.
  ''' </summary>
  Private Sub btnHelp_173_19_1_1_Click(sender As Object, e As EventArgs) Handles btnHelp_173_19_1_1.Click
    ViewHelp("173_19_1_1.htm")
  End Sub

  Private Sub btnHelp_173_19_1_2_Click(sender As Object, e As EventArgs) Handles btnHelp_173_19_1_2.Click
    ViewHelp("173_19_1_2.htm")
  End Sub

  Private Sub btnHelp_138_2_3_Click(sender As Object, e As EventArgs) Handles btnHelp_138_2_3.Click
    ViewHelp("138_2_3.htm")
  End Sub

  Private Sub btnHelp_138_2_9_Click(sender As Object, e As EventArgs) Handles btnHelp_138_2_9.Click
    ViewHelp("138_2_9.htm")
  End Sub

  Private Sub btnHelp_138_3_8_Click(sender As Object, e As EventArgs) Handles btnHelp_138_3_8.Click
    ViewHelp("138_3_8.htm")
  End Sub

  Private Sub btnHelp_138_3_15_Click(sender As Object, e As EventArgs) Handles btnHelp_138_3_15.Click
    ViewHelp("138_3_15.htm")
  End Sub

  Private Sub btnHelp_138_9_2_1_Click(sender As Object, e As EventArgs) Handles btnHelp_138_9_2_1.Click
    ViewHelp("138_9_2_1.htm")
  End Sub

  Private Sub btnHelp_138_9_2_2_Click(sender As Object, e As EventArgs) Handles btnHelp_138_9_2_2.Click
    ViewHelp("138_9_2_2.htm")
  End Sub

  Private Sub btnHelp_138_9_7_Click(sender As Object, e As EventArgs) Handles btnHelp_138_9_7.Click
    ViewHelp("138_9_7.htm")
  End Sub

  Private Sub btnHelp_138_11_10_Click(sender As Object, e As EventArgs) Handles btnHelp_138_11_10.Click
    ViewHelp("138_11_10.htm")
  End Sub

  Private Sub btnHelp_138_12_5_Click(sender As Object, e As EventArgs) Handles btnHelp_138_12_5.Click
    ViewHelp("138_12_5.htm")
  End Sub

  Private Sub btnHelp_138_12_6_Click(sender As Object, e As EventArgs) Handles btnHelp_138_12_6.Click
    ViewHelp("138_12_6.htm")
  End Sub

  Private Sub btnHelp_138_16_3_Click(sender As Object, e As EventArgs) Handles btnHelp_138_16_3.Click
    ViewHelp("138_16_3.htm")
  End Sub

  ''' <summary>
  ''' The 138_6_5 help pages 1 to 7 are mapped one handler per page.
  ''' </summary>
  Private Sub btnHelp_138_6_5_1_Click(sender As Object, e As EventArgs) Handles btnHelp_138_6_5_1.Click
    ViewHelp("138_6_5_1.htm")
  End Sub

  Private Sub btnHelp_138_6_5_2_Click(sender As Object, e As EventArgs) Handles btnHelp_138_6_5_2.Click
    ViewHelp("138_6_5_2.htm")
  End Sub

  Private Sub btnHelp_138_6_5_3_Click(sender As Object, e As EventArgs) Handles btnHelp_138_6_5_3.Click
    ViewHelp("138_6_5_3.htm")
  End Sub

  Private Sub btnHelp_138_6_5_4_Click(sender As Object, e As EventArgs) Handles btnHelp_138_6_5_4.Click
    ViewHelp("138_6_5_4.htm")
  End Sub

  Private Sub btnHelp_138_6_5_5_Click(sender As Object, e As EventArgs) Handles btnHelp_138_6_5_5.Click
    ViewHelp("138_6_5_5.htm")
  End Sub

  Private Sub btnHelp_138_6_5_6_Click(sender As Object, e As EventArgs) Handles btnHelp_138_6_5_6.Click
    ViewHelp("138_6_5_6.htm")
  End Sub

  Private Sub btnHelp_138_6_5_7_Click(sender As Object, e As EventArgs) Handles btnHelp_138_6_5_7.Click
    ViewHelp("138_6_5_7.htm")
  End Sub

  Private Sub btnHelp_138_8_4_Click(sender As Object, e As EventArgs) Handles btnHelp_138_8_4.Click
    ViewHelp("138_8_4.htm")
  End Sub

  Private Sub btnHelp_138_8_8_Click(sender As Object, e As EventArgs) Handles btnHelp_138_8_8.Click
    ViewHelp("138_8_8.htm")
  End Sub

  Private Sub btnHelp_138_9_8_Click(sender As Object, e As EventArgs) Handles btnHelp_138_9_8.Click
    ViewHelp("138_9_8.htm")
  End Sub

  Private Sub btnHelp_138_14_2_Click(sender As Object, e As EventArgs) Handles btnHelp_138_14_2.Click
    ViewHelp("138_14_2.htm")
  End Sub

  Private Sub btnHelp_138_6_12_1_Click(sender As Object, e As EventArgs) Handles btnHelp_138_6_12_1.Click
    ViewHelp("138_6_12_1.htm")
  End Sub

  Private Sub btnHelp_138_6_12_4_Click(sender As Object, e As EventArgs) Handles btnHelp_138_6_12_4.Click
    ViewHelp("138_6_12_4.htm")
  End Sub

  Private Sub btnHelp_138_2_5_Click(sender As Object, e As EventArgs) Handles btnHelp_138_2_5.Click
    ViewHelp("138_2_5.htm")
  End Sub

  Private Sub btnHelp_138_3_10_Click(sender As Object, e As EventArgs) Handles btnHelp_138_3_10.Click
    ViewHelp("138_3_10.htm")
  End Sub

  Private Sub btnHelp_138_3_11_Click(sender As Object, e As EventArgs) Handles btnHelp_138_3_11.Click
    ViewHelp("138_3_11.htm")
  End Sub

  Private Sub btnHelp_138_2_6_Click(sender As Object, e As EventArgs) Handles btnHelp_138_2_6.Click
    ViewHelp("138_2_6.htm")
  End Sub

  Private Sub btnHelp_138_9_1_2_Click(sender As Object, e As EventArgs) Handles btnHelp_138_9_1_2.Click
    ViewHelp("138_9_1_2.htm")
  End Sub

  Private Sub btnHelp_173_19_1_3_Click(sender As Object, e As EventArgs) Handles btnHelp_173_19_1_3.Click
    ViewHelp("173_19_1_3.htm")
  End Sub

  ''' <summary>
  ''' Letter suffixes are copied exactly as in the button name, so "2433_3_V.htm" keeps its
  ''' upper-case letter. The page name must match the file name character for character.
  ''' </summary>
  Private Sub btnHelp_2433_3_V_Click(sender As Object, e As EventArgs) Handles btnHelp_2433_3_V.Click
    ViewHelp("2433_3_V.htm")
  End Sub

  Private Sub btnHelp_2433_4_A_Click(sender As Object, e As EventArgs) Handles btnHelp_2433_4_A.Click
    ViewHelp("2433_4_A.htm")
  End Sub

  ''' <summary>
  ''' The last handler uses the same rule: button suffix 1681_1_B gives page "1681_1_B.htm".
  ''' </summary>
  Private Sub btnHelp_1681_1_B_Click(sender As Object, e As EventArgs) Handles btnHelp_1681_1_B.Click
    ViewHelp("1681_1_B.htm")
  End Sub
End Class
