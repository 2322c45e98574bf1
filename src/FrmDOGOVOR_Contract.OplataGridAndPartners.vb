' Keeps a contract form's date fields, its control term and its two lists consistent.
' CalcDATE_KONTR_SROK turns a control date into a four-digit day count in cmbKONTR_SROK, and
' cmbKONTR_SROK_TextChanged turns that count back into tbDATE_KONTR_SROK, both counting from
' tbD_BEGIN or, when it is blank, from tbD_KONTR. READ_OPLATA reloads the payment grid whenever a
' scope or filter radio changes, and it reuses one table style that the grid-tuning menu handlers
' rebuild. The partner list is edited only in gridPartners and listDOG_IN_PART_ID_DELETE.
' DOGOVOR_IN_PART_SAVE later writes deletions, order changes and inserts, then calls
' READ_DOGOVOR_IN_PART to reload.
Imports System.Text
Imports BCCAS
Imports BCCAS.Data

Partial Public Class FrmDOGOVOR_Contract
    Inherits System.Windows.Forms.Form

#Region "Процедуры обработки событий на форме"

    'Обработка события выделения GotFocus на форме
    Private Sub tbD_DOPSOGL_GotFocus(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) _
                                    Handles tbD_DOPSOGL.GotFocus
        ' Clears any selection when the field gets focus, so the first keystroke does not
        ' overwrite the whole contents.
        tbD_DOPSOGL.SelectionLength = 0
    End Sub

    'Обработка события  LostFocus на форме
    Private Sub tbD_BEGIN_LostFocus(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) _
                                    Handles tbD_BEGIN.LostFocus

        ' True is passed as the second argument, the same as for tbD_DOPSOGL, so both date fields
        ' are formatted the same way when they lose focus.
        Common.FormatInputDate(tbD_BEGIN, True) 'форматируем дату, при удалении курсора
    End Sub

    'Обработка события  LostFocus на форме
    Private Sub tbD_DOPSOGL_LostFocus(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) _
                                    Handles tbD_DOPSOGL.LostFocus

        Common.FormatInputDate(tbD_DOPSOGL, True) 'форматируем дату, при удалении курсора
    End Sub

    'Обработка события  TextChanged на форме
    Private Sub tbD_BEGIN_TextChanged(ByVal sender As Object, _
                                      ByVal e As System.EventArgs) _
                                      Handles tbD_BEGIN.TextChanged

        ' Runs on every change, including changes made from code, so text set by the program is
        ' filtered as well.
        Common.FiltrInputDate(tbD_BEGIN)  'выполняем фильтрацию вводимых данных в контролы на форме
    End Sub

    'Обработка события  TextChanged на форме
    Private Sub tbD_DOPSOGL_TextChanged(ByVal sender As Object, _
                                      ByVal e As System.EventArgs) _
                                      Handles tbD_DOPSOGL.TextChanged

        Common.FiltrInputDate(tbD_DOPSOGL)  'выполняем фильтрацию вводимых данных в контролы на форме
    End Sub
    'Обработка события выделения GotFocus на форме
    Private Sub tbN_KONTR_GotFocus(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) _
                                    Handles tbN_KONTR.GotFocus
        tbN_KONTR.SelectionLength = 0
    End Sub

    'Обработка события  Paint на форме
    Private Sub gridPS_DOG_ID_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles gridPS_DOG_ID.Paint
        ' Selects the current row again on every repaint, so the current row stays highlighted
        ' after the grid redraws; this is skipped when the index is negative.
        If gridPS_DOG_ID.CurrentRowIndex >= 0 Then gridPS_DOG_ID.Select(gridPS_DOG_ID.CurrentRowIndex)
    End Sub

    'Обработка события  Paint на форме
    Private Sub gridPS_DOG_NPP_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles gridPS_DOG_NPP.Paint
        ' Same re-selection on paint as for gridPS_DOG_ID, applied to the grid of supplementary
        ' agreements.
        If gridPS_DOG_NPP.CurrentRowIndex >= 0 Then gridPS_DOG_NPP.Select(gridPS_DOG_NPP.CurrentRowIndex)
    End Sub
    'Обработка события  SelectedIndexChanged на форме
    Private Sub cmbKVALK_SelectedIndexChanged(ByVal sender As Object, _
                                            ByVal e As System.EventArgs) _
                                            Handles cmbKVALK.SelectedIndexChanged

        Dim sNAME_VALW As String = ""

        ' A return value of 0 from VALW_GetName is treated as success, and only then is the
        ' fetched name shown; any other value clears the name box, so an unknown currency code
        ' never leaves an old name behind.
        If VALW_GetName(cmbKVALK.Text.Trim, sNAME_VALW) = 0 Then
            tbNameValw.Text = sNAME_VALW
        Else
            tbNameValw.Text = ""
        End If
    End Sub

    'Обработка события  Click на форме
    Private Sub btnFindInPart1_Click(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) _
                                    Handles btnFindInPart1.Click

        ' The boolean arguments are the same here and for the partner bank search below, so both
        ' combos are searched the same way.
        FindInCmb(cmbListInPartner, True, False) 'Открываем форму для поиска значения в ComboBox
    End Sub

    'Обработка события  Click на форме
    Private Sub btnFindInPartBank_Click(ByVal sender As Object, _
                                        ByVal e As System.EventArgs) _
                                        Handles btnFindInPartBank.Click

        FindInCmb(cmbIN_PART_BANKS, True, False) 'Открываем форму для поиска значения в ComboBox
    End Sub

    'Процедура вычисляет и записывает контролный срок 
    '------------------------------------------------------------------
    Private Sub CalcDATE_KONTR_SROK()

        ' The difference in days between the two dates, as returned by DateDiff.
        Dim iDiffDate As Long
        ' The start date used for the term: tbD_BEGIN when it is filled, otherwise tbD_KONTR;
        ' cmbKONTR_SROK_TextChanged picks its start date by the same rule.
        Dim sDATE_KONTR_SROK_CONTR_BEGIN As String

        If tbD_BEGIN.Text.Trim.Length > 0 Then
            sDATE_KONTR_SROK_CONTR_BEGIN = tbD_BEGIN.Text
        Else
            sDATE_KONTR_SROK_CONTR_BEGIN = tbD_KONTR.Text
        End If

        'Если заполнено поле тбDATE_KONTR_SROK то вычисляем значение поля cmbKONTR_SROK
        If tbDATE_KONTR_SROK.Text.Trim.Length > 0 And _
           cmbKONTR_SROK.Enabled = True And _
           sDATE_KONTR_SROK_CONTR_BEGIN.Trim.Length > 0 Then

            ' Both branches of this check run the same comparison and calculation, so existing
            ' text in the combo is always overwritten by the newly derived count.
            If cmbKONTR_SROK.Text.Trim.Length = 0 Then
                ' Only a start date strictly earlier than the control date passes; an equal or
                ' later control date goes to the warning branch, as the message text says.
                If FormatDateForEqual(sDATE_KONTR_SROK_CONTR_BEGIN.Trim) < _
                   FormatDateForEqual(tbDATE_KONTR_SROK.Text.Trim) Then

                    ' Example: a control date 30 days after the start gives iDiffDate = 30, the
                    ' combo is set to "30" and then padded to "0030".
                    iDiffDate = DateDiff(DateInterval.Day, _
                                         Convert_DDdotMMdotYYYY_To_Date(sDATE_KONTR_SROK_CONTR_BEGIN.Trim), _
                                         Convert_DDdotMMdotYYYY_To_Date(tbDATE_KONTR_SROK.Text.Trim))

                    ' Each assignment raises cmbKONTR_SROK_TextChanged. The unpadded two-digit
                    ' text makes that handler clear tbDATE_KONTR_SROK, and the padded
                    ' four-character text makes it recompute the date from the count. The padding
                    ' step is therefore what puts the control date back.
                    cmbKONTR_SROK.Text = iDiffDate.ToString
                    cmbKONTR_SROK.Text = cmbKONTR_SROK.Text.PadLeft(4, "0")

                Else
                    ' Switches to the requisites tab before giving focus, so the field can take
                    ' focus and the user sees the field that must be corrected.
                    Beep()
                    MsgBox("Контрольная дата не может быть меньше или равна " + vbCrLf + _
                           " Дате вступления в силу Контракта (Договора) (Дате Контракта (Договора)).", _
                            MsgBoxStyle.Exclamation, Me.Text)
                    TabPS_Contract.SelectedTab = TabContractRekvizit
                    tbDATE_KONTR_SROK.Focus()
                End If
            Else
                If FormatDateForEqual(sDATE_KONTR_SROK_CONTR_BEGIN.Trim) < _
                   FormatDateForEqual(tbDATE_KONTR_SROK.Text.Trim) Then
                    iDiffDate = DateDiff(DateInterval.Day, _
                                        Convert_DDdotMMdotYYYY_To_Date(sDATE_KONTR_SROK_CONTR_BEGIN.Trim), _
                                        Convert_DDdotMMdotYYYY_To_Date(tbDATE_KONTR_SROK.Text.Trim))
                    cmbKONTR_SROK.Text = iDiffDate.ToString
                    cmbKONTR_SROK.Text = cmbKONTR_SROK.Text.PadLeft(4, "0")

                Else
                    Beep()
                    MsgBox("Контрольная дата не может быть меньше или равна " + vbCrLf + _
                           " Дате вступления в силу Контракта (Договора) (Дате Контракта (Договора)).", _
                            MsgBoxStyle.Exclamation, Me.Text)
                    TabPS_Contract.SelectedTab = TabContractRekvizit
                    tbDATE_KONTR_SROK.Focus()
                End If
            End If
        Else
            ' With no control date, any value except the special codes НДАН, СВТР and 0000 is
            ' cleared, so a day count cannot remain without a date.
            If tbDATE_KONTR_SROK.Text.Trim.Length = 0 And _
               cmbKONTR_SROK.Text.Trim.ToUpper <> "НДАН" And _
               cmbKONTR_SROK.Text.Trim.ToUpper <> "СВТР" And _
               cmbKONTR_SROK.Text.Trim.ToUpper <> "0000" Then
                cmbKONTR_SROK.Text = ""
            End If
        End If

    End Sub


    'Обработка события  EnabledChanged на форме
    Private Sub cmbKONTR_SROK_EnabledChanged(ByVal sender As Object, _
                                            ByVal e As System.EventArgs) _
                                            Handles cmbKONTR_SROK.EnabledChanged
        ' When EnabledChangedByForm returns True, the handler does nothing, so neither the
        ' clearing nor the enable sync below happens.
        If EnabledChangedByForm() Then Exit Sub
        ' Disabling the term clears both the count and the date, so a disabled term never keeps
        ' hidden values.
        If cmbKONTR_SROK.Enabled = False Then
            cmbKONTR_SROK.Text = ""
            tbDATE_KONTR_SROK.Text = ""
        End If

        ' The control-date box always follows the term combo's Enabled state.
        tbDATE_KONTR_SROK.Enabled = cmbKONTR_SROK.Enabled
    End Sub

    'Обработка события  TextChanged на форме
    Private Sub cmbKONTR_SROK_TextChanged(ByVal sender As Object, _
                                            ByVal e As System.EventArgs) _
                                            Handles cmbKONTR_SROK.TextChanged

        Dim interval As DateInterval = DateInterval.Day  'интервал в днях
        Dim dateTime As Date
        Dim sDATE_KONTR_SROK_CONTR_BEGIN As String

        ' Same start-date choice as in CalcDATE_KONTR_SROK, so converting a date to a count and a
        ' count back to a date use the same base.
        If tbD_BEGIN.Text.Trim.Length > 0 Then
            sDATE_KONTR_SROK_CONTR_BEGIN = tbD_BEGIN.Text
        Else
            sDATE_KONTR_SROK_CONTR_BEGIN = tbD_KONTR.Text
        End If

        ' Four-character entries are upper-cased, so lower-case special codes also match the
        ' exclusions below.
        If cmbKONTR_SROK.Text.Trim.Length = 4 Then
            cmbKONTR_SROK.Text = cmbKONTR_SROK.Text.ToUpper
        End If

        ' Only a four-character value that is not one of the special codes, with a start date
        ' present, produces a date; every other input clears tbDATE_KONTR_SROK.
        If cmbKONTR_SROK.Text.Trim.Length = 4 And _
           sDATE_KONTR_SROK_CONTR_BEGIN.Trim.Length > 0 And _
           cmbKONTR_SROK.Text.Trim.ToUpper <> "НДАН" And _
           cmbKONTR_SROK.Text.Trim.ToUpper <> "СВТР" And _
           cmbKONTR_SROK.Text.Trim.ToUpper <> "0000" Then

            'при объявлении интервала  задали dateInterval.day - вычисляем кол-во дней которые надобавлять
            'если не задано .day а .month например то кол-во добовляемых дней будут в месяцах
            Try
                ' A non-numeric value such as four letters makes ToInt32 throw and lands in the
                ' Catch. Zero or a negative value such as "-001" clears the date instead of adding
                ' days.
                If System.Convert.ToInt32(cmbKONTR_SROK.Text.Trim) > 0 Then
                    ' Example: "0030" converts to 30, and 30 days are added to the start date; the
                    ' result is written as dd.MM.yyyy.
                    dateTime = DateAdd(interval, CInt(cmbKONTR_SROK.Text.Trim), Convert_DDdotMMdotYYYY_To_Date(sDATE_KONTR_SROK_CONTR_BEGIN.Trim))
                    tbDATE_KONTR_SROK.Text = Format(dateTime, "dd.MM.yyyy")
                Else
                    tbDATE_KONTR_SROK.Text = ""
                End If
            Catch ex2 As Exception

                ' Any failure in parsing or in date conversion leaves the control date empty
                ' rather than keeping an old value.
                tbDATE_KONTR_SROK.Text = ""
            End Try
        Else
            tbDATE_KONTR_SROK.Text = ""
        End If
    End Sub


    ''' <summary>
    ''' Whole-contract scope: passing 0 for the number requests payments without limiting them to
    ''' one supplementary agreement.
    ''' </summary>
    Private Sub RadiobtnOPLATA_for_DOG_ID_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadiobtnOPLATA_for_DOG_ID.CheckedChanged
        If RadiobtnOPLATA_for_DOG_ID.Checked = True Then
            READ_OPLATA(0, 0)
        End If
    End Sub

    ''' <summary>
    ''' Supplementary-agreement scope: passes the form's current _dog_npp to READ_OPLATA.
    ''' </summary>
    Private Sub RadiobtnOPLATA_for_DOG_NPP_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadiobtnOPLATA_for_DOG_NPP.CheckedChanged
        If RadiobtnOPLATA_for_DOG_NPP.Checked = True Then
            READ_OPLATA(_dog_npp, 0)
        End If
    End Sub

    ''' <summary>
    ''' Keeps the highlight on the current row and updates the position label in the form "current /
    ''' total".
    ''' </summary>
    Private Sub gridOPLATA_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridOPLATA.CurrentCellChanged

        If FGridOPLATA.CurrentRowIndex >= 0 Then FGridOPLATA.Select(FGridOPLATA.CurrentRowIndex)

        ' Example: with 5 rows and the cursor on the third row (index 2), the label shows "3 / 5";
        ' with no rows it shows "0 / 0".
        LbCountOPLATA.Text = IIf(intGridOPLATARowCount = 0, "0 / 0", CStr(FGridOPLATA.CurrentRowIndex + 1).ToString & " / " & intGridOPLATARowCount.ToString)
    End Sub

    Private Sub gridOPLATA_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles gridOPLATA.Paint
        If FGridOPLATA.CurrentRowIndex >= 0 Then FGridOPLATA.Select(FGridOPLATA.CurrentRowIndex)
    End Sub

    ''' <summary>
    ''' Reloads the payment list into FGridOPLATA for the current bank, resident and contract.
    ''' pDOG_NPP limits the scope, and pID is passed to PositionInGrid as the OPL_ID to position on.
    ''' Errors are reported in a message box and not re-thrown.
    ''' </summary>
    Private Sub READ_OPLATA(ByVal pDOG_NPP As Integer, ByVal pID As Integer)
        Dim sSQL As String
        Dim DS_OPLATA As New DataSet
        Dim tsGridOPLATA_cur As New DataGridTableStyle
        Dim sTYPE As String

        ' The filter type comes from the radios: 1 or 2 are written into the string as text, and
        ' with neither radio checked the SQL literal NULL is sent, which the existing comment
        ' calls "All".
        Try
            '0 All, 1 списанные на КВО, 2 не списанные на КВО
            If RadiobtnOplataPS.Checked = True Then sTYPE = 1 _
            Else If RadiobtnOplataNotPS.Checked = True Then sTYPE = 2 _
            Else sTYPE = "NULL"

            ' The call text is built by concatenation, so sTYPE is inserted as it stands: either a
            ' digit or the keyword NULL.
            sSQL = "EXECUTE DOGOVOR_SELECT_LIST_OPLATA  @BANK_ID     = " & gBANK_ID.ToString & _
                                                  ", @RESIDENT_ID = " & _resident_id.ToString & _
                                                  ", @DOG_ID      = " & _dog_id.ToString & _
                                                  ", @DOG_NPP     = " & pDOG_NPP.ToString & _
                                                  ", @TYPE        = " & sTYPE

            Dim da_OPLATA As System.Data.SqlClient.SqlDataAdapter = _
                       New System.Data.SqlClient.SqlDataAdapter(sSQL, gConString)
            ' Uses the application-wide timeout instead of the adapter default.
            da_OPLATA.SelectCommand.CommandTimeout = gCommandTimeout
            da_OPLATA.Fill(DS_OPLATA, "OPLATA")

            ' Styles are dropped before rebinding so the old style does not apply to the new
            ' table. The shared style is built on first load and then reused.
            ' Mono's DataGrid keeps a cleared style as its current one and rebuilds that style's columns from the new table:
            ' the shared style is taken out first (on .NET the Clear below does it).
            If tsGridOPLATA IsNot Nothing AndAlso FGridOPLATA.TableStyles.Contains(tsGridOPLATA) Then FGridOPLATA.TableStyles.Remove(tsGridOPLATA)
            ' Clears every other style as well, so after rebinding nothing but the style added
            ' below is present.
            FGridOPLATA.TableStyles.Clear()
            FGridOPLATA.DataSource = DS_OPLATA
            FGridOPLATA.DataMember = "OPLATA"

            ' The style is built only once, when tsGridOPLATA is still Nothing; later loads reuse
            ' it. The menu handlers call SetTSForGrids themselves to rebuild it.
            If tsGridOPLATA Is Nothing Then SetTSForGrids("FrmDOGOVOR_OPLATA", "OPLATA", tsGridOPLATA, tsGridOPLATAColumnsCount, gGridFrmDOGOVOR_OPLATA, gGridFrmDOGOVOR_OPLATA_Flag_User)
            ' Cleared again after binding, so the grid ends up holding exactly one style, the
            ' shared one.
            FGridOPLATA.TableStyles.Clear()
            FGridOPLATA.TableStyles.Add(tsGridOPLATA)
            ' This count feeds the position label and the CurrentCellChanged handler, so it must
            ' be set before those run.
            intGridOPLATARowCount = DS_OPLATA.Tables(0).Rows.Count

            LbCountOPLATA.Text = IIf(intGridOPLATARowCount = 0, "0 / 0", CStr(FGridOPLATA.CurrentRowIndex + 1).ToString & " / " & intGridOPLATARowCount.ToString)

            ' Positioning runs only when there is a current row and at least one data row, so an
            ' empty result never asks PositionInGrid to find OPL_ID.
            If FGridOPLATA.CurrentRowIndex >= 0 AndAlso intGridOPLATARowCount > 0 Then
                FGridOPLATA.Select(FGridOPLATA.CurrentRowIndex)
                PositionInGrid("FrmDOGOVOR_Contract(OPLATA)", 0, FGridOPLATA, intGridOPLATARowCount, tsGridOPLATA, tsGridOPLATAColumnsCount, "OPL_ID", pID)
            End If

        Catch ex As Exception
            MsgError("Ошибка при выполнении процедуры DOGOVOR_SELECT_LIST_OPLATA." + Chr(13) + Chr(10) + _
                                           ex.Message.ToString, Me.Text)
        Finally
            ' The shared connection is closed whether the fill succeeded or threw.
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Switching to the user layout only when it is not already checked avoids rebuilding the style
    ''' on a second click.
    ''' </summary>
    Private Sub MnuTunGrid_UserOplata_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuTunGrid_UserOplata.Click
        If MnuTunGrid_UserOplata.Checked = False Then
            MnuTunGrid_UserOplata.Checked = True
            MnuTunGrid_DefaultOplata.Checked = False
            gGridFrmDOGOVOR_OPLATA_Flag_User = True
            SetTSForGrids("FrmDOGOVOR_OPLATA", "OPLATA", tsGridOPLATA, tsGridOPLATAColumnsCount, gGridFrmDOGOVOR_OPLATA, gGridFrmDOGOVOR_OPLATA_Flag_User)
        End If
    End Sub

    ''' <summary>
    ''' Current user column widths are saved before switching away from the user layout, so they are
    ''' not lost when the default style replaces them.
    ''' </summary>
    Private Sub MnuTunGrid_DefaultOplata_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuTunGrid_DefaultOplata.Click
        If gGridFrmDOGOVOR_OPLATA_Flag_User = True Then
            SaveUsersWidthColForGrid(tsGridOPLATA, tsGridOPLATAColumnsCount, gGridFrmDOGOVOR_OPLATA)
        End If

        MnuTunGrid_DefaultOplata.Checked = True
        MnuTunGrid_UserOplata.Checked = False
        gGridFrmDOGOVOR_OPLATA_Flag_User = False

        SetTSForGrids("FrmDOGOVOR_OPLATA", "OPLATA", tsGridOPLATA, tsGridOPLATAColumnsCount, gGridFrmDOGOVOR_OPLATA, gGridFrmDOGOVOR_OPLATA_Flag_User)
    End Sub

    ''' <summary>
    ''' Saves the user widths before opening the tuning dialog, then syncs both menu checks from the
    ''' flag after the dialog closes.
    ''' </summary>
    Private Sub MnuTunGrid_ModOplata_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuTunGrid_ModOplata.Click
        Dim frm As FrmTSGridsTuning
        If gGridFrmDOGOVOR_OPLATA_Flag_User = True Then
            SaveUsersWidthColForGrid(tsGridOPLATA, tsGridOPLATAColumnsCount, gGridFrmDOGOVOR_OPLATA)
        End If

        frm = New FrmTSGridsTuning
        frm.Tag = "FrmDOGOVOR_Contract_OPLATA"
        frm.ShowDialog()

        MnuTunGrid_UserOplata.Checked = gGridFrmDOGOVOR_OPLATA_Flag_User
        MnuTunGrid_DefaultOplata.Checked = Not gGridFrmDOGOVOR_OPLATA_Flag_User
    End Sub

    ''' <summary>
    ''' Syncs the checks with the flag each time the menu opens, so the menu reflects the flag even
    ''' when it was changed elsewhere.
    ''' </summary>
    Private Sub MnuTunGridOplata_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuTunGridOplata.Popup
        MnuTunGrid_UserOplata.Checked = gGridFrmDOGOVOR_OPLATA_Flag_User
        MnuTunGrid_DefaultOplata.Checked = Not gGridFrmDOGOVOR_OPLATA_Flag_User
    End Sub

    ''' <summary>
    ''' Each filter radio reloads whether it became checked or unchecked, and the scope comes from
    ''' the other radio pair. READ_OPLATA itself reads the filter radios' states.
    ''' </summary>
    Private Sub RadiobtnOplataAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadiobtnOplataAll.CheckedChanged
        If RadiobtnOPLATA_for_DOG_NPP.Checked = True Then
            READ_OPLATA(_dog_npp, 0)
        Else
            READ_OPLATA(0, 0)
        End If
    End Sub

    Private Sub RadiobtnOplataPS_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadiobtnOplataPS.CheckedChanged
        If RadiobtnOPLATA_for_DOG_NPP.Checked = True Then
            READ_OPLATA(_dog_npp, 0)
        Else
            READ_OPLATA(0, 0)
        End If
    End Sub

    Private Sub RadiobtnOplataNotPS_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadiobtnOplataNotPS.CheckedChanged
        If RadiobtnOPLATA_for_DOG_NPP.Checked = True Then
            READ_OPLATA(_dog_npp, 0)
        Else
            READ_OPLATA(0, 0)
        End If
    End Sub

#End Region

    '############################################################################################################################

#Region "Обработка кнопок на форме"

    ''' <summary>
    ''' Opens the service-type picker pre-positioned on the current code. The picked code comes back
    ''' through the shared sKOD.
    ''' </summary>
    Private Sub btnSelectVID_USLUG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectVID_USLUG.Click
        Dim frm As FrmVidopOrVid_Uslug

        frm = New FrmVidopOrVid_Uslug("VID_USLUG", "NAME_VID_USLUG")
        ' sKOD is emptied first, so a dialog that leaves it empty does not reuse a code from an
        ' earlier pick, and the combo then stays unchanged.
        sKOD = ""
        If Me.cmbVID_USLUG.Text.Trim.Length > 0 Then
            frm.sKODForFind = Me.cmbVID_USLUG.Text.Trim
        Else
            frm.sKODForFind = ""
        End If
        frm.Tag = "List_VID_USLUG"
        frm.ShowDialog()
        If sKOD.Trim.Length > 0 Then
            Me.cmbVID_USLUG.Text = sKOD
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Enter is consumed and focus moves forward to the next tab stop, searching nested controls
    ''' and wrapping at the end.
    ''' </summary>
    Private Sub tbU_ISB_ID_KeyDown(sender As Object, e As KeyEventArgs) Handles tbU_ISB_ID.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        e.Handled = True
        SelectNextControl(sender, True, True, True, True)
    End Sub

    ''' <summary>
    ''' Authorises the current agreement or cancels its authorisation, according to the button
    ''' caption, through the MDI form's AuthoriseNPP.
    ''' </summary>
    Private Sub BtnAutor_Click(sender As Object, e As System.EventArgs) Handles BtnAutor.Click

        Dim form = FrmMDI_DOGOVOR
        Dim RESIDENT_ID As Integer = Me._resident_id
        Dim DOG_ID As Integer = Me._dog_id
        Dim DOG_NPP As Integer = Me._dog_npp
        ' The contract type code is taken from the row at the combo's SelectedIndex, so a type
        ' must be selected; index -1 has no row.
        Dim VID_KONTR As String = DS_VID_KONTR.Tables(0).Rows(cmbKodContract.SelectedIndex)("KOD").ToString
        Dim N_KONTR As String = tbN_KONTR.Text.Trim
        Dim D_KONTR As Date = BCCAS.Convert.Date.FromString(tbD_KONTR.Text, "dd.MM.yyyy")
        Dim N_DOPSOGL As String = tbN_DOPSOGL.Text.Trim
        ' A blank supplementary-agreement date is sent as Nothing; otherwise it must parse as
        ' dd.MM.yyyy.
        Dim D_DOPSOGL As Date? = If(String.IsNullOrWhiteSpace(tbD_DOPSOGL.Text), CType(Nothing, Date?), BCCAS.Convert.Date.FromString(tbD_DOPSOGL.Text, "dd.MM.yyyy"))
        ' The last argument is True when the caption asks to authorise, False when it asks to
        ' cancel. The caption is the only record of which state the button is in.
        If form.AuthoriseNPP(RESIDENT_ID, DOG_ID, DOG_NPP, VID_KONTR, N_KONTR, D_KONTR, N_DOPSOGL, D_DOPSOGL, BtnAutor.Text = "Авторизовать") Then

            If BtnAutor.Text = "Авторизовать" Then
                BtnAutor.Text = "Отменить авторизацию"
                ' After authorisation the stored timestamp is read back by ID and shown to the
                ' minute, so the box displays the value the database now holds.
                tbD_AUTHORISE.Text = Format(CDate(VK.Read_DOGOVOR_REKV_by_ID(_resident_id, _dog_id, _dog_npp, "D_AUTHORISE")), "dd.MM.yyyy HH:mm")
            Else
                BtnAutor.Text = "Авторизовать"
                tbD_AUTHORISE.Text = ""
            End If

        End If

    End Sub

    ''' <summary>
    ''' Enter on the prolongation checkbox moves focus forward, the same as for tbU_ISB_ID.
    ''' </summary>
    Private Sub chkPRIZ_PROLONG_KeyDown(sender As Object, e As KeyEventArgs) Handles chkPRIZ_PROLONG.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        e.Handled = True
        SelectNextControl(sender, True, True, True, True)
    End Sub

#Region "Формирование списка сопутствующих реквизитов"

    Private Sub READ_DOGOVOR_IN_PART(Optional ByVal LastNPP As Boolean = False)

        ' Pending deletions are dropped, because the grid is about to be replaced with rows read
        ' from the database.
        listDOG_IN_PART_ID_DELETE.Clear()

        Dim DT As DataTable
        Dim SQL As String
        Dim SqlAdapter As System.Data.SqlClient.SqlDataAdapter

        DT = New DataTable

        Try
            SQL = "EXECUTE DOGOVOR_IN_PART_SELECT " & _
                  " @BANK_ID     = " & gBANK_ID.ToString & "," & _
                  " @RESIDENT_ID = " & _resident_id.ToString & "," & _
                  " @DOG_ID      = " & _dog_id & "," & _
                  " @DOG_NPP     = " & If(LastNPP, "NULL", _dog_npp.ToString)

            SqlAdapter = New System.Data.SqlClient.SqlDataAdapter(SQL, gConString)

            DT.Clear()
            SqlAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            SqlAdapter.Fill(DT)

            gridPartners.UpdateDataSource(DT)

            ' Zeroing DOG_IN_PART_ID makes DOGOVOR_IN_PART_SAVE treat every row as an insert under
            ' the current _dog_npp rather than as an update of rows it already has.
            If LastNPP Then
                For Each row As DataGridViewRow In gridPartners.Rows
                    row.Cells("DOG_IN_PART_ID").Value = 0
                Next
            End If

            EnabledButtonPartners()

        Catch ex As Exception
            BCCAS.Message.Error("Ошибка при выполнении процедуры DOGOVOR_IN_PART_SELECT.", ex, Me.Text)
        Finally
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Up and down buttons are always disabled here; delete is enabled only when rows exist, and
    ''' the first row becomes current.
    ''' </summary>
    Private Sub EnabledButtonPartners()
        btnDelPartner.Enabled = False
        btnUpPartner.Enabled = False
        btnDownPartner.Enabled = False

        If gridPartners.RowCount > 0 Then
            btnDelPartner.Enabled = True
            gridPartners.SetCurrentRow(0)
        End If
    End Sub

    Private Sub btnAddPartner_Click(sender As Object, e As EventArgs) Handles btnAddPartner.Click
        ' The dialog is given the grid itself and the resident ID; nothing reaches the database
        ' until DOGOVOR_IN_PART_SAVE runs.
        Dim frm As New FrmDOGOVOR_IN_PART(gridPartners, _resident_id)
        frm.ShowDialog()
    End Sub

    Private Sub btnDelPartner_Click(sender As Object, e As EventArgs) Handles btnDelPartner.Click

        If Not (gridPartners.RowCount = 0) Then
            If Not (BCCAS.Message.Question("Вы уверены, что хотите удалить Иностранного контрагента из списка?", Me.Text, True) = DialogResult.Yes) Then
                Exit Sub
            End If

            ' The row's ID is checked next: a non-zero ID is a stored record and is queued for
            ' deletion at save time; a zero ID is a row not yet saved and is only removed from the
            ' grid.
            Dim index As Integer = gridPartners.CurrentRow.Index

            If Not (gridPartners.Item("DOG_IN_PART_ID", index).Value = 0) Then
                listDOG_IN_PART_ID_DELETE.Add(gridPartners.Item("DOG_IN_PART_ID", index).Value)
            End If

            gridPartners.RemoveCurrentRow()
        End If

    End Sub

    ''' <summary>
    ''' Only the grid order changes here; at save time each row's position becomes its NPP, so
    ''' moving a row changes the number stored for it.
    ''' </summary>
    Private Sub btnUpPartner_Click(sender As Object, e As EventArgs) Handles btnUpPartner.Click
        gridPartners.RowUp(gridPartners.CurrentRow.Index)
    End Sub

    Private Sub btnDownPartner_Click(sender As Object, e As EventArgs) Handles btnDownPartner.Click
        gridPartners.RowDown(gridPartners.CurrentRow.Index)
    End Sub

    ''' <summary>
    ''' Adds one partner row for the current contract and agreement at position NPP. Status True
    ''' means the command failed; otherwise the procedure's return code decides whether a message is
    ''' shown.
    ''' </summary>
    Private Sub DOGOVOR_IN_PART_INSERT(PARTNER_ID As Integer, NPP As Integer)

        Dim SQLCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.DOGOVOR_IN_PART_INSERT", CommandType.StoredProcedure)
        SQLCommand.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SQLCommand.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)
        SQLCommand.Parameters.AddWithValue("@DOG_ID", _dog_id)
        SQLCommand.Parameters.AddWithValue("@DOG_NPP", _dog_npp)
        SQLCommand.Parameters.AddWithValue("@PARTNER_ID", PARTNER_ID)
        SQLCommand.Parameters.AddWithValue("@NPP", NPP)

        Dim execInfo = BCCAS.Security.Sql.ExecuteCommand(SQLCommand)
        If execInfo.Status Then
            BCCAS.Message.Error("Ошибка при добавлении дополнительного иностранного контрагента к Контракту / Доп. соглашению к Контракту.", execInfo.Error, Me.Text) : Return
        End If

        Select Case execInfo.ReturnValue
            Case 0
            ' Return codes: 0 is success, 10 is an error, 20 is a duplicate (only a warning), and
            ' 100 means the contract's service data could not be updated; any other code is shown
            ' as unhandled.
            Case 10 : BCCAS.Message.Error("Ошибка при добавлении дополнительного иностранного контрагента к Контракту / Доп. соглашению к Контракту.", Me.Text) : Return
            Case 20 : BCCAS.Message.Warning("Ошибка при добавлении дополнительного иностранного контрагента к Контракту / Доп. соглашению к Контракту. Дублирование информации.", Me.Text) : Return
            Case 100 : BCCAS.Message.Error("Ошибка при добавлении дополнительного иностранного контрагента к Контракту / Доп. соглашению к Контракту. Не удалось обновить служебные сведения Контракта.", Me.Text) : Return
            Case Else
                BCCAS.Message.Error("Ошибка при добавлении дополнительного иностранного контрагента к Контракту / Доп. соглашению к Контракту. Необработанный код возврата: " & execInfo.ReturnValue, Me.Text)
        End Select

    End Sub

    ''' <summary>
    ''' Deletes one stored partner row by its ID, with the same failure handling as the insert.
    ''' </summary>
    Private Sub DOGOVOR_IN_PART_DELETE(DOG_IN_PART_ID As Integer)

        Dim SQLCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.DOGOVOR_IN_PART_DELETE", CommandType.StoredProcedure)
        SQLCommand.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SQLCommand.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)
        SQLCommand.Parameters.AddWithValue("@DOG_ID", _dog_id)
        SQLCommand.Parameters.AddWithValue("@DOG_NPP", _dog_npp)
        SQLCommand.Parameters.AddWithValue("@DOG_IN_PART_ID", DOG_IN_PART_ID)

        Dim execInfo = BCCAS.Security.Sql.ExecuteCommand(SQLCommand)
        If execInfo.Status Then
            BCCAS.Message.Error("Ошибка при удалении дополнительного иностранного контрагента к Контракту / Доп. соглашению к Контракту.", execInfo.Error, Me.Text) : Return
        End If

        Select Case execInfo.ReturnValue
            Case 0
            ' Return code 20 is accepted silently, the same as 0, so it produces no message.
            Case 20
            Case 100 : BCCAS.Message.Error("Ошибка при удалении дополнительного иностранного контрагента к Контракту / Доп. соглашению к Контракту. Не удалось обновить служебные сведения Контракта.", Me.Text) : Return
            Case Else
                BCCAS.Message.Error("Ошибка при удалении дополнительного иностранного контрагента к Контракту / Доп. соглашению к Контракту. Необработанный код возврата: " & execInfo.ReturnValue, Me.Text)
        End Select

    End Sub

    ''' <summary>
    ''' Updates only the sequence number of a stored partner row; return code 20 means the row was
    ''' not found and gives a warning.
    ''' </summary>
    Private Sub DOGOVOR_IN_PART_UPDATE(DOG_IN_PART_ID As Integer, NPP As Integer)

        Dim SQLCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.DOGOVOR_IN_PART_UPDATE", CommandType.StoredProcedure)
        SQLCommand.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SQLCommand.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)
        SQLCommand.Parameters.AddWithValue("@DOG_ID", _dog_id)
        SQLCommand.Parameters.AddWithValue("@DOG_NPP", _dog_npp)
        SQLCommand.Parameters.AddWithValue("@DOG_IN_PART_ID", DOG_IN_PART_ID)
        SQLCommand.Parameters.AddWithValue("@NPP", NPP)

        Dim execInfo = BCCAS.Security.Sql.ExecuteCommand(SQLCommand)
        If execInfo.Status Then
            BCCAS.Message.Error("Ошибка при изменении № п\п дополнительного иностранного контрагента к Контракту / Доп. соглашению к Контракту.", execInfo.Error, Me.Text) : Return
        End If

        Select Case execInfo.ReturnValue
            Case 0
            Case 20 : BCCAS.Message.Warning("Ошибка при изменении № п\п дополнительного иностранного контрагента к Контракту / Доп. соглашению к Контракту. Запись не найдена.", Me.Text) : Return
            Case 100 : BCCAS.Message.Error("Ошибка при изменении № п\п дополнительного иностранного контрагента к Контракту / Доп. соглашению к Контракту. Не удалось обновить служебные сведения Контракта.", Me.Text) : Return
            Case Else
                BCCAS.Message.Error("Ошибка при изменении № п\п дополнительного иностранного контрагента к Контракту / Доп. соглашению к Контракту. Необработанный код возврата: " & execInfo.ReturnValue, Me.Text)
        End Select

    End Sub

    ''' <summary>
    ''' Writes the edited partner list: queued deletions first, then an update or insert for each
    ''' row in display order, then a reload that gets new IDs and clears the deletion queue.
    ''' </summary>
    Private Sub DOGOVOR_IN_PART_SAVE()

        For Each DOG_IN_PART_ID As Integer In listDOG_IN_PART_ID_DELETE
            DOGOVOR_IN_PART_DELETE(DOG_IN_PART_ID)
        Next

        ' The helpers report failures by message and return normally, so one failed row does not
        ' stop the loop over the rest.
        For Each row As DataGridViewRow In gridPartners.Rows
            Dim DOG_IN_PART_ID As Integer = row.Cells("DOG_IN_PART_ID").Value
            Dim PARTNER_ID As Integer = row.Cells("PARTNER_ID").Value
            ' NPP is the one-based row position: the first row gets 1 and the third row gets 3. It
            ' is held as a String and converted to Integer when passed to the helpers.
            Dim NPP As String = row.Index + 1

            ' A non-zero ID is an existing row, whose number is updated; ID 0 marks a new row, so
            ' it is inserted with its partner ID.
            If Not (DOG_IN_PART_ID = 0) Then
                DOGOVOR_IN_PART_UPDATE(DOG_IN_PART_ID, NPP)
            Else
                DOGOVOR_IN_PART_INSERT(PARTNER_ID, NPP)
            End If
        Next

        ' Called without LastNPP, so the list is reloaded for the current _dog_npp with the IDs
        ' now stored in the database.
        READ_DOGOVOR_IN_PART()

    End Sub

#End Region

End Class
