' Handles the commands of a form that builds Excel reports on violations under two norms, filtered
' by a reporting period, a group, a client and a further cmbPS list. The Excel button first runs
' Check, which validates the period, the client, the violation kinds and the norms. It then runs
' one report function per checked norm and shows a message when nothing was found. Choosing a
' group rebuilds the client list through FillResidents, and choosing a client rebuilds the cmbPS
' list, so these combo boxes form a cascade whose first entry is a "< все >" placeholder. Most
' other handlers turn Enter into a move to the next tab stop, and FillNameColumnsExcel fills a
' table of sheet column letters once.
Partial Public Class FrmOTCHET_VIOLATIONS_173_19_1_EXCEL
    Inherits System.Windows.Forms.Form

#Region "Переменные"

#End Region

#Region "Обработка комманд"
    ''' <summary>
    ''' Runs the checked reports in a fixed order, and only after Check passes; when Check fails
    ''' nothing runs, because Check has already told the user which field is missing or wrong.
    ''' </summary>
    Private Sub btnOpenInExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenInExcel.Click
        ' Both flags start True, so a norm left unchecked keeps its flag True; the not-found
        ' message at the end appears only when both norms were run and both report functions
        ' returned False.
        Dim flagWriteFile1 As Boolean = True    '01.2024
        Dim flagWriteFile2 As Boolean = True    '01.2024

        If Check() Then

            If chk173_1_1.Checked Then  '01.2024
                flagWriteFile1 = VIOLATIONS_173_19_1_1()
            End If

            ' Forces a full collection and waits for pending finalizers, so objects the first
            ' report no longer references are cleaned up before the second report starts; the same
            ' pair follows the second report.
            System.GC.Collect()
            System.GC.WaitForPendingFinalizers()

            If chk173_1_2.Checked Then  '01.2024
                flagWriteFile2 = VIOLATIONS_173_19_1_2()
            End If

            System.GC.Collect()
            System.GC.WaitForPendingFinalizers()

            ' Chr(13) & Chr(10) splits the message into two lines, and the form's Text is used as
            ' the caption.
            If flagWriteFile1 = False And flagWriteFile2 = False Then Call BCCAS.Message.Information("Информация не найдена по указанным условиям отбора информации." & Chr(13) & Chr(10) & "Измените условия отбора информации.", Text)
        End If

    End Sub

    ''' <summary>
    ''' Validates the form in a fixed order and stops at the first rule that fails: it beeps, shows
    ''' an exclamation box naming the field, moves focus to it and returns False. It returns True
    ''' only when every rule passes.
    ''' </summary>
    Private Function Check() As Boolean
        Dim flagCheck As Boolean = False

        ' Each bound of the period needs its month and year together or neither; a bound left
        ' fully empty passes, so the period may be open on either side.
        If cmbMonth_С.Text.Trim.Length = 0 And cmbYear_С.Text.Trim.Length > 0 Then
            Beep()
            MsgBox("Укажите отчётный месяц.", MsgBoxStyle.Exclamation, Text)
            cmbMonth_С.Focus()
        ElseIf cmbMonth_С.Text.Trim.Length > 0 And cmbYear_С.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите отчётный год.", MsgBoxStyle.Exclamation, Text)
            cmbYear_С.Focus()
        ElseIf cmbMonth_PO.Text.Trim.Length = 0 And cmbYear_PO.Text.Trim.Length > 0 Then
            Beep()
            MsgBox("Укажите отчётный месяц.", MsgBoxStyle.Exclamation, Text)
            cmbMonth_PO.Focus()
        ElseIf cmbMonth_PO.Text.Trim.Length > 0 And cmbYear_PO.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите отчётный год.", MsgBoxStyle.Exclamation, Text)
            cmbYear_PO.Focus()
        ElseIf cmbYear_С.Text.Trim.Length > 0 AndAlso cmbYear_PO.Text.Trim.Length > 0 AndAlso CInt(cmbYear_С.Text.Trim) > CInt(cmbYear_PO.Text.Trim) Then
            Beep()
            MsgBox("Неверный диапазон отчётного периода.", MsgBoxStyle.Exclamation, Text)
            cmbYear_С.Focus()
        ElseIf cmbYear_С.Text.Trim.Length > 0 AndAlso cmbYear_PO.Text.Trim.Length > 0 AndAlso CInt(cmbYear_С.Text.Trim) = CInt(cmbYear_PO.Text.Trim) AndAlso cmbMonth_С.SelectedIndex > cmbMonth_PO.SelectedIndex Then
            Beep()
            MsgBox("Неверный диапазон отчётного периода.", MsgBoxStyle.Exclamation, Text)
            cmbMonth_С.Focus()
        ElseIf cmbResidents.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите Клиента банка.", MsgBoxStyle.Exclamation, Text)
            cmbResidents.Focus()
        ElseIf chkVSend.Checked = False AndAlso chkVNotSend.Checked = False AndAlso chkVNotDef.Checked = False Then
            Beep()
            MsgBox("Укажите, какую информацию по нарушениям необходимо отобразить в отчёте.", MsgBoxStyle.Exclamation, Text)
            chkVSend.Focus()
        ElseIf chk173_1_1.Checked = False And chk173_1_2.Checked = False Then   '01.2024
            Beep()
            MsgBox("Укажите норму нормативного правового акта.", MsgBoxStyle.Exclamation, Text)
            chk173_1_1.Focus()
        Else
            flagCheck = True
        End If

        Return flagCheck

    End Function

    '06.2020 Формируется массив наименований столбцов листа Excel
    Private Sub FillNameColumnsExcel()

        ' Fills the table only once. A UBound of 0 marks the unfilled state, and after the ReDim
        ' the upper bound is 256, so later calls skip the block. Index n holds the letters of
        ' sheet column n + 1: index 0 is A, 25 is Z, 26 is AA and 27 is AB. The letters end at IV,
        ' index 255, which is the 256th column.
        If UBound(aNameColumnsExcel) = 0 Then

            ReDim aNameColumnsExcel(0 To 256)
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
            aNameColumnsExcel(255) = "IV"

        End If

    End Sub


    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Closes the form directly, without a confirmation prompt.
        Me.Close()
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        ' Hands the client combo to ELSANOR.REFRESH.FindInCmb with True flags and the "RESIDENT"
        ' key; the group and cmbPS search buttons call it with False flags and an empty key.
        ELSANOR.REFRESH.FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        ' Key code 13 is Enter. Marking it handled and calling SelectNextControl forward over tab
        ' stops, including nested controls and wrapping at the end, makes Enter act like Tab. The
        ' other KeyDown handlers repeat this pattern.
        If e.KeyCode = 13 Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Restores defaults: both period bounds become unselected (index -1), the three list filters
    ''' return to their first entry, and every check box is set to checked.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        cmbMonth_С.SelectedIndex = -1
        cmbYear_С.SelectedIndex = -1
        cmbMonth_PO.SelectedIndex = -1
        cmbYear_PO.SelectedIndex = -1
        ' The group is reset first. If its index changes, SelectedIndexChanged runs FillResidents,
        ' so the client list is rebuilt before the client index is set.
        cmbGroups.SelectedIndex = 0
        ' Setting the index raises cmbResidents_SelectedIndexChanged only when the value actually
        ' changes. That handler then rebuilds cmbPS with only the placeholder.
        cmbResidents.SelectedIndex = 0
        cmbPS.SelectedIndex = 0
        chkMinusSaldo.Checked = True
        chk173_1_1.Checked = True   '01.2024
        chk173_1_2.Checked = True   '01.2024
        chkVSend.Checked = True
        chkVNotSend.Checked = True
        chkVNotDef.Checked = True
    End Sub

    Private Sub cmbMonth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbMonth_С.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbYear_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbYear_С.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbGroups_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbGroups.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGroups.SelectedIndexChanged
        ' Every group change rebuilds the client list and, through the client selection, the cmbPS
        ' list as well.
        FillResidents()
    End Sub

    ''' <summary>
    ''' Rebuilds the client list for the selected group. Item 0 of each combo is the "&lt; все &gt;"
    ''' placeholder, so combo index i maps to data-set row i - 1.
    ''' </summary>
    Private Sub FillResidents()
        ' -1 is passed to Read_Residents when the placeholder (index 0) is selected or nothing is
        ' selected (index -1).
        Dim GROUP_ID As Integer = -1
        If cmbGroups.SelectedIndex > 0 Then
            ' Example: SelectedIndex 3 reads GROUP_ID from row 2 of the first table in DS_Groups.
            GROUP_ID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID")
        End If
        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")
        ' DS_Residents is emptied before Read_Residents refills it;
        ' cmbResidents_SelectedIndexChanged later reads its rows by combo index - 1.
        DS_Residents.Clear()
        ' A True result from Read_Residents empties the list, placeholder included, and disables
        ' search. A False result keeps the list, selects the placeholder and enables search.
        If VK.Read_Residents(cmbResidents, DS_Residents, True, GROUP_ID) Then
            cmbResidents.Items.Clear()
            btnFindResident.Enabled = False
        Else
            ' After Items.Clear the index was -1, so this assignment raises SelectedIndexChanged,
            ' and that handler resets cmbPS.
            cmbResidents.SelectedIndex = 0
            btnFindResident.Enabled = True
        End If
    End Sub

    Private Sub btnFindG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindG.Click
        ' Same search helper as for clients, but with False flags and no key.
        ELSANOR.REFRESH.FindInCmb(cmbGroups, False, False, "", Nothing)
    End Sub

    Private Sub cmbPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub chk173_1_1_KeyDown(sender As Object, e As KeyEventArgs) Handles chk173_1_1.KeyDown
        ' Keys.Enter is the same key as code 13 in the other handlers.
        If e.KeyCode() = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub chk173_1_2_KeyDown(sender As Object, e As KeyEventArgs) Handles chk173_1_2.KeyDown
        If e.KeyCode() = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub


    ''' <summary>
    ''' On Enter, moves focus straight to the start month instead of to the next tab stop.
    ''' </summary>
    Private Sub ChkAllBanks_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = 13 Then
            e.Handled = True
            cmbMonth_С.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the cmbPS list for the chosen client. Its search button is enabled only when the
    ''' list holds more than the placeholder.
    ''' </summary>
    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged
        Dim FILL_SUCCEED As Integer
        ' Index 0 is the placeholder and -1 means nothing is selected; both fall to the else
        ' branch, which leaves only "< все >".
        If cmbResidents.SelectedIndex > 0 Then
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0

            ' The row index is the combo index - 1; for example, combo index 4 reads row 3 of
            ' DS_Residents. Only a positive RESIDENT_ID leads to a read.
            If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) > 0 Then
                ' Requests entries of type "1" for this client into cmbPS and DS_PS; a return
                ' value of 0 is treated as success.
                FILL_SUCCEED = VK.Read_PS_By_Resident_by_Type(cmbPS, Convert.ToInt32(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")), DS_PS, "1")
            Else
                ' A non-positive id empties the list, placeholder included, and leaves before the
                ' search-button update below.
                cmbPS.Items.Clear()
                Exit Sub
            End If

            If FILL_SUCCEED = 0 Then
                cmbPS.SelectedIndex = 0
            Else
                ' Any non-zero result empties the list, placeholder included, so Count drops to 0
                ' and search is disabled below.
                cmbPS.Items.Clear()
            End If

        Else
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0
        End If
        ' Count > 1 means at least one real entry exists beyond "< все >", so there is something
        ' to search.
        If cmbPS.Items.Count > 1 Then
            btnFindPS.Enabled = True
        Else
            btnFindPS.Enabled = False
        End If
    End Sub

    Private Sub btnFindPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPS.Click
        ' Same search helper as for groups, applied to the cmbPS list.
        ELSANOR.REFRESH.FindInCmb(cmbPS, False, False, "", Nothing)
    End Sub

    Private Sub chkMinusSaldo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkMinusSaldo.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbMonth_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbMonth_PO.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbYear_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbYear_PO.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub chkVSend_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkVSend.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub chkVNotSend_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkVNotSend.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub chkVNotDef_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkVNotDef.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

#End Region

End Class
