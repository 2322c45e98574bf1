' Loads one data row into the form's controls and sets which controls the user may edit.
' FillFields copies the row's columns into text boxes, combos and check boxes, and picks one of
' two layouts from the shared prPD flag. The KODD value and the twentieth character of N_PS can
' set that flag first. In the prPD layout it calls FillCmbKODD to rebuild the KODD list, and
' MakePrimVBK once the other fields are set. FillCmbKODD reloads the KODD choices from the
' PRIZ_138 selection, the document date and that N_PS character, may change prPD and many enabled
' states, and then restores earlier selections where they still exist. TunerFields138I applies the
' PRIZ_138 choice to labels and control states and reruns FillCmbKODD, so cmbPRIZ_138 and tbN_PS
' must hold their values before either runs.
Imports BCCAS.View
Imports BCCAS.Data
Imports System.Drawing.Printing

Partial Public Class FrmSPR_CONFIRM_VBKD
    Inherits System.Windows.Forms.Form

    Private Sub FillFields(ByVal row As DataRow)

        ' N_PS is read at character index 19 in several places, so it must be at least 20
        ' characters long or Substring throws.
        Dim pN_PS As String
        pN_PS = row("N_PS").ToString

        cmbPRIZ_138.Enabled = False

        Dim vKODD As String
        vKODD = row("KODD").ToString.Trim

        ' A KODD from this six-code set seeds the combo with exactly those codes and forces the
        ' non-prPD layout below. For example, "00151" gets the list 00130…00154 and is then
        ' selected from it at the Else branch.
        If vKODD = "00130" Or vKODD = "00151" Or vKODD = "00152" Or vKODD = "00134" Or vKODD = "00153" Or vKODD = "00154" Then
            cmbKODD.Items.Clear()

            cmbKODD.Items.Add("00130")
            cmbKODD.Items.Add("00134")
            cmbKODD.Items.Add("00151")
            cmbKODD.Items.Add("00152")
            cmbKODD.Items.Add("00153")
            cmbKODD.Items.Add("00154")
            prPD = False
        ElseIf (pN_PS.Substring(19, 1) = "5" Or pN_PS.Substring(19, 1) = "6") AndAlso vKODD.Length = 2 Then
            cmbKODD.Items.Clear()

            cmbKODD.Items.Add("02")
            cmbKODD.Items.Add("03")
            cmbKODD.Items.Add("04")
            cmbKODD.Items.Add("05")
            cmbKODD.Items.Add("06")
            cmbKODD.Items.Add("07")
            cmbKODD.Items.Add("08")
            cmbKODD.Items.Add("09")
            cmbKODD.Items.Add("10")
            cmbKODD.Items.Add("11")
            cmbKODD.Items.Add("12")
            cmbKODD.Items.Add("13")
            prPD = False
        End If

        tbN_PS.Text = pN_PS
        ' The index is set before FillCmbKODD runs below, because that method reads
        ' cmbPRIZ_138.SelectedIndex to choose its code source. The column value must convert to an
        ' index that exists in the combo.
        cmbPRIZ_138.SelectedIndex = CInt(row("PRIZ_138"))
        tbNPP_VBK.Text = row("NPP_VBK").ToString()
        cmbVALK.Text = row("VALK").ToString()
        tbSUMK.Text = row("SUMK").ToString()
        ' A DBNull date shows as an empty box. Any other value is formatted day.month.year, for
        ' example 05.03.2021.
        tbD_DOC.Text = If(Not IsDBNull(row("D_DOC")), Format(row("D_DOC"), "dd.MM.yyyy"), "")

        ' Any non-empty text counts as set, including whitespace, since the length is taken
        ' without trimming. DBNull converts to an empty string, so it leaves the box unchecked.
        If row("PR_NOT_CALC").ToString().Length = 0 Then
            chkPR_NOT_CALC.Checked = False
        Else
            chkPR_NOT_CALC.Checked = True
        End If
        If prPD Then
            tbN_GTD.Text = row("N_GTD").ToString()
            ' The list is rebuilt first so that the row's KODD can be found in it. FindString
            ' matches by prefix, so a shorter stored code selects the first list entry that starts
            ' with it.
            FillCmbKODD()
            cmbKODD.SelectedIndex = cmbKODD.FindString(row("KODD").ToString.Trim)

            If row("DIRECTION").ToString.Trim.Length > 0 Then
                cmbDIRECTION.SelectedIndex = cmbDIRECTION.FindString(row("DIRECTION").ToString.Trim)
            Else
                cmbDIRECTION.SelectedIndex = -1
            End If
            cmbVALP.Text = row("VALP").ToString()
            tbSUMP.Text = row("SUMP").ToString()
            tbD_OZHID.Text = If(Not IsDBNull(row("D_OZHID")), Format(row("D_OZHID"), "dd.MM.yyyy"), "")

            If row("KOR").ToString().Length > 0 Then
                chkKOR.Checked = True
            Else
                chkKOR.Checked = False
            End If

            cmbKODS.Text = row("KODS").ToString()

            If row("PRIZ_POST").ToString.Trim.Length > 0 Then
                cmbPRIZ_POST.SelectedIndex = cmbPRIZ_POST.FindString(row("PRIZ_POST").ToString.Trim)
            Else
                cmbPRIZ_POST.SelectedIndex = -1
            End If

            ' The expected sums, saldo flag, section number, load date, notes and letter fields
            ' are filled only when index 19 of N_PS is neither "5" nor "6". Otherwise those
            ' controls are disabled or hidden.
            If pN_PS.Substring(19, 1) <> "5" And pN_PS.Substring(19, 1) <> "6" Then

                tbSUMP_OZHID.Text = row("SUMP_OZHID").ToString
                tbSUMK_OZHID.Text = row("SUMK_OZHID").ToString
                If row("PR_NOT_SALDO").ToString.Trim.Length > 0 Then
                    chkPR_NOT_SALDO.Checked = True
                Else
                    chkPR_NOT_SALDO.Checked = False
                End If
                If row("PR_N_RAZDEL_VBK").ToString.Trim.Length > 0 Then
                    ' These three boxes are assigned only when the column has text, so an empty
                    ' column leaves the box's current text unchanged.
                    tbPR_N_RAZDEL_VBK.Text = row("PR_N_RAZDEL_VBK").ToString.Trim
                End If

                If row("LAST_D_LOAD_GTD").ToString.Trim.Length > 0 Then
                    tbLAST_D_LOAD_GTD.Text = row("LAST_D_LOAD_GTD").ToString.Trim
                End If

                If row("PRIM_VBK_GR12").ToString.Trim.Length > 0 Then
                    tbPRIM_VBK_GR12.Text = row("PRIM_VBK_GR12").ToString.Trim
                End If
                If row("PR_911").ToString.Trim.Length > 0 Then
                    chkPR_911.Checked = True
                Else
                    chkPR_911.Checked = False
                End If
                If row("PR_134").ToString.Trim.Length > 0 Then
                    chkPR_134.Checked = True
                Else
                    chkPR_134.Checked = False
                End If
                ' The test reads the text box rather than the row. Whatever text the box holds at
                ' this point switches the related fields to read-only.
                If tbPRIM_VBK_GR12.Text.Trim.Length > 0 Then
                    SetDTFieldsReadOnly()
                End If
                If row("GTD_ID").ToString.Trim.Length > 0 Then

                    ' The stored id is what the show button depends on. An empty id clears it and
                    ' disables the button, so the button cannot open a missing record.
                    SPR_CONFIRM_GTD_ID = row("GTD_ID").ToString.Trim
                    btnShowGTD.Enabled = True
                Else
                    SPR_CONFIRM_GTD_ID = ""
                    btnShowGTD.Enabled = False
                End If
                tbFTS_LETTER_NUMBER.Text = row("FTS_LETTER_NUMBER").ToString()
                tbFTS_LETTER_DATE.Text = If(Not IsDBNull(row("FTS_LETTER_DATE")), Format(row("FTS_LETTER_DATE"), "dd.MM.yyyy"), "")
                ' The letter box is ticked when either the number or the date is present. A row
                ' with only a date still counts.
                chkPR_FTS_LETTER.Checked = tbFTS_LETTER_NUMBER.Text.Length > 0 Or tbFTS_LETTER_DATE.Text.Length > 0
            Else
                tbSUMP_OZHID.Enabled = False
                tbSUMK_OZHID.Enabled = False
                chkPR_NOT_SALDO.Checked = False
                chkPR_NOT_SALDO.Enabled = False
                lbPR_N_RAZDEL_VBK.Visible = False
                tbPR_N_RAZDEL_VBK.Visible = False
                chkPR_911.Enabled = False
                chkPR_134.Enabled = False
                chkPR_FTS_LETTER.Enabled = False
            End If
            tbN_KOR.Text = row("N_KOR").ToString()
            tbPRIM_VBK.Text = row("PRIM_VBK").ToString()
            tbVEKSEL.Text = row("VEKSEL").ToString()
            ' These two boxes are ticked for any non-null value, even an empty string or zero.
            ' This differs from the length checks used for other flags above.
            chkPR_PROC_PLAT.Checked = If(Not IsDBNull(row("PR_PROC_PLAT")), True, False)
            chkPR_NEVOZVR.Checked = If(Not IsDBNull(row("PR_NEVOZVR")), True, False)
            ' Known codes get a full description in the box. Any other value, including an empty
            ' one from DBNull, is shown as it stands.
            Select Case row("PR_DU").ToString
                Case "0"
                    tbPR_DU.Text = "0 - без особенностей"
                Case "1"
                    tbPR_DU.Text = "1 - помещение товаров под таможенную процедуру свободной таможенной зоны или закрытие процедуры свободной таможенной зоны"
                Case Else
                    tbPR_DU.Text = row("PR_DU").ToString
            End Select
            Select Case row("PR1_DU").ToString
                Case "00"
                    tbPR1_DU.Text = "00 – без завышения стоимости ввозимых на территорию РФ товаров относительно их рыночной стоимости"
                Case "01"
                    tbPR1_DU.Text = "01 – завышение стоимости ввозимых на территорию РФ товаров относительно их рыночной стоимости"
                Case Else
                    tbPR1_DU.Text = row("PR1_DU").ToString
            End Select
            Select Case row("PR_265FZ").ToString

                Case "00"
                    tbPR_265FZ.Text = "00 – в ДТ отсутствуют информация о товарах, включенных в ТН ВЭД под кодами, указанными в п.1 и п.2 ч.4 ст.2 265-ФЗ"
                Case "01"
                    tbPR_265FZ.Text = "01 – наличие в ДТ информации о товарах, включенных в ТН ВЭД под кодами, указанными в п.1 ч.4 ст.2 265-ФЗ"
                Case "02"
                    tbPR_265FZ.Text = "02 – наличие в ДТ информации о товарах, включенных в ТН ВЭД под кодами, указанными в п.2 ч.4 ст.2 265-ФЗ"
                Case "12"
                    tbPR_265FZ.Text = "12 – наличие в ДТ информации о товарах, включенных в ТН ВЭД под кодами, указанными в п.1 и п.2 ч.4 ст.2 265-ФЗ"
                Case Else
                    tbPR_265FZ.Text = row("PR_265FZ").ToString
            End Select
            tbSUM1_265FZ.Text = row("SUM1_265FZ").ToString
            tbSUM1_N_265FZ.Text = row("SUM1_N_265FZ").ToString
            tbSUM2_265FZ.Text = row("SUM2_265FZ").ToString
            tbSUM2_N_265FZ.Text = row("SUM2_N_265FZ").ToString
            ' Runs only after every prPD-layout field is loaded, so anything it reads from the
            ' controls already reflects this row.
            MakePrimVBK()
        Else
            ' The non-prPD layout fills only the basic fields and disables the rest. The KODD list
            ' used here is either the one seeded above or whatever the combo already held.
            cmbKODD.SelectedIndex = cmbKODD.FindString(row("KODD").ToString.Trim)


            tbN_GTD.Text = row("N_GTD").ToString()
            cmbVALP.Text = row("VALP").ToString()
            tbSUMP.Text = row("SUMP").ToString()

            cmbPRIZ_138.Enabled = False
            tbN_GTD.Enabled = False
            cmbDIRECTION.Enabled = False
            tbSUMP_OZHID.Enabled = False
            tbSUMK_OZHID.Enabled = False
            tbD_OZHID.Enabled = False
            chkKOR.Enabled = False
            cmbKODS.Enabled = False
            cmbName_KODS.Enabled = False
            cmbPRIZ_POST.Enabled = False
            grpFTS_INF.Enabled = False
            chkPR_NOT_SALDO.Checked = False
            chkPR_NOT_SALDO.Enabled = False
            lbPR_N_RAZDEL_VBK.Visible = False
            tbPR_N_RAZDEL_VBK.Visible = False
            chkPR_911.Enabled = False
            chkPR_134.Enabled = False
            tbPRIM_VBK.Enabled = False
            chkPR_NEVOZVR.Enabled = False
            chkPR_PROC_PLAT.Enabled = False
            tbN_KOR.Enabled = False
        End If

        ' The value is split only when it is exactly 9 characters long. Characters 0–3 and 5–8 go
        ' to the two boxes and the fifth character is dropped, so "ABCD/EFGH" gives "ABCD" and
        ' "EFGH". Any other length leaves both boxes untouched.
        If row("REGNB").ToString.Length = 9 Then
            tbREGNB1.Text = row("REGNB").ToString.Substring(0, 4)
            tbREGNB2.Text = row("REGNB").ToString.Substring(5, 4)
        End If
        If row("REGNB_KOR").ToString.Length = 9 Then
            tbREGNB_KOR1.Text = row("REGNB_KOR").ToString.Substring(0, 4)
            tbREGNB_KOR2.Text = row("REGNB_KOR").ToString.Substring(5, 4)
        End If
        tbU_ISB_ID.Text = row("U_ISB_ID").ToString()
        pPD_VBK_ID = row("PD_VBK_ID").ToString()
        pKODD_XML = row("KODD_XML").ToString()
        ' A null third party sets SelectedValue to -1. Otherwise DirectCast requires the column to
        ' hold a boxed Integer and throws for any other type.
        If IsDBNull(row("THIRD_PARTY_ID")) Then
            cmbTHIRD_PARTY.SelectedValue = -1
        Else
            cmbTHIRD_PARTY.SelectedValue = DirectCast(row("THIRD_PARTY_ID"), Integer)
        End If
    End Sub
    Private Sub FillCmbKODD()
        Dim pN_PS As String = ""

        Dim pKODD As String
        Dim pDIRECTION As String
        ' The current KODD and DIRECTION texts are captured before the list is cleared, so the
        ' user's choice can be reselected afterwards if it is still offered.
        pKODD = cmbKODD.Text
        pDIRECTION = cmbDIRECTION.Text


        If tbN_PS.Text.Length > 0 Then
            ' An empty N_PS box leaves pN_PS as "", which matches neither "5" nor "6" below.
            pN_PS = tbN_PS.Text.Substring(19, 1)
        End If
        cmbKODD.Items.Clear()

        Dim pDocDate As String = ""
        Dim pRes As Integer
        ' The date passed to the reader depends on both the PRIZ_138 choice and the entered
        ' document date.
        pDocDate = DefProvDate(cmbPRIZ_138.SelectedIndex, tbD_DOC.Text.Trim)

        If cmbPRIZ_138.SelectedIndex > 0 Then

            ' pRes holds the reader's result. A result of 0 clears the combo text at the end of
            ' this method.
            pRes = Read_CONFIRM_DOC_NAMES(cmbKODD, DS_CONFIRM_DOC, pDocDate, pN_PS)

            ' With PD_ID = 0 and character "5" or "6", a non-zero PRIZ_138 choice switches the
            ' form into the prPD layout and enables its fields.
            If PD_ID = 0 And (pN_PS = "5" Or pN_PS = "6") Then
                prPD = True
                tbN_GTD.Enabled = True
                cmbDIRECTION.Enabled = True
                cmbVALP.Enabled = True
                cmbNameVALP.Enabled = True
                tbSUMP.Enabled = True
                tbD_OZHID.Enabled = True
                chkKOR.Enabled = True
                cmbKODS.Enabled = True
                cmbName_KODS.Enabled = True
                cmbPRIZ_POST.Enabled = True
                tbPRIM_VBK.Enabled = True
                tbSUMP_OZHID.Enabled = False
                tbSUMK_OZHID.Enabled = False
                chkPR_NOT_SALDO.Checked = False
                chkPR_NOT_SALDO.Enabled = False
            End If

        Else
            ' With PRIZ_138 at index 0 under the same PD_ID and character conditions, the list is
            ' hardcoded to all 18 codes and the prPD fields are cleared and disabled. pRes stays
            ' at its default 0 here, so the text is blanked at the end, and the saved code is then
            ' reselected only if it appears in this list.
            If PD_ID = 0 And (pN_PS = "5" Or pN_PS = "6") Then
                cmbKODD.Items.Clear()


                cmbKODD.Items.Add("02")
                cmbKODD.Items.Add("03")
                cmbKODD.Items.Add("04")
                cmbKODD.Items.Add("05")
                cmbKODD.Items.Add("06")
                cmbKODD.Items.Add("07")
                cmbKODD.Items.Add("08")
                cmbKODD.Items.Add("09")
                cmbKODD.Items.Add("10")
                cmbKODD.Items.Add("11")
                cmbKODD.Items.Add("12")
                cmbKODD.Items.Add("13")
                cmbKODD.Items.Add("00130")
                cmbKODD.Items.Add("00134")
                cmbKODD.Items.Add("00151")
                cmbKODD.Items.Add("00152")
                cmbKODD.Items.Add("00153")
                cmbKODD.Items.Add("00154")


                prPD = False
                tbN_GTD.Text = ""
                tbN_GTD.Enabled = False
                cmbDIRECTION.SelectedIndex = -1
                cmbDIRECTION.Enabled = False
                tbSUMP_OZHID.Text = ""
                tbSUMP_OZHID.Enabled = False
                tbSUMK_OZHID.Text = ""
                tbSUMK_OZHID.Enabled = False
                tbD_OZHID.Text = ""
                tbD_OZHID.Enabled = False
                chkKOR.Checked = False
                chkKOR.Enabled = False
                tbN_KOR.Text = ""
                tbN_KOR.Enabled = False
                cmbKODS.SelectedIndex = -1
                cmbKODS.Enabled = False
                cmbName_KODS.SelectedIndex = -1
                cmbName_KODS.Enabled = False
                cmbPRIZ_POST.SelectedIndex = -1
                cmbPRIZ_POST.Enabled = False
                tbPRIM_VBK.Text = ""
                tbPRIM_VBK.Enabled = False
                tbVEKSEL.Text = ""
                tbVEKSEL.Enabled = False
                chkPR_NEVOZVR.Checked = False
                chkPR_NEVOZVR.Enabled = False
                chkPR_PROC_PLAT.Checked = False
                chkPR_PROC_PLAT.Enabled = False
                grpFTS_INF.Enabled = False
                chkPR_NOT_SALDO.Checked = False
                chkPR_NOT_SALDO.Enabled = False

            Else
                pRes = Read_CONFIRM_DOC_NAMES(cmbKODD, DS_CONFIRM_DOC, pDocDate, pN_PS)
            End If


        End If
        If pRes = 0 Then
            cmbKODD.Text = ""
            cmbKODD.SelectedIndex = -1
        End If
        ' FindStringExact returns -1 when the saved text is no longer offered, which leaves
        ' nothing selected.
        cmbKODD.SelectedIndex = cmbKODD.FindStringExact(pKODD)
        cmbDIRECTION.SelectedIndex = cmbDIRECTION.FindStringExact(pDIRECTION)
        ' A direction makes no sense without a document code, so losing the KODD selection also
        ' clears and locks DIRECTION.
        If cmbKODD.SelectedIndex = -1 Then
            cmbDIRECTION.SelectedIndex = -1
            cmbDIRECTION.Enabled = False
        End If

    End Sub

    Private Sub TunerFields138I()
        ' These four controls are usable for any PRIZ_138 choice past the first. Index -1 (no
        ' selection) disables them as well.
        cmbPRIZ_POST.Enabled = cmbPRIZ_138.SelectedIndex > 0
        tbD_OZHID.Enabled = cmbPRIZ_138.SelectedIndex > 0
        cmbKODS.Enabled = cmbPRIZ_138.SelectedIndex > 0
        cmbName_KODS.Enabled = cmbPRIZ_138.SelectedIndex > 0

        If cmbPRIZ_138.SelectedIndex = 0 Then
            lbN_GTD.Text = "Номер таможенной декларации"
        Else
            lbN_GTD.Text = "Номер ПД"
        End If

        ' Indices 0 and 1 share the same pair of label texts. Index -1, or any index above 2,
        ' leaves the labels as they were.
        Select Case cmbPRIZ_138.SelectedIndex
            Case 0
                Label48.Text = "Оформление на основании 138-И пункта 9.1.1"
                Label45.Text = "Оформление на основании 138-И пункта 13.4"
            Case 1
                Label48.Text = "Оформление на основании 138-И пункта 9.1.1"
                Label45.Text = "Оформление на основании 138-И пункта 13.4"
            Case 2
                Label48.Text = "Оформление на основании 181-И пункта 8.1.1"
                Label45.Text = "Оформление на основании 181-И пункта 11.3"
        End Select
        ' The code list depends on the PRIZ_138 choice, so it is reloaded on every change. That
        ' reload can also switch prPD and the enabled state of many controls.
        FillCmbKODD()

        If cmbPRIZ_138.SelectedIndex = 0 Then
            tbN_KOR.Enabled = False
        Else
            ' Past the first choice, the correction number box is editable only while the
            ' correction box is ticked.
            tbN_KOR.Enabled = chkKOR.Checked
        End If

        ' Only index 2 allows these two flags. Every other choice disables them and also unticks
        ' them, so a hidden value cannot remain set.
        If cmbPRIZ_138.SelectedIndex = 2 Then
            chkPR_PROC_PLAT.Enabled = True
            chkPR_NEVOZVR.Enabled = True
        Else
            chkPR_PROC_PLAT.Enabled = False
            chkPR_NEVOZVR.Enabled = False
            chkPR_PROC_PLAT.Checked = False
            chkPR_NEVOZVR.Checked = False

        End If

    End Sub

End Class
