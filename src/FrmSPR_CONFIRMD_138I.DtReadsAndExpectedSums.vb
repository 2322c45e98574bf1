' Loads one customs declaration into this form's controls from one of three stored procedures, and
' sets how the two expected-sum text boxes handle input. Each reader runs its procedure with the
' bank id and the form's PD_ID_GTD_ID. If no row comes back, it closes the form. Otherwise it
' copies the first row column by column into text boxes, combo boxes and check boxes, turning
' database NULLs into blanks, -1 selections or cleared boxes. The readers also set form-level
' fields: pGTD_ID and pLAST_D_LOAD_GTD, which hold the text NULL when empty, and sFrom for rows
' that carry SPR_ID. The event handlers filter typed sums, format on leaving, move focus on Enter,
' and clear a box when it is disabled unless EnabledChangedByForm returns True.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports ClosedXML.Excel

Partial Public Class FrmSPR_CONFIRMD_138I
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the declaration through SPR_CONFIRM_SELECT_PD_BY_ID using the bank, the form's
    ''' _resident_id and PD_ID_GTD_ID. It copies the full set of fields into the form, including
    ''' remarks, the authorised persons and the correction marker. Only Rows(0) of the first table
    ''' is read; any further rows are ignored.
    ''' </summary>
    Private Sub Read_DT_FROM_SPR_CONFIRM()

        ' A fresh DataSet per call, so Tables(0) is always the first result set of this one
        ' execution and nothing from an earlier load is mixed in.
        Dim dsTable As New DataSet

        Try

            'ГТД из приложения
            Dim m_cmd As New System.Data.SqlClient.SqlDataAdapter("EXECUTE SPR_CONFIRM_SELECT_PD_BY_ID " & _
                                                                  " @BANK_ID     = " & Common.gBANK_ID.ToString & _
                                                                  ", @RESIDENT_ID = " & _resident_id.ToString & _
                                                                  ", @PD_ID       = @PD_ID_GTD_ID", Common.gConString)
            ' The declaration id is bound as a parameter, converted to text by CStr, while the
            ' bank and resident ids are joined into the command text through their ToString
            ' output.
            m_cmd.SelectCommand.Parameters.AddWithValue("@PD_ID_GTD_ID", CStr(PD_ID_GTD_ID))
            ' Uses the program-wide timeout rather than the SqlCommand default of 30 seconds.
            m_cmd.SelectCommand.CommandTimeout = Common.gCommandTimeout
            m_cmd.Fill(dsTable)

            ' Empty result: the user is told, then the form is closed and disposed. Exit Sub still
            ' passes through Finally, so the connection close also runs on this path.
            If dsTable.Tables(0).Rows.Count <= 0 Then
                Common.MsgError("ДТ не найдена.", Me.Text)
                Me.Close() : Me.Dispose(True)
                Exit Sub
            End If

            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("D_DOC")) = True Then
                tbD_DOC.Text = ""
            Else
                ' Dates are shown as day.month.year only, so any time part stored in the column is
                ' not visible in the box.
                tbD_DOC.Text = Format(dsTable.Tables(0).Rows(0).Item("D_DOC"), "dd.MM.yyyy")
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("LAST_D_LOAD_GTD")) = True Then
                tbLAST_D_LOAD_GTD.Text = ""
                ' pLAST_D_LOAD_GTD holds the word NULL when the column is empty. Otherwise it
                ' holds the value reformatted to minutes ('dd.MM.yyyy HH:mm') and passed through
                ' Common.FormatDateForSQL2, so it keeps the hours and minutes that the text box
                ' drops.
                pLAST_D_LOAD_GTD = "NULL"
            Else
                tbLAST_D_LOAD_GTD.Text = Format(dsTable.Tables(0).Rows(0).Item("LAST_D_LOAD_GTD"), "dd.MM.yyyy")
                pLAST_D_LOAD_GTD = Common.FormatDateForSQL2(Format(dsTable.Tables(0).Rows(0).Item("LAST_D_LOAD_GTD"), "dd.MM.yyyy HH:mm"))
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("KODD")) = True Then
                cmbKODD.Text = ""
            Else
                ' KODD is written to the combo box Text instead of being selected, so a code
                ' missing from the list still appears as typed text.
                cmbKODD.Text = dsTable.Tables(0).Rows(0).Item("KODD").ToString.Trim
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("N_GTD")) = True Then
                tbN_GTD.Text = ""
            Else
                tbN_GTD.Text = dsTable.Tables(0).Rows(0).Item("N_GTD").ToString.Trim
            End If
            '---------------------------------------
            cmbVALP.SelectedIndex = cmbVALP.FindStringExact(dsTable.Tables(0).Rows(0).Item("VALP").ToString.Trim)
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("SUMP")) = True Then
                tbSUMP.Text = ""
            Else
                ' Sums are shown as the raw ToString of the stored value under the current
                ' culture, without the formatting FormatInputSum applies when the user leaves a
                ' box.
                tbSUMP.Text = dsTable.Tables(0).Rows(0).Item("SUMP").ToString.Trim
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("SUMP_OZHID")) = True Then
                tbSUMP_OZHID.Text = ""
            Else
                tbSUMP_OZHID.Text = dsTable.Tables(0).Rows(0).Item("SUMP_OZHID").ToString.Trim
            End If
            '---------------------------------------
            cmbNameVALK.SelectedIndex = cmbVALK.FindStringExact(dsTable.Tables(0).Rows(0).Item("VALK").ToString.Trim)
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("SUMK")) = True Then
                tbSUMK.Text = ""
            Else
                tbSUMK.Text = dsTable.Tables(0).Rows(0).Item("SUMK").ToString.Trim
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("SUMK_OZHID")) = True Then
                tbSUMK_OZHID.Text = ""
            Else
                tbSUMK_OZHID.Text = dsTable.Tables(0).Rows(0).Item("SUMK_OZHID").ToString.Trim
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("PR_NOT_CALC")) = True Then
                ' Flag columns are tested only for NULL. Any stored value, even 0, checks the box;
                ' only NULL leaves it clear.
                chkPR_NOT_CALC.Checked = False
            Else
                chkPR_NOT_CALC.Checked = True
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("PR_NOT_SALDO")) = True Then
                chkPR_NOT_SALDO.Checked = False
            Else
                chkPR_NOT_SALDO.Checked = True
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("PRIZ_POST")) = True Then
                cmbPRIZ_POST.SelectedIndex = -1
            Else
                ' FindString matches by prefix, so the first item whose text begins with the
                ' stored PRIZ_POST value is chosen, unlike the exact matches used for currency and
                ' KODS. No match gives -1.
                cmbPRIZ_POST.SelectedIndex = cmbPRIZ_POST.FindString(dsTable.Tables(0).Rows(0).Item("PRIZ_POST").ToString.Trim)
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("D_OZHID")) = True Then
                tbD_OZHID.Text = ""
            Else
                tbD_OZHID.Text = Format(dsTable.Tables(0).Rows(0).Item("D_OZHID"), "dd.MM.yyyy")
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("KODS")) = True Then
                cmbKODS.SelectedIndex = -1
            Else
                cmbKODS.SelectedIndex = cmbKODS.FindStringExact(dsTable.Tables(0).Rows(0).Item("KODS").ToString.Trim)
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("PRIM_VBK")) = True Then
                tbPRIM_VBK.Text = ""
            Else
                tbPRIM_VBK.Text = dsTable.Tables(0).Rows(0).Item("PRIM_VBK").ToString.Trim
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("PR_DU")) = True Then
                tbPR_DU.Text = ""
            Else
                tbPR_DU.Text = dsTable.Tables(0).Rows(0).Item("PR_DU").ToString.Trim
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("PR1_DU")) = True Then
                tbPR1_DU.Text = ""
            Else
                tbPR1_DU.Text = dsTable.Tables(0).Rows(0).Item("PR1_DU").ToString.Trim
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("PRIM")) = True Then
                tbPrim.Text = ""
            Else
                tbPrim.Text = dsTable.Tables(0).Rows(0).Item("PRIM").ToString.Trim
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("KONTR_SROK")) = True Then
                cmbKONTR_SROK.Text = ""
            Else
                ' KONTR_SROK, like KODD, goes into Text, so a value not in the list is still
                ' shown.
                cmbKONTR_SROK.Text = dsTable.Tables(0).Rows(0).Item("KONTR_SROK").ToString.Trim
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("PR_N_RAZDEL_VBK_RIM")) = True Then
                tbPR_N_RAZDEL_VBK.Text = ""
            Else
                tbPR_N_RAZDEL_VBK.Text = dsTable.Tables(0).Rows(0).Item("PR_N_RAZDEL_VBK_RIM").ToString.Trim
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("KOR_GTD")) = True Then
                chkKOR_GTD.Checked = False
            Else
                chkKOR_GTD.Checked = True
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("N_KOR_GTD")) = True Then
                tbN_KOR_GTD.Text = ""
            Else
                tbN_KOR_GTD.Text = dsTable.Tables(0).Rows(0).Item("N_KOR_GTD").ToString.Trim
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("PRIM_VBK_GR12")) = True Then
                tbPRIM_VBK_GR12.Text = ""
            Else
                tbPRIM_VBK_GR12.Text = dsTable.Tables(0).Rows(0).Item("PRIM_VBK_GR12").ToString.Trim
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("GTD_ID")) = True Then
                ' pGTD_ID uses the same convention as pLAST_D_LOAD_GTD: the text NULL for an empty
                ' column, otherwise the trimmed id as text.
                pGTD_ID = "NULL"
            Else
                pGTD_ID = dsTable.Tables(0).Rows(0).Item("GTD_ID").ToString.Trim
            End If
            '---------------------------------------
            'Доверенности
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("DOL_BANK")) = True Then
                ' The bank side has one position and name pair and the resident side has two (R1
                ' and R2). Names go into combo box Text, so a person not in the list is still
                ' displayed.
                tbDOLUpolnomB.Text = ""
            Else
                tbDOLUpolnomB.Text = dsTable.Tables(0).Rows(0).Item("DOL_BANK").ToString.Trim
            End If

            If IsDBNull(dsTable.Tables(0).Rows(0).Item("FIO_BANK")) = True Then
                cmbFIOUpolnomB.Text = ""
            Else
                cmbFIOUpolnomB.Text = dsTable.Tables(0).Rows(0).Item("FIO_BANK").ToString.Trim
            End If
            '-------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("DOL_RES_1")) = True Then
                tbDOLUpolnomR1.Text = ""
            Else
                tbDOLUpolnomR1.Text = dsTable.Tables(0).Rows(0).Item("DOL_RES_1").ToString.Trim
            End If

            If IsDBNull(dsTable.Tables(0).Rows(0).Item("FIO_RES_1")) = True Then
                cmbFIOUpolnomR1.Text = ""
            Else
                cmbFIOUpolnomR1.Text = dsTable.Tables(0).Rows(0).Item("FIO_RES_1").ToString.Trim
            End If

            If IsDBNull(dsTable.Tables(0).Rows(0).Item("DOL_RES_2")) = True Then
                tbDOLUpolnomR2.Text = ""
            Else
                tbDOLUpolnomR2.Text = dsTable.Tables(0).Rows(0).Item("DOL_RES_2").ToString.Trim
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("FIO_RES_2")) = True Then
                cmbFIOUpolnomR2.Text = ""
            Else
                cmbFIOUpolnomR2.Text = dsTable.Tables(0).Rows(0).Item("FIO_RES_2").ToString.Trim
            End If

            'После выполнения КТ, определяем был ли это контроль в приложении или в бухгалтерии
            'ОПРЕДЕЛЯЕМ, ЧТО ДТ ЕСТЬ В ТАБЛИЦЕ SPR_CONFIRM_KOR
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("SPR_ID")) = False Then
                ' A non-null SPR_ID marks the row as present in SPR_CONFIRM_KOR. The form then
                ' turns on chkKOR, sets sFrom, clears tbD_IZM_FOR_KOR and unchecks chkPR_NOT_CALC.
                ' This block must stay after the PR_NOT_CALC block, or the value read from the row
                ' would overwrite the forced False.
                chkKOR.Checked = True
                sFrom = "SPR_CONFIRM_KOR"
                tbD_IZM_FOR_KOR.Text = ""
                chkPR_NOT_CALC.Checked = False
            End If
            '---------------------------------------

        Catch ex As Exception
            ' Any failure, such as a column name absent from the result, shows the message with
            ' the exception text. Controls filled before the failure keep their new values.
            Common.MsgError("Ошибка чтения информации из таблицы SPR_CONFIRM." & vbCrLf & ex.Message.ToString, Me.Text)
            Exit Sub
        Finally
            ' Runs on every exit path: normal end, the not-found return and the Catch block.
            Common.gConString.Close()
        End Try

    End Sub

    Private Sub Read_DT_FROM_SPR_CONFIRM_VBK()

        Dim dsTable As New DataSet

        Try

            'ГТД из приложения
            Dim m_cmd As New System.Data.SqlClient.SqlDataAdapter("EXECUTE SPR_CONFIRM_VBK_SELECT_PD_BY_ID " & _
                                                                  " @BANK_ID     = " & Common.gBANK_ID.ToString & _
                                                        ", @RESIDENT_ID = " & _resident_id.ToString & _
                                                        ", @PS_ID       = " & _ps_id.ToString & _
                                                                  ", @PD_VBK_ID   = @PD_ID_GTD_ID", Common.gConString)
            m_cmd.SelectCommand.Parameters.AddWithValue("@PD_ID_GTD_ID", CStr(PD_ID_GTD_ID))
            m_cmd.SelectCommand.CommandTimeout = Common.gCommandTimeout
            m_cmd.Fill(dsTable)

            ' Same not-found handling as the first reader: message, close and dispose, then
            ' Finally.
            If dsTable.Tables(0).Rows.Count <= 0 Then
                Common.MsgError("ДТ не найдена.", Me.Text)
                Me.Close() : Me.Dispose(True)
                Exit Sub
            End If

            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("D_DOC")) = True Then
                tbD_DOC.Text = ""
            Else
                ' Same date display rule as above: day.month.year, time dropped.
                tbD_DOC.Text = Format(dsTable.Tables(0).Rows(0).Item("D_DOC"), "dd.MM.yyyy")
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("LAST_D_LOAD_GTD")) = True Then
                tbLAST_D_LOAD_GTD.Text = ""
                pLAST_D_LOAD_GTD = "NULL"
            Else
                tbLAST_D_LOAD_GTD.Text = Format(dsTable.Tables(0).Rows(0).Item("LAST_D_LOAD_GTD"), "dd.MM.yyyy")
                ' Same two-form value as in the first reader: NULL text, or the minute-precision
                ' date passed through Common.FormatDateForSQL2.
                pLAST_D_LOAD_GTD = Common.FormatDateForSQL2(Format(dsTable.Tables(0).Rows(0).Item("LAST_D_LOAD_GTD"), "dd.MM.yyyy HH:mm"))
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("KODD")) = True Then
                cmbKODD.Text = ""
            Else
                cmbKODD.Text = dsTable.Tables(0).Rows(0).Item("KODD").ToString.Trim
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("N_GTD")) = True Then
                tbN_GTD.Text = ""
            Else
                tbN_GTD.Text = dsTable.Tables(0).Rows(0).Item("N_GTD").ToString.Trim
            End If
            '---------------------------------------
            cmbVALP.SelectedIndex = cmbVALP.FindStringExact(dsTable.Tables(0).Rows(0).Item("VALP").ToString.Trim)
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("SUMP")) = True Then
                tbSUMP.Text = ""
            Else
                tbSUMP.Text = dsTable.Tables(0).Rows(0).Item("SUMP").ToString.Trim
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("SUMP_OZHID")) = True Then
                tbSUMP_OZHID.Text = ""
            Else
                tbSUMP_OZHID.Text = dsTable.Tables(0).Rows(0).Item("SUMP_OZHID").ToString.Trim
            End If
            '---------------------------------------
            cmbNameVALK.SelectedIndex = cmbVALK.FindStringExact(dsTable.Tables(0).Rows(0).Item("VALK").ToString.Trim)
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("SUMK")) = True Then
                tbSUMK.Text = ""
            Else
                tbSUMK.Text = dsTable.Tables(0).Rows(0).Item("SUMK").ToString.Trim
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("SUMK_OZHID")) = True Then
                tbSUMK_OZHID.Text = ""
            Else
                tbSUMK_OZHID.Text = dsTable.Tables(0).Rows(0).Item("SUMK_OZHID").ToString.Trim
            End If
            '---------------------------------------
            tbD_IZM_FOR_KOR.Text = ""
            ' PR_NOT_CALC is not read from the VBK result; the flag and the correction date box
            ' are always cleared, so a value from an earlier load does not remain.
            chkPR_NOT_CALC.Checked = False
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("PR_NOT_SALDO")) = True Then
                chkPR_NOT_SALDO.Checked = False
            Else
                chkPR_NOT_SALDO.Checked = True
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("PRIZ_POST")) = True Then
                cmbPRIZ_POST.SelectedIndex = -1
            Else
                ' Prefix match again, as in the first reader; no match gives -1.
                cmbPRIZ_POST.SelectedIndex = cmbPRIZ_POST.FindString(dsTable.Tables(0).Rows(0).Item("PRIZ_POST").ToString.Trim)
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("D_OZHID")) = True Then
                tbD_OZHID.Text = ""
            Else
                tbD_OZHID.Text = Format(dsTable.Tables(0).Rows(0).Item("D_OZHID"), "dd.MM.yyyy")
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("KODS")) = True Then
                cmbKODS.SelectedIndex = -1
            Else
                cmbKODS.SelectedIndex = cmbKODS.FindStringExact(dsTable.Tables(0).Rows(0).Item("KODS").ToString.Trim)
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("PRIM_VBK")) = True Then
                tbPRIM_VBK.Text = ""
            Else
                tbPRIM_VBK.Text = dsTable.Tables(0).Rows(0).Item("PRIM_VBK").ToString.Trim
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("PR_DU")) = True Then
                tbPR_DU.Text = ""
            Else
                tbPR_DU.Text = dsTable.Tables(0).Rows(0).Item("PR_DU").ToString.Trim
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("PR1_DU")) = True Then
                tbPR1_DU.Text = ""
            Else
                tbPR1_DU.Text = dsTable.Tables(0).Rows(0).Item("PR1_DU").ToString.Trim
            End If
            '---------------------------------------
            cmbKONTR_SROK.Text = ""
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("PR_N_RAZDEL_VBK_RIM")) = True Then
                tbPR_N_RAZDEL_VBK.Text = ""
            Else
                tbPR_N_RAZDEL_VBK.Text = dsTable.Tables(0).Rows(0).Item("PR_N_RAZDEL_VBK_RIM").ToString.Trim
            End If
            '---------------------------------------
            chkKOR_GTD.Checked = False
            '---------------------------------------
            tbN_KOR_GTD.Text = ""
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("PRIM_VBK_GR12")) = True Then
                tbPRIM_VBK_GR12.Text = ""
            Else
                tbPRIM_VBK_GR12.Text = dsTable.Tables(0).Rows(0).Item("PRIM_VBK_GR12").ToString.Trim
            End If
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("GTD_ID")) = True Then
                ' Same NULL-text convention for pGTD_ID.
                pGTD_ID = "NULL"
            Else
                pGTD_ID = dsTable.Tables(0).Rows(0).Item("GTD_ID").ToString.Trim
            End If
            '---------------------------------------

        Catch ex As Exception
            ' The message names SPR_CONFIRM_VBK so the two readers' failures can be told apart.
            Common.MsgError("Ошибка чтения информации из таблицы SPR_CONFIRM_VBK." & vbCrLf & ex.Message.ToString, Me.Text)
            Exit Sub
        Finally
            ' Closes on every exit path, as in the other readers.
            Common.gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Reader for a declaration taken directly from GTD_SEL_BY_ID, keyed by bank and PD_ID_GTD_ID.
    ''' The row supplies only the number (ND), the amount (G222) and the currency code (KOD). The
    ''' date, document code, payment currency and payment sum are derived from those values and from
    ''' LN_PS, and fields with no source in GTD are blanked.
    ''' </summary>
    Private Sub Read_DT_FROM_GTD()

        Dim dsTable As New DataSet

        Try

            'ГТД из приложения
            Dim m_cmd As New System.Data.SqlClient.SqlDataAdapter("EXECUTE GTD_SEL_BY_ID " & _
                                                                  " @BANK_ID     = " & Common.gBANK_ID.ToString & _
                                                                  ", @GTD_ID      = @PD_ID_GTD_ID", Common.gConString)
            m_cmd.SelectCommand.Parameters.AddWithValue("@PD_ID_GTD_ID", CStr(PD_ID_GTD_ID))
            m_cmd.SelectCommand.CommandTimeout = Common.gCommandTimeout
            m_cmd.Fill(dsTable)

            If dsTable.Tables(0).Rows.Count <= 0 Then
                ' Same not-found handling as the other readers.
                Common.MsgError("ТД не найдена.", Me.Text)
                Me.Close() : Me.Dispose(True)
                Exit Sub
            End If

            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("ND")) = True Then
                tbN_GTD.Text = ""
            Else
                tbN_GTD.Text = dsTable.Tables(0).Rows(0).Item("ND").ToString.Trim
            End If
            '---------------------------------------------
            If LN_PS.Text.Trim.Length > 0 Then
                ' The character at index 19 of the trimmed LN_PS text picks the document code: 1
                ' selects 01_3, 2 selects 01_4, and any other digit leaves cmbKODD as it was. With
                ' Option Strict Off the one-character string is converted for the numeric
                ' comparison. A non-digit there, or a trimmed text shorter than 20 characters,
                ' raises an error that lands in the Catch block.
                If LN_PS.Text.Trim.Substring(19, 1) = 1 Then
                    cmbKODD.SelectedIndex = cmbKODD.FindStringExact("01_3")
                End If
                If LN_PS.Text.Trim.Substring(19, 1) = 2 Then
                    cmbKODD.SelectedIndex = cmbKODD.FindStringExact("01_4")
                End If
            End If
            '---------------------------------------
            Dim D_DOC As String = ""
            '---------------------------------------
            If tbN_GTD.Text.Trim.Length = 23 Then
                ' Only a 23-character number yields a date. Indexes 9 to 14 are read as day, month
                ' and two-digit year, with 20 put before the year. For example,
                ' 10130010/150321/0012345 gives 15.03.2021.
                D_DOC = tbN_GTD.Text.Trim.Substring(9, 2) & "." & tbN_GTD.Text.Trim.Substring(11, 2) & ".20" & tbN_GTD.Text.Trim.Substring(13, 2)
            End If
            ' Assigned unconditionally, so a number of any other length clears the date box.
            tbD_DOC.Text = D_DOC
            '---------------------------------------
            If IsDBNull(dsTable.Tables(0).Rows(0).Item("G222")) = True Then
                tbSUMK.Text = ""
            Else
                ' G222 becomes the contract sum, and the payment sum is copied from it below, so
                ' both sums start equal.
                tbSUMK.Text = dsTable.Tables(0).Rows(0).Item("G222").ToString.Trim
            End If
            '---------------------------------------
            cmbNameVALK.SelectedIndex = -1
            ' KOD is read without a NULL check; DBNull.ToString gives an empty string. The code is
            ' written into cmbVALK as text, and its exact position in that list then selects the
            ' matching name in cmbNameVALK, again relying on the two lists having the same order.
            cmbVALK.Text = dsTable.Tables(0).Rows(0).Item("KOD").ToString.Trim
            cmbNameVALK.SelectedIndex = cmbVALK.FindStringExact(dsTable.Tables(0).Rows(0).Item("KOD").ToString.Trim)
            '---------------------------------------
            cmbNameVALP.SelectedIndex = -1
            ' The payment currency mirrors the contract currency: cmbVALP gets the same text, and
            ' cmbNameVALP gets the position of KOD in cmbVALP.
            cmbVALP.Text = cmbVALK.Text
            cmbNameVALP.SelectedIndex = cmbVALP.FindStringExact(dsTable.Tables(0).Rows(0).Item("KOD").ToString.Trim)
            '--------------------------------------------
            tbSUMP.Text = tbSUMK.Text
            '---------------------------------------
            tbSUMP_OZHID.Text = ""
            '---------------------------------------
            tbSUMK_OZHID.Text = ""
            '---------------------------------------
            cmbKONTR_SROK.Text = ""
            '--------------------------------------
            tbPR_N_RAZDEL_VBK.Text = ""
            '--------------------------------------
            tbLAST_D_LOAD_GTD.Text = ""
            '--------------------------------------
            chkKOR_GTD.Checked = False
            '--------------------------------------
            tbN_KOR_GTD.Text = ""
            '--------------------------------------
            tbPRIM_VBK_GR12.Text = ""
            '--------------------------------------


        Catch ex As Exception
            ' Any failure, including the LN_PS character checks above, ends here with the message
            ' and exception text.
            Common.MsgError("Ошибка чтения информации из таблицы GTD." & vbCrLf & ex.Message.ToString, Me.Text)
            Exit Sub
        Finally
            ' Closes on every exit path, as in the other readers.
            Common.gConString.Close()
        End Try

    End Sub


    Private Sub tbSUMP_OZHID_EnabledChanged(ByVal sender As Object, _
                                   ByVal e As System.EventArgs) _
                                   Handles tbSUMP_OZHID.EnabledChanged
        ' When EnabledChangedByForm returns True the handler does nothing. Otherwise disabling the
        ' box clears the expected payment sum, while enabling it leaves the text unchanged.
        If EnabledChangedByForm() Then Exit Sub
        If tbSUMP_OZHID.Enabled = False Then
            tbSUMP_OZHID.Text = ""
        End If
    End Sub

    Private Sub tbSUMP_OZHID_GotFocus(ByVal sender As Object, _
                           ByVal e As System.EventArgs) _
                           Handles tbSUMP_OZHID.GotFocus
        ' Setting SelectionLength to 0 on focus leaves no highlighted text, so the first keystroke
        ' does not replace the whole amount.
        tbSUMP_OZHID.SelectionLength = 0
    End Sub

    Private Sub tbSUMP_OZHID_KeyDown(ByVal sender As Object, _
                      ByVal e As System.Windows.Forms.KeyEventArgs) _
                      Handles tbSUMP_OZHID.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus forward to the next tab-stop control, searching nested containers
            ' and wrapping from the last control to the first.
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbSUMP_OZHID_TextChanged(ByVal sender As Object, _
                          ByVal e As System.EventArgs) _
               Handles tbSUMP_OZHID.TextChanged
        ' Every text change passes through Common.FiltrInputSum, including changes made by code
        ' such as the readers above and the clearing on disable.
        Call Common.FiltrInputSum(tbSUMP_OZHID)
    End Sub

    Private Sub tbSUMP_OZHID_LostFocus(ByVal sender As Object, _
                          ByVal e As System.EventArgs) _
               Handles tbSUMP_OZHID.LostFocus
        ' On leaving, Common.FormatInputSum is applied with 16 as its second argument.
        Call Common.FormatInputSum(tbSUMP_OZHID, 16)
    End Sub

    Private Sub tbSUMK_OZHID_EnabledChanged(ByVal sender As Object, _
                              ByVal e As System.EventArgs) _
                              Handles tbSUMK_OZHID.EnabledChanged
        ' Same rule as for the payment sum: skipped when EnabledChangedByForm returns True,
        ' otherwise disabling clears the expected contract sum.
        If EnabledChangedByForm() Then Exit Sub
        If tbSUMK_OZHID.Enabled = False Then
            tbSUMK_OZHID.Text = ""
        End If
    End Sub

    Private Sub tbSUMK_OZHID_GotFocus(ByVal sender As Object, _
                           ByVal e As System.EventArgs) _
                           Handles tbSUMK_OZHID.GotFocus
        ' Leaves no highlighted selection on focus, as for the payment sum box.
        tbSUMK_OZHID.SelectionLength = 0
    End Sub

    Private Sub tbSUMK_OZHID_KeyDown(ByVal sender As Object, _
                          ByVal e As System.Windows.Forms.KeyEventArgs) _
                          Handles tbSUMK_OZHID.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves to the next tab-stop control with the same search and wrap settings as
            ' the payment sum box.
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbSUMK_OZHID_TextChanged(ByVal sender As Object, _
                             ByVal e As System.EventArgs) _
                              Handles tbSUMK_OZHID.TextChanged
        ' Typed and programmatic changes to the expected contract sum are filtered by
        ' Common.FiltrInputSum.
        Call Common.FiltrInputSum(tbSUMK_OZHID)
    End Sub

End Class
