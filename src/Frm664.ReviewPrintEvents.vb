Imports BCCAS.ControlKDP_v01
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient

Partial Public Class Frm664
    Inherits System.Windows.Forms.Form

    '
    '
    Private Sub ReviewMonthOtchet664_6()

        ' Ret_Code starts at 999, a non-zero value, so nothing counts as "report not formed" until
        ' the procedure has actually answered.
        Dim selCMD As New SqlCommand
        Dim Ret_Code As Integer = 999, sPeriod As String = ""

        ' Zero-pads the 1-based month index: SelectedIndex 2 gives "03" and 10 gives "11". With no
        ' selection the index is -1, which gives "00".
        sMonth = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
        sYear = cmbYear.Text.Trim

        'инициализация переменных
        Select Case sMonth.Trim
            ' sPeriod is the month name used only in messages and the viewer caption. "00" matches
            ' no case, so sPeriod stays empty.
            Case "01"
                sPeriod = "январь"
            Case "02"
                sPeriod = "февраль"
            Case "03"
                sPeriod = "март"
            Case "04"
                sPeriod = "апрель"
            Case "05"
                sPeriod = "май"
            Case "06"
                sPeriod = "июнь"
            Case "07"
                sPeriod = "июль"
            Case "08"
                sPeriod = "август"
            Case "09"
                sPeriod = "сентябрь"
            Case "10"
                sPeriod = "октябрь"
            Case "11"
                sPeriod = "ноябрь"
            Case "12"
                sPeriod = "декабрь"
        End Select

        'проверяем наличие проверки отчетных данных
        Try
            With selCMD
                .Connection = gConString

                ' Bank ID and user UID are written into the command text, while year, month and
                ' decade go in as parameters. The single scalar result is read as the return code.
                .CommandText = " EXECUTE F664_4_CHECK_REPORT " & _
                               " @BANK_ID = " & gBANK_ID & "," & _
                               " @UID     = " & BCCAS.Current.User.UID & "," & _
                               " @YEAR    = @YEAR," & _
                               " @MONTH   = @MONTH," & _
                               " @N_DEC    = @N_DEC," & _
                               " @RC      = 0"
                .Parameters.AddWithValue("@YEAR", Trim$(sYear))
                .Parameters.AddWithValue("@MONTH", Trim$(sMonth))
                ' An empty decade combo sends DBNull, which asks the procedure about the whole
                ' month rather than one decade.
                .Parameters.AddWithValue("@N_DEC", IIf(cmbDec.Text.Trim.Length > 0, cmbDec.Text.Trim, DBNull.Value))

                .CommandTimeout = gCommandTimeout
                .Connection.Open()
                Ret_Code = .ExecuteScalar
            End With
            ' A return code of 0 means the report for this period has not been formed yet, so the
            ' user is only told to form it and no viewer opens.
            If Ret_Code = 0 Then
                Dim sDec As String = ""
                If cmbDec.Text.Trim.Length > 0 Then
                    ' Adds the decade number to the message only when one is chosen, e.g. "... за
                    ' март 2020 г. декада № 2."
                    sDec = " декада № " & cmbDec.Text.Trim & "."
                End If
                StatusBarPanel1.Text = ""
                Beep()
                MsgBox("Сначала необходимо выполнить формирование отчёта за " & sPeriod & " " & sYear.Trim & " г." & sDec, MsgBoxStyle.Information, Me.Text)
            Else
                ' These shared values are set before the viewer is created, so the viewer and its
                ' print routine can read the period and the empty-report flag.
                MonthForRep = sMonth.Trim
                YearForRep = sYear.Trim
                ' Code 20 sets the flag to "0" and any other non-zero code clears it. Either way
                ' the report is still shown.
                If Ret_Code = 20 Then
                    PrizNullOtchetForRep = "0"
                Else
                    PrizNullOtchetForRep = ""
                End If

                Dim frmRV As New FrmReportViewer
                frmRV.Text = "Отчёт по форме 0409664 за " & sPeriod & " " & sYear.Trim & " г."
                frmRV.Show()
                ' The viewer gets the first day of the chosen month as dd.MM.yyyy, e.g.
                ' "01.03.2020" for March 2020, plus the trimmed decade text, which may be empty.
                FrmReportViewer.Print_MOTCH664("01." & sMonth & "." & sYear, cmbDec.Text.Trim)
            End If
        Catch ex As Exception
            StatusBarPanel1.Text = ""
            MsgError("Ошибка просмотра формы №0409664 за " & sPeriod & " " & sYear.Trim & " г." & Chr(13) & Chr(10) & ex.ToString, Me.Text)
        Finally
            ' The connection is closed in Finally, so it is released whether the check succeeded,
            ' showed a message or threw.
            selCMD.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Period variant of the view check: it uses the start and end dates from tbD_BEG and tbD_END
    ''' instead of month, year and decade, and otherwise follows the same steps as
    ''' ReviewMonthOtchet664_6.
    ''' </summary>
    Private Sub ReviewMonthOtchet664_282022()

        Dim selCMD As New SqlCommand
        Dim Ret_Code As Integer = 999

        'проверяем наличие проверки отчетных данных
        Try
            With selCMD
                .Connection = gConString

                ' Both dates pass through FormatDateForSQL and go straight into the command text.
                ' No parameters are added to this command.
                .CommandText = " EXECUTE F664_4_PERIOD_CHECK_REPORT " & _
                               " @BANK_ID = " & gBANK_ID & "," & _
                               " @UID     = " & BCCAS.Current.User.UID & "," & _
                               " @D_BEG   = " & FormatDateForSQL(tbD_BEG.Text.Trim) & ", " & _
                               " @D_END   = " & FormatDateForSQL(tbD_END.Text.Trim) & ", " & _
                               " @RC      = 0"
                .CommandTimeout = gCommandTimeout
                .Connection.Open()
                Ret_Code = .ExecuteScalar
            End With
            If Ret_Code = 0 Then
                StatusBarPanel1.Text = ""
                Beep()
                MsgBox("Сначала необходимо выполнить формирование отчёта за период " & tbD_BEG.Text.Trim & " - " & tbD_END.Text.Trim, MsgBoxStyle.Information, Me.Text)
            Else
                ' sMonth and sYear are not recomputed here, so they carry whatever the last month
                ' or year handler stored.
                MonthForRep = sMonth.Trim
                YearForRep = sYear.Trim
                If Ret_Code = 20 Then
                    PrizNullOtchetForRep = "0"
                Else
                    PrizNullOtchetForRep = ""
                End If

                Dim frmRV As New FrmReportViewer
                frmRV.Text = "Отчёт по форме 0409664 за период " & tbD_BEG.Text.Trim & " - " & tbD_END.Text.Trim
                frmRV.Show()
                ' The viewer receives the raw trimmed date strings from the two period text boxes.
                FrmReportViewer.Print_MOTCH664_282022(tbD_BEG.Text.Trim, tbD_END.Text.Trim)
            End If
        Catch ex As Exception
            StatusBarPanel1.Text = ""
            MsgError("Ошибка просмотра формы №0409664 за период " & tbD_BEG.Text.Trim & " - " & tbD_END.Text.Trim & Chr(13) & Chr(10) & ex.ToString, Me.Text)
        Finally
            selCMD.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Period mode views only after CheckPeriod returns True. Month and decade modes both go to
    ''' ReviewMonthOtchet664_6, which tells them apart by whether cmbDec has text.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        'просмотр
        If rbtnPeriod.Checked Then
            If CheckPeriod() Then
                ReviewMonthOtchet664_282022()
            End If
        Else
            ReviewMonthOtchet664_6()
        End If

    End Sub

    Private Sub btnViewTelex_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewTelex.Click

        ' Opens the send-to-CB viewer modally, with Tag set to "Frm664" before it is shown.
        Dim frmVSC664 As New FrmViewSendToCB
        frmVSC664.Tag = "Frm664"
        frmVSC664.ShowDialog()

    End Sub

    ' Делает доступной или нет кнопку "Декада" (доступна начиная с июля 2015)
    Private Sub Dec_Enabled()

        ' Recomputes sMonth and sYear from the combos, so it does not depend on which handler ran
        ' before it.
        sMonth = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
        sYear = cmbYear.Text.Trim

        ' Months before July 2015 turn decade mode off and force month mode. For example,
        ' "01.06.2015" compares below "01.07.2015", so the decade button is unchecked and
        ' disabled.
        If FormatDateForEqual("01." & sMonth & "." & sYear) < FormatDateForEqual("01.07.2015") Then
            rbtnDec.Checked = False
            rbtnDec.Enabled = False
            rbtnMon.Checked = True
        Else
            ' From July 2015 on, the decade button is only re-enabled. Its checked state is left
            ' as the user set it.
            rbtnDec.Enabled = True
        End If

    End Sub

    ' Месяц
    Private Sub cmbMonth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMonth.SelectedIndexChanged
        ' The file name is rebuilt before Dec_Enabled. If Dec_Enabled then switches rbtnMon on,
        ' rbtnMon_CheckedChanged fires and rebuilds the name again, this time for month mode.
        sMonth = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))

        Make_Report_FileName()

        Dec_Enabled()

    End Sub

    ''' <summary>
    ''' Enter (key code 13) moves focus to the next control in tab order, wrapping around, instead
    ''' of acting on the combo. The same pattern repeats in the KeyDown handlers below.
    ''' </summary>
    Private Sub cmbMonth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbMonth.KeyDown
        'Если нажали Enter
        If e.KeyCode = 13 Then
            'указали , что клавишу обработали
            e.Handled = True
            'Передаем фокус другому контролу
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbMonth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbMonth.KeyPress
        ' Swallows the carriage-return character from the same Enter press, so only the KeyDown
        ' focus move acts on it.
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub BtnFolderBrowser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click

        ' Disposing the dialog right after it closes raises FolderBrowserDialog_Disposed, and that
        ' handler copies the chosen path into tbPath.
        FolderBrowserDialog.ShowDialog()
        FolderBrowserDialog.Dispose()

    End Sub

    Private Sub FolderBrowserDialog_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles FolderBrowserDialog.Disposed

        ' Runs on disposal. An empty path leaves tbPath unchanged. Clearing SelectedPath
        ' afterwards stops a later empty choice from reusing the old folder.
        If FolderBrowserDialog.SelectedPath.Trim.Length > 0 Then
            tbPath.Text = FolderBrowserDialog.SelectedPath
            FolderBrowserDialog.SelectedPath = ""
        End If

    End Sub

    Private Sub cmbYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbYear.SelectedIndexChanged
        sMonth = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))

        Make_Report_FileName()

        Dec_Enabled()

        ' CInt needs numeric year text; text that cannot convert raises an exception here. The XML
        ' checkbox is unchecked and disabled for years before 2019, e.g. 2018.
        If CInt(cmbYear.Text) < 2019 Then
            chkXML_CB.Checked = False
            chkXML_CB.Enabled = False
        Else
            chkXML_CB.Enabled = True
        End If

    End Sub

    Private Sub cmbYear_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbYear.KeyDown
        'Если нажали Enter
        If e.KeyCode = 13 Then
            'указали , что клавишу обработали
            e.Handled = True
            'Передаем фокус другому контролу
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbFIO_BOSS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIO_BOSS.KeyDown
        'Если нажали Enter
        If e.KeyCode = 13 Then
            'указали , что клавишу обработали
            e.Handled = True
            'Передаем фокус другому контролу
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbFIO_ISPOLNITEL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIO_ISPOLNITEL.KeyDown
        'Если нажали Enter
        If e.KeyCode = 13 Then
            'указали , что клавишу обработали
            e.Handled = True
            'Передаем фокус другому контролу
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbTELEFON_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbTELEFON.KeyDown
        'Если нажали Enter
        If e.KeyCode = 13 Then
            'указали , что клавишу обработали
            e.Handled = True
            'Передаем фокус другому контролу
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbDATA_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATA.EnabledChanged
        btnMonth_DATA.Enabled = tbDATA.Enabled
    End Sub

    Private Sub tbDATA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATA.KeyDown
        'Если нажали Enter
        If e.KeyCode = 13 Then
            'указали , что клавишу обработали
            e.Handled = True
            'Передаем фокус другому контролу
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter in the e-mail box sends focus back to cmbMonth instead of the next control, which
    ''' closes the entry loop.
    ''' </summary>
    Private Sub tbE_MAIL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbE_MAIL.KeyDown
        'Если нажали Enter
        If e.KeyCode = 13 Then
            'указали , что клавишу обработали
            e.Handled = True
            'Передаем фокус другому контролу
            cmbMonth.Focus()
        End If
    End Sub

    ''' <summary>
    ''' FiltrInputDate runs on every text change and FormatInputDate runs once focus leaves, so the
    ''' date box is checked while typing and again on exit.
    ''' </summary>
    Private Sub tbDATA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATA.TextChanged
        FiltrInputDate(tbDATA)
    End Sub

    Private Sub tbDATA_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATA.LostFocus
        FormatInputDate(tbDATA, True)
    End Sub

    Private Sub FBDToExport_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles FBDToExport.Disposed

        ' Same disposal pattern as the other folder dialog. Here the chosen folder becomes the
        ' full path of the .SAV export file.
        If FBDToExport.SelectedPath.Trim.Length > 0 Then
            sPathToExportFile = FBDToExport.SelectedPath
            ' Adds a backslash only when the folder lacks one. Characters 1-4 and 6-9 of
            ' gBankRegNumber form the name, skipping the fifth. For example, "C:\Out" with
            ' "1234/5678" gives "C:\Out\12345678.SAV", and "C:\" gives "C:\12345678.SAV".
            If sPathToExportFile.Trim.Substring(sPathToExportFile.Trim.Length - 1, 1) = "\" Then
                sPathToExportFile &= Mid(gBankRegNumber, 1, 4) & Mid(gBankRegNumber, 6, 4) & ".SAV"
            Else
                sPathToExportFile &= "\" & Mid(gBankRegNumber, 1, 4) & Mid(gBankRegNumber, 6, 4) & ".SAV"
            End If

            FBDToExport.SelectedPath = ""
        Else
            ' With no folder chosen, the export path is cleared so no stale path remains, and the
            ' user is told.
            StatusBarPanel1.Text = ""
            sPathToExportFile = ""

            MsgBox("Не выбран путь к каталогу с файлом экспорта очета.", MsgBoxStyle.Information, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Encodes the day of gBaseDate as one character: days 1-9 stay digits and days 10-31 map in
    ''' order to letters "a" to "v". For example, day 15 gives "f" and day 31 gives "v".
    ''' Make_Report_FileName uses this character in the electronic file name.
    ''' </summary>
    Private Function Convert_Day_F664() As String

        Convert_Day_F664 = ""

        Select Case gBaseDate.Day
            Case 1 To 9
                Convert_Day_F664 = gBaseDate.Day.ToString
            Case 10
                Convert_Day_F664 = "a"
            Case 11
                Convert_Day_F664 = "b"
            Case 12
                Convert_Day_F664 = "c"
            Case 13
                Convert_Day_F664 = "d"
            Case 14
                Convert_Day_F664 = "e"
            Case 15
                Convert_Day_F664 = "f"
            Case 16
                Convert_Day_F664 = "g"
            Case 17
                Convert_Day_F664 = "h"
            Case 18
                Convert_Day_F664 = "i"
            Case 19
                Convert_Day_F664 = "j"
            Case 20
                Convert_Day_F664 = "k"
            Case 21
                Convert_Day_F664 = "l"
            Case 22
                Convert_Day_F664 = "m"
            Case 23
                Convert_Day_F664 = "n"
            Case 24
                Convert_Day_F664 = "o"
            Case 25
                Convert_Day_F664 = "p"
            Case 26
                Convert_Day_F664 = "q"
            Case 27
                Convert_Day_F664 = "r"
            Case 28
                Convert_Day_F664 = "s"
            Case 29
                Convert_Day_F664 = "t"
            Case 30
                Convert_Day_F664 = "u"
            Case 31
                Convert_Day_F664 = "v"
            ' Only reached if Day falls outside 1-31. DateTime.Day never does, so in practice this
            ' case yields nothing.
            Case Else
                Convert_Day_F664 = "?"
        End Select
    End Function

    ''' <summary>
    ''' Builds the electronic file name in tbFileNameES from the mode, gBaseDate's day code and the
    ''' two three-character IDs, then calls MakeXMLFileName.
    ''' </summary>
    Private Sub Make_Report_FileName()

        Dim sTypeF664 As String = ""

        sMonth = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
        sYear = cmbYear.Text.Trim

        ' Periods from July 2015 on use the coded name. Earlier periods use the older name built
        ' from the bank registration number.
        If FormatDateForEqual("01." & sMonth & "." & sYear) >= FormatDateForEqual("01.07.2015") Then
            ' Needs a selected mode and both IDs exactly three characters long. Otherwise the name
            ' is blanked.
            If (rbtnMon.Checked Or rbtnDec.Checked Or rbtnPeriod.Checked) And tbID_OTPRAVITEL.Text.Trim.Length = 3 And tbID_POLUCHATEL.Text.Trim.Length = 3 Then
                ' Later checks override earlier ones, so the prefix follows whichever radio button
                ' is checked: "pk" for month, "pl" for decade, "pv" for period.
                If rbtnMon.Checked Then sTypeF664 = "pk"
                If rbtnDec.Checked Then sTypeF664 = "pl"
                If rbtnPeriod.Checked Then sTypeF664 = "pv"
                ' Example: month mode, gBaseDate on the 15th, sender "123" and receiver "456" give
                ' "pk" + "f" + "01" + "123" + "." + "456" = "pkf01123.456".
                tbFileNameES.Text = sTypeF664 & Convert_Day_F664() & "01" & tbID_OTPRAVITEL.Text.Trim & "." & tbID_POLUCHATEL.Text.Trim
            Else
                tbFileNameES.Text = ""
            End If
        Else
            ' Example: gBankRegNumber "1234/5678" in March gives "12345678.o03". A registration
            ' number shorter than 9 characters makes Substring throw.
            tbFileNameES.Text = gBankRegNumber.Substring(0, 4) & gBankRegNumber.Substring(5, 4) & ".o" & sMonth.Trim
        End If

        ' The XML file name is refreshed every time, including when the electronic name was
        ' blanked.
        MakeXMLFileName()
    End Sub

    ''' <summary>
    ''' Returns the date the report is made on, as dd.MM.yyyy: the first day of the next month for
    ''' month mode or decade 3, and the 11th or 21st of the month for decades 1 and 2.
    ''' </summary>
    Private Function GetOtchetDate() As String
        sMonth = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
        sYear = cmbYear.Text.Trim

        ' Example: March 2020 in month mode gives "01.04.2020". December 2020 rolls over to
        ' "01.01.2021".
        If rbtnMon.Checked Or cmbDec.Text.Trim = "3" Then
            If sMonth = "12" Then
                GetOtchetDate = "01.01." & (CInt(sYear) + 1).ToString
            Else
                GetOtchetDate = "01." & (CInt(sMonth) + 1).ToString.PadLeft(2, "0"c) & "." & sYear
            End If
        Else
            If cmbDec.Text.Trim = "1" Then
                GetOtchetDate = "11." & sMonth & "." & sYear
            ElseIf cmbDec.Text.Trim = "2" Then
                GetOtchetDate = "21." & sMonth & "." & sYear
            Else
                ' Decade mode without a decade of 1 or 2 returns an empty string, so callers must
                ' expect that.
                GetOtchetDate = ""
            End If
        End If
    End Function

    Private Sub cmbFIO_ISPOLNITEL_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFIO_ISPOLNITEL.SelectedIndexChanged

        Dim row As Integer

        ' Both fields are cleared first, so a DBNull value or no selection leaves them blank
        ' rather than showing the previous person's details.
        tbDOL_ISPOLNITEL.Text = ""
        tbTELEFON.Text = ""

        'показываем должность исполнителя
        row = cmbFIO_ISPOLNITEL.SelectedIndex

        ' Relies on the combo items being in the same order as the rows of
        ' DS_FIO_ISPOLNITEL.Tables(0). An index of -1 (no selection) skips the lookup.
        If row >= 0 Then
            If Not IsDBNull(DS_FIO_ISPOLNITEL.Tables(0).Rows(row).Item("DOL")) Then
                tbDOL_ISPOLNITEL.Text = DS_FIO_ISPOLNITEL.Tables(0).Rows(row).Item("DOL").ToString.Trim
            End If
            If Not IsDBNull(DS_FIO_ISPOLNITEL.Tables(0).Rows(row).Item("TEL")) Then
                tbTELEFON.Text = DS_FIO_ISPOLNITEL.Tables(0).Rows(row).Item("TEL").ToString.Trim
            End If
        End If


    End Sub

    Private Sub btnCalcDop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCalcDop.Click
        Dim frmCalcDop As New Frm664CalcAmountPrevMonth()
        frmCalcDop.ShowDialog()
    End Sub

    Private Sub btnMonth_DATA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATA.Click

        Dim frmMonth As FrmMonth
        Dim Date_ As String = tbDATA.Text.Trim

        frmMonth = New FrmMonth(Date_, False)
        frmMonth.ShowDialog()

        ' Keeps the current date when FrmMonth returns an empty sDate, so closing the picker
        ' without a choice changes nothing.
        tbDATA.Text = IIf(frmMonth.sDate.Trim.Length > 0, frmMonth.sDate.Trim, tbDATA.Text)

    End Sub

    Private Sub rbtnMon_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbtnMon.KeyDown
        'Если нажали Enter
        If e.KeyCode = 13 Then
            'указали , что клавишу обработали
            e.Handled = True
            'Передаем фокус другому контролу
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub rbtnDec_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbtnDec.KeyDown
        'Если нажали Enter
        If e.KeyCode = 13 Then
            'указали , что клавишу обработали
            e.Handled = True
            'Передаем фокус другому контролу
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Fires both when month mode is checked and when it is unchecked, so it also runs when
    ''' switching to decade or period mode.
    ''' </summary>
    Private Sub rbtnMon_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnMon.CheckedChanged
        DefButton()
        'присвоение имени файла отчета
        Make_Report_FileName()
    End Sub

    Private Sub tbID_POLUCHATEL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbID_POLUCHATEL.TextChanged
        ' Only an ID of exactly three characters rebuilds the name. Other lengths leave the
        ' previous file name until another handler calls Make_Report_FileName.
        If tbID_POLUCHATEL.Text.Trim.Length = 3 Then
            'присвоение имени файла отчета
            Make_Report_FileName()
        End If
    End Sub

    Private Sub tbID_OTPRAVITEL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbID_OTPRAVITEL.TextChanged
        If tbID_OTPRAVITEL.Text.Trim.Length = 3 Then
            'присвоение имени файла отчета
            Make_Report_FileName()
        End If
    End Sub

    Private Sub tbDOL_BOSS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDOL_BOSS.TextChanged

    End Sub

    'Подбираем должность руководителя
    Private Sub cmbFIO_BOSS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFIO_BOSS.SelectedIndexChanged

        Dim row As Integer

        tbDOL_BOSS.Text = ""

        'показываем должность руководителя
        row = cmbFIO_BOSS.SelectedIndex

        If row >= 0 Then
            ' Like the performer lookup, this depends on the combo order matching the rows of
            ' DS_FIO_BOSS.Tables(0).
            If Not IsDBNull(DS_FIO_BOSS.Tables(0).Rows(row).Item("DOL")) Then
                tbDOL_BOSS.Text = DS_FIO_BOSS.Tables(0).Rows(row).Item("DOL").ToString.Trim
            End If
        End If

    End Sub

    Private Sub cmbFIO_ACC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFIO_ACC.SelectedIndexChanged

        Dim row As Integer

        tbDOL_ACC.Text = ""

        'показываем должность бухгалтера
        row = cmbFIO_ACC.SelectedIndex

        If row >= 0 Then
            ' The row index in DS_FIO_ACC.Tables(0) must match the combo index for the right
            ' accountant's position to show.
            If Not IsDBNull(DS_FIO_ACC.Tables(0).Rows(row).Item("DOL")) Then
                tbDOL_ACC.Text = DS_FIO_ACC.Tables(0).Rows(row).Item("DOL").ToString.Trim
            End If
        End If
    End Sub

    '*********************************************************************************
    '*
    '* Расчет I раздела отчета №0409664
    '*
    '* Входные параметры:
    '*		gBANK_ID - ИД рег. номера банка
    '*      myYear   - год формируемого отчета
    '*      myMonth  - месяц формируемого отчета
    '*      FixDate  - не предаем - пустая строка или NULL
    '*                 1 - техническая настройка
    '*                (дата на которую формируем отчет)
    '*      N_DEC    - номер декады или пустая строка
    '*                 если надо сформировать отчет за месяц
    '*
    '* Выходные параметры:
    '*      True  - если процедура отработала нормально;
    '*      False - если процедура вернула код ошибки или произошла ошибка
    '*
    '**********************************************************************************
    Public Shared Function FillF664_4_R1(ByVal gBANK_ID As String, ByVal myYear As String, ByVal myMonth As String, ByVal FixDate As String, ByVal N_DEC As String _
                                         , Optional ByVal StatusBarPanel1 As StatusBarPanel = Nothing) As Boolean

        Dim selCMD As New SqlCommand
        Dim Ret_Code As Integer
        Dim MyFile_3_R1_Caption As String = "Отчёт по форме 0409664"

        ' The result starts as True. Only the listed error codes or an exception turn it False, so
        ' 0 and any unlisted code count as success.
        FillF664_4_R1 = True

        'выводим сообщение в стутусную строку
        If StatusBarPanel1 IsNot Nothing Then StatusBarPanel1.Text = "... Ждите. Выполняется расчет I раздела формы 0409664 ..."
        'выполняем сборку
        Try
            With selCMD
                .Connection = gConString
                ' The gBANK_ID parameter here hides the global of the same name. An empty FixDate
                ' is written into the text as NULL, any other FixDate is inserted as given, and an
                ' empty N_DEC becomes DBNull.
                .CommandText = " EXECUTE F664_4_CALC_R1 " & _
                               " @BANK_ID = @BANK_ID," & _
                               " @UID     = " & BCCAS.Current.User.UID & "," & _
                               " @YEAR    = @YEAR," & _
                               " @MONTH   = @MONTH," & _
                               " @DATE_FIX = " & IIf(FixDate.Trim.Length = 0, "NULL", FixDate) & "," & _
                               " @N_DEC    = @N_DEC," & _
                               " @RC      = 0"
                .Parameters.AddWithValue("@BANK_ID", gBANK_ID)
                .Parameters.AddWithValue("@YEAR", myYear.Trim)
                .Parameters.AddWithValue("@MONTH", myMonth.Trim)
                .Parameters.AddWithValue("@N_DEC", IIf(N_DEC.Trim.Length > 0, N_DEC.Trim, DBNull.Value))

                .CommandTimeout = gCommandTimeout
                .Connection.Open()
                Ret_Code = -999
                ' If() turns a null scalar into -999, so a procedure that returns no value is told
                ' apart from its own return codes.
                Ret_Code = If(.ExecuteScalar, -999)
            End With

            Select Case Ret_Code
                Case -999 'Не вернула код ошибки
                    MsgError("Процедура F664_4_CALC_R1 не вернула код возврата.", MyFile_3_R1_Caption)
                    FillF664_4_R1 = False
                Case 10 ' ошибка удаления информации из таблицы F664_3_R1
                    MsgError("Ошибка удаления информации из таблицы F664_3_R1.", MyFile_3_R1_Caption)
                    FillF664_4_R1 = False
                Case 15 ' ошибка удаления информации из таблицы F664_3_R1_TOTAL
                    MsgError("Ошибка удаления информации из таблицы F664_3_R1_TOTAL.", MyFile_3_R1_Caption)
                    FillF664_4_R1 = False
                Case 20 ' ошибка добавления строки в таблицу F664_3_R1
                    MsgError("Ошибка добавления строки в таблицу F664_3_R1.", MyFile_3_R1_Caption)
                    FillF664_4_R1 = False
                Case 25 ' ошибка добавления строки в таблицу F664_3_R1_TOTAL
                    MsgError("Ошибка добавления строки в таблицу F664_3_R1_TOTAL.", MyFile_3_R1_Caption)
                    FillF664_4_R1 = False
                Case 30 ' ошибка коррекции строки в таблице F664_TUNER
                    MsgError("Ошибка коррекции строки в таблице" & vbTab & "F664_TUNER.", MyFile_3_R1_Caption)
                    FillF664_4_R1 = False
                Case 40 ' ошибка добавления строки в таблицу F664_TUNER
                    MsgError("Ошибка добавления строки в таблицу F664_TUNER.", MyFile_3_R1_Caption)
                    FillF664_4_R1 = False
                Case 50 ' ошибка добавления строки в таблицу F664_3_R1_FIX
                    MsgError("Ошибка добавления строки в таблицу F664_3_R1_FIX.", MyFile_3_R1_Caption)
                    FillF664_4_R1 = False
                Case 60 ' ошибка добавления строки в таблицу F664_3_R1_TOTAL_FIX
                    MsgError("Ошибка добавления строки в таблицу F664_3_R1_TOTAL_FIX.", MyFile_3_R1_Caption)
                    FillF664_4_R1 = False
                Case 70 ' ошибка удаления информации из таблицы F664_3_R1_FIX
                    MsgError("Ошибка удаления информации из таблицы F664_3_R1_FIX.", MyFile_3_R1_Caption)
                    FillF664_4_R1 = False
                Case 80 ' ошибка удаления информации из таблицы F664_3_R1_TOTAL_FIX
                    MsgError("Ошибка удаления информации из таблицы F664_3_R1_TOTAL_FIX.", MyFile_3_R1_Caption)
                    FillF664_4_R1 = False
            End Select

        Catch ex As Exception
            MsgError("Ошибка при выполнении расчета I раздела формы №0409664." & Chr(13) & Chr(10) & ex.ToString, MyFile_3_R1_Caption)
            FillF664_4_R1 = False
        Finally
            ' The status text is cleared and the connection closed in Finally, after success, a
            ' reported error code or an exception alike.
            If StatusBarPanel1 IsNot Nothing Then StatusBarPanel1.Text = ""
            selCMD.Connection.Close()
        End Try
    End Function
End Class
