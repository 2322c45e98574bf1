' Part of a report form: it collects filter values, sends the export button to one of three report
' routines chosen by radio button, and keeps the date inputs consistent. Every date box uses the
' same three handlers: typing is passed to Common.FiltrInputDate, leaving the box runs
' Common.FormatInputDate, and Enter moves focus on like Tab. Check validates the filters in a
' fixed order and stops at the first failure. FillNameColumnsExcel fills the form-level
' aNameColumnsExcel array once, as a lookup from zero-based column index to sheet column letters.
' The report-type radio buttons switch the calculation date between a single "as of" date and a
' two-box period.
Imports VB = Microsoft.VisualBasic
Imports ClosedXML.Excel


Partial Public Class FrmOTCHET_PS_EXCEL
    Inherits System.Windows.Forms.Form

#Region "Const/Declare"

#End Region


    ''' <summary>
    ''' Each report type is tested in its own If rather than an If/ElseIf chain, so this handler
    ''' runs whichever routine has its radio button checked. If none of the three is checked, no
    ''' report is produced and only the garbage collection below runs.
    ''' </summary>
    Private Sub btnOpenInExcel_Click(sender As Object, e As EventArgs) Handles btnOpenInExcel.Click

        ' Single-date mode; see rbPS_Open_CheckedChanged, which hides the period end box for this
        ' choice.
        If rbPS_Open.Checked Then
            PS_OPEN()
        End If

        ' Period mode; rbPS_Work_CheckedChanged shows txtD_CALC_END for this choice.
        If rbPS_Work.Checked Then
            PS_WORK()
        End If

        ' Single-date mode, like rbPS_Open.
        If rbPS_To_Close.Checked Then
            PS_TO_CLOSE()
        End If

        ' Forces a full collection after the report routine returns, then blocks until the
        ' finalizers it queued have run. Objects left behind by the export are therefore reclaimed
        ' before the click handler ends, not at some later collection.
        GC.Collect()
        GC.WaitForPendingFinalizers()

    End Sub

    ''' <summary>
    ''' Returns True only if every rule below passes. On the first failing rule it beeps, shows a
    ''' warning titled with the form caption, moves focus to the offending control and exits with
    ''' False, so the user fixes one problem at a time in the order listed here.
    ''' </summary>
    Private Function Check() As Boolean

        ' The result starts as True, so reaching End Function without an early exit means all
        ' rules passed.
        Check = True
        ' A client is required; text made only of spaces counts as empty because of the Trim.
        If cmbResidents.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Клиент банка.", MsgBoxStyle.Exclamation, Me.Text)
            cmbResidents.Focus()
            Check = False
            Exit Function
        End If

        ' A contract type is required on the same terms as the client.
        If cmbKodContract.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует тип контракта.", MsgBoxStyle.Exclamation, Me.Text)
            cmbKodContract.Focus()
            Check = False
            Exit Function
        End If

        ' The trimmed length is used directly as the condition, so any non-zero length counts as
        ' True and an empty currency box skips the check entirely; the currency filter is
        ' optional. When text is present, FindStringExact returns -1 if no list item matches the
        ' whole string, so a typed code that is not one of the combo's items is rejected.
        If cmbKVALK.Text.Trim.Length Then
            If cmbKVALK.FindStringExact(cmbKVALK.Text.Trim) < 0 Then
                Beep()
                MsgBox("Код валюты отсутствует в справочнике.", MsgBoxStyle.Exclamation, Me.Text)
                cmbKVALK.Focus()
                Check = False
                Exit Function
            End If
        End If

        ' A date range is checked only when both ends are filled; a range with only a start or
        ' only an end passes. Both ends go through Common.FormatDateForEqual before the >
        ' comparison, and only a strictly later start fails, so a range whose start equals its end
        ' is accepted. On failure focus goes to the start box.
        If txtD_PS_C.Text.Trim.Length <> 0 And txtD_PS_PO.Text.Trim.Length <> 0 Then ' Заполнен диапазон дат.
            If Common.FormatDateForEqual(txtD_PS_C.Text) > Common.FormatDateForEqual(txtD_PS_PO.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                txtD_PS_C.Focus()
                Check = False
                Exit Function

            End If
        End If

        ' Second date range, same rule: both ends filled and start not after end.
        If txtD_PRED_C.Text.Trim.Length <> 0 And txtD_PRED_PO.Text.Trim.Length <> 0 Then ' Заполнен диапазон дат.
            If Common.FormatDateForEqual(txtD_PRED_C.Text) > Common.FormatDateForEqual(txtD_PRED_PO.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                txtD_PRED_C.Focus()
                Check = False
                Exit Function

            End If
        End If

        ' Third date range, validated the same way, with focus returned to its start box on
        ' failure.
        If txtDKONTR_C.Text.Trim.Length <> 0 And txtDKONTR_PO.Text.Trim.Length <> 0 Then ' Заполнен диапазон дат.
            If Common.FormatDateForEqual(txtDKONTR_C.Text) > Common.FormatDateForEqual(txtDKONTR_PO.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                txtDKONTR_C.Focus()
                Check = False
                Exit Function

            End If
        End If

        ' Fourth date range, same both-filled and start-not-after-end rule.
        If txtDEND_C.Text.Trim.Length <> 0 And txtDEND_PO.Text.Trim.Length <> 0 Then ' Заполнен диапазон дат.
            If Common.FormatDateForEqual(txtDEND_C.Text) > Common.FormatDateForEqual(txtDEND_PO.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                txtDEND_C.Focus()
                Check = False
                Exit Function

            End If
        End If


        ' Fifth date range; these controls start with a capital T but follow the same rule.
        If TxtDPereof_C.Text.Trim.Length <> 0 And TxtDPereof_PO.Text.Trim.Length <> 0 Then ' Заполнен диапазон дат.
            If Common.FormatDateForEqual(TxtDPereof_C.Text) > Common.FormatDateForEqual(TxtDPereof_PO.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                TxtDPereof_C.Focus()
                Check = False
                Exit Function

            End If
        End If

        ' The start box TxtD_DPRED_PEREOF_C is paired with the end box TxtD_PRED_PEREOF_PO; the
        ' names differ, but this pair is validated as one range, like the others.
        If TxtD_DPRED_PEREOF_C.Text.Trim.Length <> 0 And TxtD_PRED_PEREOF_PO.Text.Trim.Length <> 0 Then ' Заполнен диапазон дат.
            If Common.FormatDateForEqual(TxtD_DPRED_PEREOF_C.Text) > Common.FormatDateForEqual(TxtD_PRED_PEREOF_PO.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                TxtD_DPRED_PEREOF_C.Focus()
                Check = False
                Exit Function

            End If
        End If

    End Function

    ''' <summary>
    ''' Builds the lookup from zero-based column index to sheet column letters: index n holds the
    ''' letters of column n+1. For example, column 28 uses index 27, which is "AB". The table runs
    ''' from "A" at index 0 to "IV" at index 255. The array must already be allocated, because
    ''' UBound raises an exception on Nothing.
    ''' </summary>
    Private Sub FillNameColumnsExcel()

        ' The table is filled only while the array has a single element (upper bound 0). After the
        ' ReDim below the upper bound is 256, so later calls skip the whole block and the table is
        ' built once.
        If UBound(aNameColumnsExcel) = 0 Then
            ' ReDim without Preserve discards any earlier contents and creates 257 elements (0 to
            ' 256). Only indexes 0 to 255 are assigned below, so index 256 stays Nothing.
            ReDim aNameColumnsExcel(256)

            aNameColumnsExcel(0) = "A"
            aNameColumnsExcel(1) = "B"
            aNameColumnsExcel(2) = "C"
            aNameColumnsExcel(3) = "D"
            aNameColumnsExcel(4) = "E"
            aNameColumnsExcel(5) = "F"
            aNameColumnsExcel(6) = "G"
            aNameColumnsExcel(7) = "H"
            aNameColumnsExcel(8) = "I"
            aNameColumnsExcel(9) = "J"
            aNameColumnsExcel(10) = "K"
            aNameColumnsExcel(11) = "L"
            aNameColumnsExcel(12) = "M"
            aNameColumnsExcel(13) = "N"
            aNameColumnsExcel(14) = "O"
            aNameColumnsExcel(15) = "P"
            aNameColumnsExcel(16) = "Q"
            aNameColumnsExcel(17) = "R"
            aNameColumnsExcel(18) = "S"
            aNameColumnsExcel(19) = "T"
            aNameColumnsExcel(20) = "U"
            aNameColumnsExcel(21) = "V"
            aNameColumnsExcel(22) = "W"
            aNameColumnsExcel(23) = "X"
            aNameColumnsExcel(24) = "Y"
            aNameColumnsExcel(25) = "Z"
            ' Two-letter names begin after Z: index 26 is column 27, "AA". Each later letter block
            ' advances by 26, so "BA" is at 52 and "CA" at 78.
            aNameColumnsExcel(26) = "AA"
            aNameColumnsExcel(27) = "AB"
            aNameColumnsExcel(28) = "AC"
            aNameColumnsExcel(29) = "AD"
            aNameColumnsExcel(30) = "AE"
            aNameColumnsExcel(31) = "AF"
            aNameColumnsExcel(32) = "AG"
            aNameColumnsExcel(33) = "AH"
            aNameColumnsExcel(34) = "AI"
            aNameColumnsExcel(35) = "AJ"
            aNameColumnsExcel(36) = "AK"
            aNameColumnsExcel(37) = "AL"
            aNameColumnsExcel(38) = "AM"
            aNameColumnsExcel(39) = "AN"
            aNameColumnsExcel(40) = "AO"
            aNameColumnsExcel(41) = "AP"
            aNameColumnsExcel(42) = "AQ"
            aNameColumnsExcel(43) = "AR"
            aNameColumnsExcel(44) = "AS"
            aNameColumnsExcel(45) = "AT"
            aNameColumnsExcel(46) = "AU"
            aNameColumnsExcel(47) = "AV"
            aNameColumnsExcel(48) = "AW"
            aNameColumnsExcel(49) = "AX"
            aNameColumnsExcel(50) = "AY"
            aNameColumnsExcel(51) = "AZ"
            aNameColumnsExcel(52) = "BA"
            aNameColumnsExcel(53) = "BB"
            aNameColumnsExcel(54) = "BC"
            aNameColumnsExcel(55) = "BD"
            aNameColumnsExcel(56) = "BE"
            aNameColumnsExcel(57) = "BF"
            aNameColumnsExcel(58) = "BG"
            aNameColumnsExcel(59) = "BH"
            aNameColumnsExcel(60) = "BI"
            aNameColumnsExcel(61) = "BJ"
            aNameColumnsExcel(62) = "BK"
            aNameColumnsExcel(63) = "BL"
            aNameColumnsExcel(64) = "BM"
            aNameColumnsExcel(65) = "BN"
            aNameColumnsExcel(66) = "BO"
            aNameColumnsExcel(67) = "BP"
            aNameColumnsExcel(68) = "BQ"
            aNameColumnsExcel(69) = "BR"
            aNameColumnsExcel(70) = "BS"
            aNameColumnsExcel(71) = "BT"
            aNameColumnsExcel(72) = "BU"
            aNameColumnsExcel(73) = "BV"
            aNameColumnsExcel(74) = "BW"
            aNameColumnsExcel(75) = "BX"
            aNameColumnsExcel(76) = "BY"
            aNameColumnsExcel(77) = "BZ"
            aNameColumnsExcel(78) = "CA"
            aNameColumnsExcel(79) = "CB"
            aNameColumnsExcel(80) = "CC"
            aNameColumnsExcel(81) = "CD"
            aNameColumnsExcel(82) = "CE"
            aNameColumnsExcel(83) = "CF"
            aNameColumnsExcel(84) = "CG"
            aNameColumnsExcel(85) = "CH"
            aNameColumnsExcel(86) = "CI"
            aNameColumnsExcel(87) = "CJ"
            aNameColumnsExcel(88) = "CK"
            aNameColumnsExcel(89) = "CL"
            aNameColumnsExcel(90) = "CM"
            aNameColumnsExcel(91) = "CN"
            aNameColumnsExcel(92) = "CO"
            aNameColumnsExcel(93) = "CP"
            aNameColumnsExcel(94) = "CQ"
            aNameColumnsExcel(95) = "CR"
            aNameColumnsExcel(96) = "CS"
            aNameColumnsExcel(97) = "CT"
            aNameColumnsExcel(98) = "CU"
            aNameColumnsExcel(99) = "CV"
            aNameColumnsExcel(100) = "CW"
            aNameColumnsExcel(101) = "CX"
            aNameColumnsExcel(102) = "CY"
            aNameColumnsExcel(103) = "CZ"
            aNameColumnsExcel(104) = "DA"
            aNameColumnsExcel(105) = "DB"
            aNameColumnsExcel(106) = "DC"
            aNameColumnsExcel(107) = "DD"
            aNameColumnsExcel(108) = "DE"
            aNameColumnsExcel(109) = "DF"
            aNameColumnsExcel(110) = "DG"
            aNameColumnsExcel(111) = "DH"
            aNameColumnsExcel(112) = "DI"
            aNameColumnsExcel(113) = "DJ"
            aNameColumnsExcel(114) = "DK"
            aNameColumnsExcel(115) = "DL"
            aNameColumnsExcel(116) = "DM"
            aNameColumnsExcel(117) = "DN"
            aNameColumnsExcel(118) = "DO"
            aNameColumnsExcel(119) = "DP"
            aNameColumnsExcel(120) = "DQ"
            aNameColumnsExcel(121) = "DR"
            aNameColumnsExcel(122) = "DS"
            aNameColumnsExcel(123) = "DT"
            aNameColumnsExcel(124) = "DU"
            aNameColumnsExcel(125) = "DV"
            aNameColumnsExcel(126) = "DW"
            aNameColumnsExcel(127) = "DX"
            aNameColumnsExcel(128) = "DY"
            aNameColumnsExcel(129) = "DZ"
            aNameColumnsExcel(130) = "EA"
            aNameColumnsExcel(131) = "EB"
            aNameColumnsExcel(132) = "EC"
            aNameColumnsExcel(133) = "ED"
            aNameColumnsExcel(134) = "EE"
            aNameColumnsExcel(135) = "EF"
            aNameColumnsExcel(136) = "EG"
            aNameColumnsExcel(137) = "EH"
            aNameColumnsExcel(138) = "EI"
            aNameColumnsExcel(139) = "EJ"
            aNameColumnsExcel(140) = "EK"
            aNameColumnsExcel(141) = "EL"
            aNameColumnsExcel(142) = "EM"
            aNameColumnsExcel(143) = "EN"
            aNameColumnsExcel(144) = "EO"
            aNameColumnsExcel(145) = "EP"
            aNameColumnsExcel(146) = "EQ"
            aNameColumnsExcel(147) = "ER"
            aNameColumnsExcel(148) = "ES"
            aNameColumnsExcel(149) = "ET"
            aNameColumnsExcel(150) = "EU"
            aNameColumnsExcel(151) = "EV"
            aNameColumnsExcel(152) = "EW"
            aNameColumnsExcel(153) = "EX"
            aNameColumnsExcel(154) = "EY"
            aNameColumnsExcel(155) = "EZ"
            aNameColumnsExcel(156) = "FA"
            aNameColumnsExcel(157) = "FB"
            aNameColumnsExcel(158) = "FC"
            aNameColumnsExcel(159) = "FD"
            aNameColumnsExcel(160) = "FE"
            aNameColumnsExcel(161) = "FF"
            aNameColumnsExcel(162) = "FG"
            aNameColumnsExcel(163) = "FH"
            aNameColumnsExcel(164) = "FI"
            aNameColumnsExcel(165) = "FJ"
            aNameColumnsExcel(166) = "FK"
            aNameColumnsExcel(167) = "FL"
            aNameColumnsExcel(168) = "FM"
            aNameColumnsExcel(169) = "FN"
            aNameColumnsExcel(170) = "FO"
            aNameColumnsExcel(171) = "FP"
            aNameColumnsExcel(172) = "FQ"
            aNameColumnsExcel(173) = "FR"
            aNameColumnsExcel(174) = "FS"
            aNameColumnsExcel(175) = "FT"
            aNameColumnsExcel(176) = "FU"
            aNameColumnsExcel(177) = "FV"
            aNameColumnsExcel(178) = "FW"
            aNameColumnsExcel(179) = "FX"
            aNameColumnsExcel(180) = "FY"
            aNameColumnsExcel(181) = "FZ"
            aNameColumnsExcel(182) = "GA"
            aNameColumnsExcel(183) = "GB"
            aNameColumnsExcel(184) = "GC"
            aNameColumnsExcel(185) = "GD"
            aNameColumnsExcel(186) = "GE"
            aNameColumnsExcel(187) = "GF"
            aNameColumnsExcel(188) = "GG"
            aNameColumnsExcel(189) = "GH"
            aNameColumnsExcel(190) = "GI"
            aNameColumnsExcel(191) = "GJ"
            aNameColumnsExcel(192) = "GK"
            aNameColumnsExcel(193) = "GL"
            aNameColumnsExcel(194) = "GM"
            aNameColumnsExcel(195) = "GN"
            aNameColumnsExcel(196) = "GO"
            aNameColumnsExcel(197) = "GP"
            aNameColumnsExcel(198) = "GQ"
            aNameColumnsExcel(199) = "GR"
            aNameColumnsExcel(200) = "GS"
            aNameColumnsExcel(201) = "GT"
            aNameColumnsExcel(202) = "GU"
            aNameColumnsExcel(203) = "GV"
            aNameColumnsExcel(204) = "GW"
            aNameColumnsExcel(205) = "GX"
            aNameColumnsExcel(206) = "GY"
            aNameColumnsExcel(207) = "GZ"
            aNameColumnsExcel(208) = "HA"
            aNameColumnsExcel(209) = "HB"
            aNameColumnsExcel(210) = "HC"
            aNameColumnsExcel(211) = "HD"
            aNameColumnsExcel(212) = "HE"
            aNameColumnsExcel(213) = "HF"
            aNameColumnsExcel(214) = "HG"
            aNameColumnsExcel(215) = "HH"
            aNameColumnsExcel(216) = "HI"
            aNameColumnsExcel(217) = "HJ"
            aNameColumnsExcel(218) = "HK"
            aNameColumnsExcel(219) = "HL"
            aNameColumnsExcel(220) = "HM"
            aNameColumnsExcel(221) = "HN"
            aNameColumnsExcel(222) = "HO"
            aNameColumnsExcel(223) = "HP"
            aNameColumnsExcel(224) = "HQ"
            aNameColumnsExcel(225) = "HR"
            aNameColumnsExcel(226) = "HS"
            aNameColumnsExcel(227) = "HT"
            aNameColumnsExcel(228) = "HU"
            aNameColumnsExcel(229) = "HV"
            aNameColumnsExcel(230) = "HW"
            aNameColumnsExcel(231) = "HX"
            aNameColumnsExcel(232) = "HY"
            aNameColumnsExcel(233) = "HZ"
            aNameColumnsExcel(234) = "IA"
            aNameColumnsExcel(235) = "IB"
            aNameColumnsExcel(236) = "IC"
            aNameColumnsExcel(237) = "ID"
            aNameColumnsExcel(238) = "IE"
            aNameColumnsExcel(239) = "IF"
            aNameColumnsExcel(240) = "IG"
            aNameColumnsExcel(241) = "IH"
            aNameColumnsExcel(242) = "II"
            aNameColumnsExcel(243) = "IJ"
            aNameColumnsExcel(244) = "IK"
            aNameColumnsExcel(245) = "IL"
            aNameColumnsExcel(246) = "IM"
            aNameColumnsExcel(247) = "IN"
            aNameColumnsExcel(248) = "IO"
            aNameColumnsExcel(249) = "IP"
            aNameColumnsExcel(250) = "IQ"
            aNameColumnsExcel(251) = "IR"
            aNameColumnsExcel(252) = "IS"
            aNameColumnsExcel(253) = "IT"
            aNameColumnsExcel(254) = "IU"
            ' "IV" is the last entry written, at index 255 (column 256); nothing beyond it is
            ' defined.
            aNameColumnsExcel(255) = "IV"
        End If

    End Sub


    ''' <summary>
    ''' Closes the form without validating or exporting anything.
    ''' </summary>
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each keystroke change in a date box is passed to Common.FiltrInputDate with the box itself.
    ''' Every date box on the form repeats this pattern.
    ''' </summary>
    Private Sub txtD_CALC_TextChanged(sender As Object, e As EventArgs) Handles txtD_CALC.TextChanged
        Common.FiltrInputDate(txtD_CALC)
    End Sub

    ''' <summary>
    ''' When focus leaves, the box text is reformatted by Common.FormatInputDate with True as the
    ''' second argument. This matches every other date box's LostFocus handler.
    ''' </summary>
    Private Sub txtD_CALC_LostFocus(sender As Object, e As EventArgs) Handles txtD_CALC.LostFocus
        Common.FormatInputDate(txtD_CALC, True)
    End Sub
    ''' <summary>
    ''' Per-box date wiring for the filter ranges that Check validates: TextChanged filters input,
    ''' LostFocus formats it, and KeyDown moves on with Enter.
    ''' </summary>
    Private Sub txtD_PS_C_TextChanged(sender As Object, e As EventArgs) Handles txtD_PS_C.TextChanged
        Common.FiltrInputDate(txtD_PS_C)
    End Sub

    Private Sub txtD_PS_PO_TextChanged(sender As Object, e As EventArgs) Handles txtD_PS_PO.TextChanged
        Common.FiltrInputDate(txtD_PS_PO)
    End Sub

    Private Sub txtD_PRED_C_TextChanged(sender As Object, e As EventArgs) Handles txtD_PRED_C.TextChanged
        Common.FiltrInputDate(txtD_PRED_C)
    End Sub

    Private Sub txtD_PRED_PO_TextChanged(sender As Object, e As EventArgs) Handles txtD_PRED_PO.TextChanged
        Common.FiltrInputDate(txtD_PRED_PO)
    End Sub

    Private Sub txtDKONTR_C_TextChanged(sender As Object, e As EventArgs) Handles txtDKONTR_C.TextChanged
        Common.FiltrInputDate(txtDKONTR_C)
    End Sub

    Private Sub txtDKONTR_PO_TextChanged(sender As Object, e As EventArgs) Handles txtDKONTR_PO.TextChanged
        Common.FiltrInputDate(txtDKONTR_PO)
    End Sub

    Private Sub txtDEND_C_TextChanged(sender As Object, e As EventArgs) Handles txtDEND_C.TextChanged
        Common.FiltrInputDate(txtDEND_C)
    End Sub

    Private Sub txtDEND_PO_TextChanged(sender As Object, e As EventArgs) Handles txtDEND_PO.TextChanged
        Common.FiltrInputDate(txtDEND_PO)
    End Sub

    Private Sub TxtDPereof_C_TextChanged(sender As Object, e As EventArgs) Handles TxtDPereof_C.TextChanged
        Common.FiltrInputDate(TxtDPereof_C)
    End Sub

    Private Sub TxtDPereof_PO_TextChanged(sender As Object, e As EventArgs) Handles TxtDPereof_PO.TextChanged
        Common.FiltrInputDate(TxtDPereof_PO)
    End Sub
    Private Sub TxtD_DPRED_PEREOF_C_TextChanged(sender As Object, e As EventArgs) Handles TxtD_DPRED_PEREOF_C.TextChanged
        Common.FiltrInputDate(TxtD_DPRED_PEREOF_C)
    End Sub
    Private Sub TxtD_PRED_PEREOF_PO_TextChanged(sender As Object, e As EventArgs) Handles TxtD_PRED_PEREOF_PO.TextChanged
        Common.FiltrInputDate(TxtD_PRED_PEREOF_PO)
    End Sub

    ''' <summary>
    ''' LostFocus formatting for the filter date boxes, so Check compares the text as
    ''' FormatInputDate has left it.
    ''' </summary>
    Private Sub txtD_PS_C_LostFocus(sender As Object, e As EventArgs) Handles txtD_PS_C.LostFocus
        Common.FormatInputDate(txtD_PS_C, True)
    End Sub

    Private Sub txtD_PS_PO_LostFocus(sender As Object, e As EventArgs) Handles txtD_PS_PO.LostFocus
        Common.FormatInputDate(txtD_PS_PO, True)
    End Sub

    Private Sub txtD_PRED_C_LostFocus(sender As Object, e As EventArgs) Handles txtD_PRED_C.LostFocus
        Common.FormatInputDate(txtD_PRED_C, True)
    End Sub

    Private Sub txtD_PRED_PO_LostFocus(sender As Object, e As EventArgs) Handles txtD_PRED_PO.LostFocus
        Common.FormatInputDate(txtD_PRED_PO, True)
    End Sub

    Private Sub txtDKONTR_C_LostFocus(sender As Object, e As EventArgs) Handles txtDKONTR_C.LostFocus
        Common.FormatInputDate(txtDKONTR_C, True)
    End Sub

    Private Sub txtDKONTR_PO_LostFocus(sender As Object, e As EventArgs) Handles txtDKONTR_PO.LostFocus
        Common.FormatInputDate(txtDKONTR_PO, True)
    End Sub

    Private Sub txtDEND_C_LostFocus(sender As Object, e As EventArgs) Handles txtDEND_C.LostFocus
        Common.FormatInputDate(txtDEND_C, True)
    End Sub

    Private Sub txtDEND_PO_LostFocus(sender As Object, e As EventArgs) Handles txtDEND_PO.LostFocus
        Common.FormatInputDate(txtDEND_PO, True)
    End Sub

    Private Sub TxtDPereof_C_LostFocus(sender As Object, e As EventArgs) Handles TxtDPereof_C.LostFocus
        Common.FormatInputDate(TxtDPereof_C, True)
    End Sub

    Private Sub TxtDPereof_PO_LostFocus(sender As Object, e As EventArgs) Handles TxtDPereof_PO.LostFocus
        Common.FormatInputDate(TxtDPereof_PO, True)
    End Sub
    Private Sub TxtD_DPRED_PEREOF_C_LostFocus(sender As Object, e As EventArgs) Handles TxtD_DPRED_PEREOF_C.LostFocus
        Common.FormatInputDate(TxtD_DPRED_PEREOF_C, True)
    End Sub
    Private Sub TxtD_PRED_PEREOF_PO_LostFocus(sender As Object, e As EventArgs) Handles TxtD_PRED_PEREOF_PO.LostFocus
        Common.FormatInputDate(TxtD_PRED_PEREOF_PO, True)
    End Sub

    ''' <summary>
    ''' The parentheses around cmbResidents make Visual Basic pass a copy of the reference. If
    ''' FindInCmb takes that parameter ByRef, it can work on the combo but cannot replace the form's
    ''' own cmbResidents field.
    ''' </summary>
    Private Sub btnFindResident_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFindResident.Click

        FindInCmb((cmbResidents), True, True, "RESIDENT", Nothing)

    End Sub

    ''' <summary>
    ''' Key code 13 is Enter. Marking it handled stops the control's own Enter processing.
    ''' SelectNextControl then moves forward to the next tab-stop control, including nested
    ''' children, and wraps around at the end, so Enter behaves like Tab.
    ''' </summary>
    Private Sub txtD_CALC_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtD_CALC.KeyDown

        If e.KeyCode = 13 Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If

    End Sub

    ''' <summary>
    ''' Unlike the other boxes, Enter in the client combo jumps straight to the contract type combo
    ''' instead of following the tab order.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cmbResidents.KeyDown

        If e.KeyCode = 13 Then
            e.Handled = True
            cmbKodContract.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Same Enter-as-Tab handling for the first filter date box; the date boxes below repeat it.
    ''' </summary>
    Private Sub txtD_PS_C_KeyDown(sender As Object, e As KeyEventArgs) Handles txtD_PS_C.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The contract type combo uses tab order for Enter, so it moves on to whatever control follows
    ''' it.
    ''' </summary>
    Private Sub cmbKodContract_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbKodContract.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtD_PS_PO_KeyDown(sender As Object, e As KeyEventArgs) Handles txtD_PS_PO.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtD_PRED_C_KeyDown(sender As Object, e As KeyEventArgs) Handles txtD_PRED_C.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtD_PRED_PO_KeyDown(sender As Object, e As KeyEventArgs) Handles txtD_PRED_PO.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtDKONTR_C_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDKONTR_C.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtDKONTR_PO_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDKONTR_PO.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtDEND_C_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDEND_C.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtDEND_PO_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDEND_PO.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub TxtDPereof_C_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtDPereof_C.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub TxtDPereof_PO_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtDPereof_PO.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub TxtD_DPRED_PEREOF_C_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtD_DPRED_PEREOF_C.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub TxtD_PRED_PEREOF_PO_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtD_PRED_PEREOF_PO.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub


    ''' <summary>
    ''' Shows the name for the selected currency code. A return value of 0 from VALW_GetName is
    ''' treated as found, and the text it wrote into Name is displayed; any other return clears the
    ''' name box rather than leaving the previous currency's name.
    ''' </summary>
    Private Sub cmbKVALK_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbKVALK.SelectedIndexChanged

        ' Starts empty so Name holds a defined value even if VALW_GetName does not set it.
        Dim Name As String = ""
        If VALW_GetName(Trim(cmbKVALK.Text), Name) = 0 Then
            txtNameV.Text = Name
        Else
            txtNameV.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Enter in the currency combo moves on by tab order, like the date boxes.
    ''' </summary>
    Private Sub cmbKVALK_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cmbKVALK.KeyDown

        If e.KeyCode = 13 Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If

    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when a button becomes checked and when it becomes unchecked, and
    ''' this handler does not look at Checked, so it runs in both cases.
    ''' </summary>
    Private Sub rbPS_Open_CheckedChanged(sender As Object, e As EventArgs) Handles rbPS_Open.CheckedChanged
        SetVisibleD_CALC(False)
    End Sub

    ''' <summary>
    ''' Switches the calculation date between two layouts. With True the caption reads as a period
    ''' and the begin/end labels and txtD_CALC_END are shown. With False the caption reads as a
    ''' single "as of" date and those three controls are hidden. The visibility flags simply follow
    ''' the argument in both branches; only the caption text differs.
    ''' </summary>
    Private Sub SetVisibleD_CALC(ByVal visible As Boolean)

        If visible Then
            lbD_CALC.Text = "Период"
            lbD_CALC_BEG.Visible = visible
            lbD_CALC_END.Visible = visible
            txtD_CALC_END.Visible = visible
        Else
            lbD_CALC.Text = "По состоянию на"
            lbD_CALC_BEG.Visible = visible
            lbD_CALC_END.Visible = visible
            txtD_CALC_END.Visible = visible
        End If

    End Sub

    ''' <summary>
    ''' The to-close report uses the single "as of" date, like the open report.
    ''' </summary>
    Private Sub rbPS_To_Close_CheckedChanged(sender As Object, e As EventArgs) Handles rbPS_To_Close.CheckedChanged
        SetVisibleD_CALC(False)
    End Sub

    ''' <summary>
    ''' The work report is the only choice that shows the end date of the calculation period.
    ''' </summary>
    Private Sub rbPS_Work_CheckedChanged(sender As Object, e As EventArgs) Handles rbPS_Work.CheckedChanged
        SetVisibleD_CALC(True)
    End Sub

    ''' <summary>
    ''' txtD_CALC_END gets the same filter, format and Enter handling as the other date boxes.
    ''' </summary>
    Private Sub txtD_CALC_END_TextChanged(sender As Object, e As EventArgs) Handles txtD_CALC_END.TextChanged
        Common.FiltrInputDate(txtD_CALC_END)
    End Sub

    Private Sub txtD_CALC_END_LostFocus(sender As Object, e As EventArgs) Handles txtD_CALC_END.LostFocus
        Common.FormatInputDate(txtD_CALC_END, True)
    End Sub

    Private Sub txtD_CALC_END_KeyDown(sender As Object, e As KeyEventArgs) Handles txtD_CALC_END.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Clears the currency name when the combo is left blank, so txtNameV does not keep a name for
    ''' a code that has been erased; non-empty text is left to the SelectedIndexChanged handler.
    ''' </summary>
    Private Sub cmbKVALK_LostFocus(sender As Object, e As EventArgs) Handles cmbKVALK.LostFocus

        ' The text is trimmed first, so a box holding only spaces also clears the name.
        If Len(cmbKVALK.Text.Trim) = 0 Then
            txtNameV.Text = ""
        End If
    End Sub

End Class
