' Validates the report settings, builds the form 0409665 report and saves the signer details for
' the next session. btnMakeReport_Click runs check() first and stops if it fails. It then runs
' FillF665_R1, R2, R3 and FillF665_PRINT in that order, followed by whichever outputs are ticked:
' xml, print form, KLIKO and PTK PSD. Each output checkbox enables or disables the controls it
' needs, and those are the same controls that check() validates. ReadReportInfo and SaveReportInfo
' read and write the same ini keys, each prefixed with the current bank ID, and SaveReportInfo
' also records the head and the executor through a stored procedure.
Imports BCCAS
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class Frm665_2018
    Inherits System.Windows.Forms.Form

#Region "Проверка наличия заполненной введённой аналитики. Работа с Actitems"
    ' Проверка наличия заполненной введённой аналитики
    Private Function check() As Boolean
        ' ctl holds the control currently being validated. It is set before each throw so that the
        ' Catch block can select that control's text for the user to correct.
        Dim ctl As Control = Nothing
        Try
            ' The xml folder and the territorial code are only required when xml output is ticked.
            ' When it is not ticked their controls are disabled and are not checked here.
            If chkCreateXml.Checked Then
                ctl = tbXmlFilePath
                ' The trimmed text is written back into the box, so the later steps and
                ' SaveReportInfo see the value without surrounding spaces.
                tbXmlFilePath.Text = tbXmlFilePath.Text.Trim
                If tbXmlFilePath.Text.Length = 0 Then Throw New Exception("Укажите каталог для xml файлов с отчётами.")
                If Not Directory.Exists(tbXmlFilePath.Text) Then Throw New Exception("Указан несуществующий каталог для xml файлов с отчётами.")

                ctl = cmbTUCode
                cmbTUCode.Text = cmbTUCode.Text.Trim
                If cmbTUCode.Text.Length = 0 Then Throw New Exception("Укажите код ТУ Банка России.")
                ' The code is trimmed first, so it must be exactly two characters and must also
                ' convert to Int32. For example, "45" passes, "4a" fails the conversion and
                ' produces the generic message, and " 7" becomes "7" and fails the length test.
                If cmbTUCode.Text.Length <> 2 Then Throw New Exception("Код ТУ Банка России должен состоять из двух символов.")
                Try
                    Dim i As Integer = Convert.ToInt32(cmbTUCode.Text)
                Catch ex As Exception
                    Throw New Exception("Некорректное значение кода ТУ Банка России.")
                End Try
            End If

            If chkCreatePrintForm.Checked Then
                ctl = tbPrintFilePath
                tbPrintFilePath.Text = tbPrintFilePath.Text.Trim
                If tbPrintFilePath.Text.Length = 0 Then Throw New Exception("Укажите каталог для файлов MS Word с отчётами.")
                If Not Directory.Exists(tbPrintFilePath.Text) Then Throw New Exception("Указан несуществующий каталог для файлов MS Word с отчётами.")
            End If

            ' The head, executor and signing-date fields are checked whatever outputs are ticked.
            ' Only their trimmed length is tested, and the text in the box is not replaced. The
            ' order of these blocks decides which missing field is reported first.
            If cmbH_FIO.Text.Trim.Length = 0 Then
                ctl = cmbH_FIO
                Throw New Exception("Укажите ФИО Руководителя.")
            End If

            If tbH_DOL.Text.Trim.Length = 0 Then
                ctl = tbH_DOL
                Throw New Exception("Укажите должность Руководителя.")
            End If

            If cmbE_FIO.Text.Trim.Length = 0 Then
                ctl = cmbE_FIO
                Throw New Exception("Укажите ФИО Исполнителя.")
            End If

            If tbE_DOL.Text.Trim.Length = 0 Then
                ctl = tbE_DOL
                Throw New Exception("Укажите должность Исполнителя.")
            End If

            If tbE_TEL.Text.Trim.Length = 0 Then
                ctl = tbE_TEL
                Throw New Exception("Укажите телефон Исполнителя.")
            End If

            If tbD_SIGN.Text.Trim.Length = 0 Then
                ctl = tbD_SIGN
                Throw New Exception("Укажите дату подписания.")
            End If

            ' The KLIKO folder follows the same rule as the xml and print folders: it must be
            ' non-blank and must exist, but only while its checkbox is ticked.
            If chkKLIKO.Checked Then
                ctl = tbKLIKOFilePath
                tbKLIKOFilePath.Text = tbKLIKOFilePath.Text.Trim
                If tbKLIKOFilePath.Text.Length = 0 Then Throw New Exception("Укажите каталог для файлов (экспорт в KLIKO).")
                If Not Directory.Exists(tbKLIKOFilePath.Text) Then Throw New Exception("Указан несуществующий каталог для файлов (экспорт в KLIKO).")
            End If

            If chkPTK_PCD.Checked Then
                ctl = tbPTK_PCDFilePath
                tbPTK_PCDFilePath.Text = tbPTK_PCDFilePath.Text.Trim
                If tbPTK_PCDFilePath.Text.Length = 0 Then Throw New Exception("Укажите каталог для файлов (экспорт в ПТК ПСД).")
                If Not Directory.Exists(tbPTK_PCDFilePath.Text) Then Throw New Exception("Указан несуществующий каталог для файлов (экспорт в ПТК ПСД).")
            End If
        Catch ex As Exception
            ' Every validation failure comes here as an exception. A warning is shown when the
            ' message is not empty, the offending control is selected, and False is returned so
            ' the caller does nothing.
            If Not String.IsNullOrEmpty(ex.Message) Then BCCAS.Message.Warning(ex.Message, Me.Text)
            If ctl IsNot Nothing Then SelectTextInControl(ctl)
            Return False
        End Try
        Return True
    End Function


#End Region

#Region "Кнопки панели инструментов"

    ' Формировать отчёт
    Private Sub btnMakeReport_Click(sender As Object, e As EventArgs) Handles btnMakeReport.Click
        ' If validation fails, no section is calculated and nothing is saved.
        If Not check() Then Exit Sub
        Dim Year As String = cmbYear.Text
        ' The month is the zero-based combo index plus one, padded to two digits. For example,
        ' index 2 gives "3", which becomes "03", and index 11 gives "12", which is left as it is.
        Dim Month As String = (Me.cmbMonth.SelectedIndex + 1).ToString
        Month = If((Month.Length < 2), "0" + Month, Month)
        Dim pathFile As String = ""
        Dim filesFullName As String = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            ' DoEvents lets the wait cursor appear before the long calculation starts.
            Application.DoEvents()

            lbInfo.Text = "Формирование отчёта ... Расчёт раздела 1"
            status.Refresh()
            ' Each Fill step returns a Boolean. A False result is turned into an exception, which
            ' skips all later steps and SaveReportInfo and ends in the error message shown by the
            ' Catch block.
            If Not FillF665_R1(Year, Month) Then Throw New Exception("Отчёт по форме 0409665 не сформирован.")

            lbInfo.Text = "Формирование отчёта ... Расчёт раздела 2"
            status.Refresh()
            If Not FillF665_R2(Year, Month) Then Throw New Exception("Отчёт по форме 0409665 не сформирован.")

            lbInfo.Text = "Формирование отчёта ... Расчёт раздела 3"
            status.Refresh()
            If Not FillF665_R3(Year, Month) Then Throw New Exception("Отчёт по форме 0409665 не сформирован.")

            lbInfo.Text = "Формирование отчёта ... Заполнение информацией дополнительных таблиц"
            status.Refresh()
            If Not FillF665_PRINT(Year, Month) Then Throw New Exception("Отчёт по форме 0409665 не сформирован.")

            If chkCreateXml.Checked Then
                lbInfo.Text = "Формирование отчёта ... Формирование xml файла"
                status.Refresh()
                ' An empty path adds nothing to the summary. filesFullName collects one paragraph
                ' for each file produced, and these are shown in the final message.
                pathFile = CreateXml(Year, Month)
                If pathFile.Length > 0 Then filesFullName += "Сформирован xml файл отчёта" + vbNewLine + pathFile + " ."
            End If

            If chkCreatePrintForm.Checked Then
                lbInfo.Text = "Формирование отчёта ... Формирование печатной формы"
                status.Refresh()
                ' The print form is called with 0 here, while the view button passes 1. Nothing is
                ' added to the summary for this output.
                Call PrintReport(Year, Month, 0)
            End If

            If chkKLIKO.Checked Then
                lbInfo.Text = "Формирование отчёта ... Экспорт информации в KLIKO"
                status.Refresh()
                pathFile = ExportToKLIKO(Year, Month)
                ' A blank line is inserted before this paragraph only if an earlier output has
                ' already added text, so the summary never starts with empty lines.
                If pathFile.Length > 0 Then filesFullName += (If(filesFullName.Length > 0, vbNewLine + vbNewLine, "")) + "Сформирован файл для загрузки информации в KLIKO" + vbNewLine + pathFile + " ."
            End If

            If chkPTK_PCD.Checked Then
                lbInfo.Text = "Формирование отчёта ... Экспорт информации в ПТК ПСД"
                status.Refresh()
                pathFile = ExportToPTK_PCD(Year, Month)
                If pathFile.Length > 0 Then filesFullName += (If(filesFullName.Length > 0, vbNewLine + vbNewLine, "")) + "Сформирован файл для загрузки информации в ПТК ПСД" + vbNewLine + pathFile + " ."
            End If

            ' Сохраняем информацию для следующей загрузки формы
            Call SaveReportInfo()

            ' The success message is built only after every selected step and SaveReportInfo have
            ' completed. The list of files is appended only when at least one path came back.
            BCCAS.Message.Information("Отчёт по форме 0409665 за " + cmbMonth.Text + " " + cmbYear.Text + " успешно сформирован." + (If(filesFullName.Length > 0, vbNewLine + vbNewLine + filesFullName, "")), "")
        Catch ex As Exception
            BCCAS.Message.Error(ex.Message, "")
        Finally
            Cursor.Current = Cursors.Default
            lbInfo.Text = ""
            status.Refresh()
        End Try
    End Sub

    ' Просмотреть отчёт
    Private Sub btnView_Click(sender As Object, e As EventArgs) Handles btnView.Click
        ' The month is formatted the same way as in btnMakeReport_Click, but check() is not
        ' called, so viewing needs no validation.
        Dim Month As String = (Me.cmbMonth.SelectedIndex + 1).ToString
        Month = If((Month.Length < 2), "0" + Month, Month)
        Call PrintReport(cmbYear.Text, Month, 1)
    End Sub

    ' Детализация расчёта
    Private Sub btnDetails_Click(sender As Object, e As EventArgs) Handles btnDetails.Click
        ' Opens the calculation details dialog modally. The dialog is given no data from this
        ' form.
        Dim form As New Frm665DetailsCalc
        form.ShowDialog()
    End Sub

#End Region

#Region "Создание печатной формы, xml, klikо файлов"

    Private Sub chkCreateXml_CheckedChanged(sender As Object, e As EventArgs) Handles chkCreateXml.CheckedChanged
        ' Unticking disables the xml folder and territorial controls and clears both combo
        ' selections. Ticking only re-enables them.
        If chkCreateXml.Checked Then
            Me.tbXmlFilePath.Enabled = True
            Me.btnfbdXml.Enabled = True
            Me.cmbTUCode.Enabled = True
            Me.cmbTUName.Enabled = True
        Else
            Me.tbXmlFilePath.Enabled = False
            Me.btnfbdXml.Enabled = False
            Me.cmbTUCode.Enabled = False : Me.cmbTUCode.SelectedIndex = -1
            Me.cmbTUName.Enabled = False : Me.cmbTUName.SelectedIndex = -1
        End If
    End Sub

    Private Sub btnfbdXml_Click(sender As Object, e As EventArgs) Handles btnfbdXml.Click
        Dim FolderBrowserDialogX As FolderBrowserDialog = Nothing
        FolderBrowserDialogX = New FolderBrowserDialog
        ' The dialog starts at the current folder only when that folder exists. Otherwise it opens
        ' at its default location, and the text is changed only when the user confirms.
        If Me.tbXmlFilePath.Text.Length > 0 AndAlso Directory.Exists(Me.tbXmlFilePath.Text) Then
            FolderBrowserDialogX.SelectedPath = Me.tbXmlFilePath.Text
        End If
        If FolderBrowserDialogX.ShowDialog = DialogResult.OK Then
            Me.tbXmlFilePath.Text = FolderBrowserDialogX.SelectedPath
        End If
        FolderBrowserDialogX.Dispose()
    End Sub

    Private Sub chkCreatePrintForm_CheckedChanged(sender As Object, e As EventArgs) Handles chkCreatePrintForm.CheckedChanged
        If chkCreatePrintForm.Checked Then
            Me.tbPrintFilePath.Enabled = True
            Me.btnfbdPrint.Enabled = True
        Else
            Me.tbPrintFilePath.Enabled = False
            Me.btnfbdPrint.Enabled = False
        End If
    End Sub

    Private Sub BtnFolderBrowser_Click(sender As Object, e As EventArgs) Handles btnfbdPrint.Click
        Dim FolderBrowserDialogX As FolderBrowserDialog = Nothing
        FolderBrowserDialogX = New FolderBrowserDialog
        If Me.tbPrintFilePath.Text.Length > 0 AndAlso Directory.Exists(Me.tbPrintFilePath.Text) Then
            FolderBrowserDialogX.SelectedPath = Me.tbPrintFilePath.Text
        End If
        If FolderBrowserDialogX.ShowDialog = DialogResult.OK Then
            Me.tbPrintFilePath.Text = FolderBrowserDialogX.SelectedPath
        End If
        FolderBrowserDialogX.Dispose()
    End Sub

#End Region

#Region "Руководитель/Исполнитель/D_SIGN"

    Private Sub tbD_SIGN_LostFocus(sender As Object, e As EventArgs) Handles tbD_SIGN.LostFocus
        ' Formatting of the date text on leaving the box, and filtering of it while typing, are
        ' left to the Common helpers.
        Common.FormatInputDate(tbD_SIGN, True)
    End Sub

    Private Sub tbD_SIGN_TextChanged(sender As Object, e As EventArgs) Handles tbD_SIGN.TextChanged
        Common.FiltrInputDate(tbD_SIGN)
    End Sub

    Private Sub btnMonth_D_SIGN_Click(sender As Object, e As EventArgs) Handles btnMonth_D_SIGN.Click
        Dim sDate As String = tbD_SIGN.Text.Trim
        Dim form As New FrmMonth(sDate, False)
        form.ShowDialog()
        ' If the month picker returns an empty date, for example when it is cancelled, the
        ' existing text is kept.
        tbD_SIGN.Text = If((form.sDate.Trim.Length > 0), form.sDate.Trim, tbD_SIGN.Text)
    End Sub

    Private Sub cmbH_FIO_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbH_FIO.SelectionChangeCommitted
        If Me.cmbH_FIO.SelectedItem Is Nothing Then
            Me.tbH_DOL.Text = ""
        Else
            ' Each combo item is a DataRowView, so the combo's list must contain a DOL column.
            ' Choosing a head fills only the position field.
            Me.tbH_DOL.Text = CType(Me.cmbH_FIO.SelectedItem, DataRowView)("DOL").ToString
        End If
    End Sub

    Private Sub cmbE_FIO_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbE_FIO.SelectionChangeCommitted
        If Me.cmbE_FIO.SelectedItem Is Nothing Then
            Me.tbE_DOL.Text = ""
        Else
            ' For the executor, both the position and the phone are filled from the selected row.
            ' When nothing is selected, the phone is left as it is.
            Me.tbE_DOL.Text = CType(Me.cmbE_FIO.SelectedItem, DataRowView)("DOL").ToString
            Me.tbE_TEL.Text = CType(Me.cmbE_FIO.SelectedItem, DataRowView)("TEL").ToString
        End If
    End Sub

#End Region

#Region "Пояснение"

    Private Sub btnPRIMShow_Click(sender As Object, e As EventArgs) Handles btnPRIMShow.Click
        ' Shows the explanation text in a separate dialog. The form name and a fixed title are
        ' also passed to it.
        Dim form As New FrmShow(tbPRIM.Text, Me.Name, "Пояснение к отчёту по форме 0409665")
        form.ShowDialog()
    End Sub

    Private Sub btnPRIMClear_Click(sender As Object, e As EventArgs) Handles btnPRIMClear.Click
        tbPRIM.Text = ""
    End Sub

    Private Sub tbPRIM_TextChanged(sender As Object, e As EventArgs) Handles tbPRIM.TextChanged
        ' Both buttons are enabled only when the explanation has non-whitespace text.
        If tbPRIM.Text.Trim.Length = 0 Then
            btnPRIMShow.Enabled = False
            btnPRIMClear.Enabled = False
        Else
            btnPRIMShow.Enabled = True
            btnPRIMClear.Enabled = True
        End If
    End Sub

#End Region

#Region "Выгрузка отчёта в KLIKO/ПТК ПСД"

    Private Sub chkKLIKO_CheckedChanged(sender As Object, e As EventArgs) Handles chkKLIKO.CheckedChanged
        If chkKLIKO.Checked Then
            Me.tbKLIKOFilePath.Enabled = True
            Me.btnfbdKLIKO.Enabled = True
        Else
            Me.tbKLIKOFilePath.Enabled = False
            Me.btnfbdKLIKO.Enabled = False
        End If
    End Sub

    Private Sub btnfbdKLIKO_Click(sender As Object, e As EventArgs) Handles btnfbdKLIKO.Click
        Dim FolderBrowserDialogX As FolderBrowserDialog = Nothing
        FolderBrowserDialogX = New FolderBrowserDialog
        If Me.tbKLIKOFilePath.Text.Length > 0 AndAlso Directory.Exists(Me.tbKLIKOFilePath.Text) Then
            FolderBrowserDialogX.SelectedPath = Me.tbKLIKOFilePath.Text
        End If
        If FolderBrowserDialogX.ShowDialog = DialogResult.OK Then
            Me.tbKLIKOFilePath.Text = FolderBrowserDialogX.SelectedPath
        End If
        FolderBrowserDialogX.Dispose()
    End Sub

    Private Sub chkPTK_PCD_CheckedChanged(sender As Object, e As EventArgs) Handles chkPTK_PCD.CheckedChanged
        If chkPTK_PCD.Checked Then
            Me.tbPTK_PCDFilePath.Enabled = True
            Me.btnfbdPTK_PCD.Enabled = True
            ' PTK PSD export also needs the registration number and the bank group, so these are
            ' enabled and disabled together with its folder.
            Me.tbRegN.Enabled = True
            Me.grbPTK_PCD_Bank.Enabled = True
        Else
            Me.tbPTK_PCDFilePath.Enabled = False
            Me.btnfbdPTK_PCD.Enabled = False
            Me.tbRegN.Enabled = False
            Me.grbPTK_PCD_Bank.Enabled = False
        End If
    End Sub

    Private Sub btnfbdPTK_PCD_Click(sender As Object, e As EventArgs) Handles btnfbdPTK_PCD.Click
        Dim FolderBrowserDialogX As FolderBrowserDialog = Nothing
        FolderBrowserDialogX = New FolderBrowserDialog
        If Me.tbPTK_PCDFilePath.Text.Length > 0 AndAlso Directory.Exists(Me.tbPTK_PCDFilePath.Text) Then
            FolderBrowserDialogX.SelectedPath = Me.tbPTK_PCDFilePath.Text
        End If
        If FolderBrowserDialogX.ShowDialog = DialogResult.OK Then
            Me.tbPTK_PCDFilePath.Text = FolderBrowserDialogX.SelectedPath
        End If
        FolderBrowserDialogX.Dispose()
    End Sub

    Private Sub rbtnOther_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnOther.CheckedChanged
        ' The BIK/registration box can be edited only while the "other" option is chosen.
        Me.tbBIK_REGNB.Enabled = Me.rbtnOther.Checked
    End Sub

    Private Sub cmbTUCode_TextChanged(sender As Object, e As EventArgs) Handles cmbTUCode.TextChanged
        If Me.cmbTUCode.Focused Then
            ' Focused limits this handler to typing by the user. It stops the two synchronisation
            ' handlers from triggering each other when one sets the other's selection in code. If
            ' no item has a matching Code, FirstOrDefault gives Nothing and the name selection is
            ' cleared.
            Me.cmbTUName.SelectedItem = (From r As DataRowView In Me.cmbTUName.Items Where r.Item("Code") = Me.cmbTUCode.Text).FirstOrDefault
        End If
    End Sub

    Private Sub cmbTUName_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbTUName.SelectedValueChanged
        If Me.cmbTUName.Focused Then
            ' The code combo is set to the item whose Code equals the selected value of the name
            ' combo. This runs only while the name combo has focus.
            Me.cmbTUCode.SelectedItem = (From r As DataRowView In Me.cmbTUCode.Items Where r.Item("Code") = Me.cmbTUName.SelectedValue).First
        End If
    End Sub

#End Region

#Region "Чтение/запись информации"

    Private Sub ReadReportInfo()
        ' Every key is prefixed with the bank ID, so each bank keeps its own values. For example,
        ' bank 5 uses the key "5_F665_TU_CODE". A missing key gives "".
        Me.cmbTUCode.Text = Current.Inifile.Read(Current.Bank.ID.ToString + "_F665_TU_CODE", "")
        ' The name combo is synchronised here directly, because the code combo is not focused
        ' while loading and its TextChanged handler does nothing.
        Me.cmbTUName.SelectedItem = (From r As DataRowView In Me.cmbTUName.Items Where r.Item("Code") = Me.cmbTUCode.Text).FirstOrDefault
        Me.cmbH_FIO.Text = Current.Inifile.Read(Current.Bank.ID.ToString + "_F665_H_FIO", "")
        Me.tbH_DOL.Text = Current.Inifile.Read(Current.Bank.ID.ToString + "_F665_H_DOL", "")
        Me.cmbE_FIO.Text = Current.Inifile.Read(Current.Bank.ID.ToString + "_F665_E_FIO", "")
        Me.tbE_DOL.Text = Current.Inifile.Read(Current.Bank.ID.ToString + "_F665_E_DOL", "")
        Me.tbE_TEL.Text = Current.Inifile.Read(Current.Bank.ID.ToString + "_F665_E_TEL", "")
        Me.tbE_EMAIL.Text = Current.Inifile.Read(Current.Bank.ID.ToString + "_F665_E_EMAIL", "")
    End Sub

    Private Sub SaveReportInfo()
        ' The territorial code and the e-mail are written only when they are non-empty, so a
        ' previously saved value survives a blank field. The other fields are always overwritten.
        If Me.cmbTUCode.Text.Length > 0 Then Current.Inifile.Write(Current.Bank.ID.ToString + "_F665_TU_CODE", Me.cmbTUCode.Text.Trim)
        Current.Inifile.Write(Current.Bank.ID.ToString + "_F665_H_FIO", Me.cmbH_FIO.Text.Trim)
        Current.Inifile.Write(Current.Bank.ID.ToString + "_F665_H_DOL", Me.tbH_DOL.Text.Trim)
        Current.Inifile.Write(Current.Bank.ID.ToString + "_F665_E_FIO", Me.cmbE_FIO.Text.Trim)
        Current.Inifile.Write(Current.Bank.ID.ToString + "_F665_E_DOL", Me.tbE_DOL.Text.Trim)
        Current.Inifile.Write(Current.Bank.ID.ToString + "_F665_E_TEL", Me.tbE_TEL.Text.Trim)
        If Me.tbE_EMAIL.Text.Trim.Length > 0 Then Current.Inifile.Write(Current.Bank.ID.ToString + "_F665_E_EMAIL", Me.tbE_EMAIL.Text.Trim)

        ' One command is run twice: first with the head's data, then, after the parameters are
        ' cleared, with the executor's data, which adds @TEL. Both calls pass "*" as @PR_665.
        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.UPOLNOMB_INSERT", CommandType.StoredProcedure)
        Dim P_com As SqlParameterCollection = cmd.Parameters
        P_com.AddWithValue("@BANK_ID", Current.Bank.ID)
        P_com.AddWithValue("@UID", Current.User.UID)
        P_com.AddWithValue("@FIO", Me.cmbH_FIO.Text.Trim)
        P_com.AddWithValue("@DOL", Me.tbH_DOL.Text.Trim)
        P_com.AddWithValue("@PR_665", "*")
        BCCAS.Security.Sql.ExecuteCommand(cmd)

        cmd.Parameters.Clear()
        P_com = cmd.Parameters
        P_com.AddWithValue("@BANK_ID", Current.Bank.ID)
        P_com.AddWithValue("@UID", Current.User.UID)
        P_com.AddWithValue("@FIO", Me.cmbE_FIO.Text.Trim)
        P_com.AddWithValue("@DOL", Me.tbE_DOL.Text.Trim)
        P_com.AddWithValue("@TEL", Me.tbE_TEL.Text.Trim)
        P_com.AddWithValue("@PR_665", "*")
        BCCAS.Security.Sql.ExecuteCommand(cmd)
    End Sub

#End Region

#Region "Дополнительные функции"

    Private Function GetOtchetDate() As String
        Dim dt As String = ""
        ' The month is padded to two digits, as in the button handlers. IIf evaluates both
        ' branches, and both are harmless here.
        Dim Month As String = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" + CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
        Dim Year As String = cmbYear.Text.Trim
        ' Returns the first day of the month after the reporting month, written as dd.MM.yyyy. For
        ' example, March 2018 gives "01.04.2018", and December 2018 rolls over to "01.01.2019".
        If Month = "12" Then
            dt = "01.01." + (CInt(Year) + 1).ToString
        Else
            dt = "01." + (CInt(Month) + 1).ToString.PadLeft(2, "0"c) + "." + Year
        End If
        Return dt
    End Function

    ' Функция форматирования регистрационного номера Банка в виде 0001/248
    Private Function FormatRegNumberBank(RegNum As String) As String
        ' The input must have at least nine characters after trimming, or Substring throws. The
        ' first four are taken, the fifth is skipped, and the next four are taken, with leading
        ' zeros removed from each part. For example, "0001/0248" gives "1/248", an all-zero right
        ' part gives "0", and an all-zero left part gives an empty prefix, as in "0000/0012",
        ' which gives "/12".
        Dim retValue As String
        Dim strLeft As String = RegNum.Trim.Substring(0, 4)
        Dim strRight As String = RegNum.Trim.Substring(5, 4)
        If strRight.TrimStart("0"c).Length = 0 Then
            strRight = "0"
        Else
            strRight = strRight.TrimStart("0"c)
        End If
        retValue = strLeft.TrimStart("0"c) + "/" + strRight.Trim
        Return retValue
    End Function

#End Region

End Class
