' Handles the period-based variant of report form 0409664 on Frm664: the date boxes, the month and
' period pickers, and three stored-procedure wrappers. The date boxes filter input as it is typed,
' format it on leaving, and clear themselves when disabled. The pickers write the chosen dates
' back into tbD_BEG and tbD_END. The wrappers bind the bank, the user and the period converted
' from dd.mm.yyyy text. One runs the period calculation and another fills the print tables; both
' check the execution status and then an @RC output code, returning False on failure. The third
' writes the XML file and returns its path, or "" on failure.
Imports BCCAS
Imports BCCAS.Message
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports ClosedXML
Imports ClosedXML.Excel
Imports doc= CrystalDecisions.CrystalReports.Engine.ReportDocument
Imports BCCAS.Runner
Imports BCCAS.Launcher
Imports BCCAS.Params


Partial Public Class Frm664
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Opens FrmMonth seeded with the current end date, so the dialog starts from what is already
    ''' typed.
    ''' </summary>
    Private Sub btnMonth_D_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_PO.Click
        Dim curDate As String = tbD_END.Text.Trim
        Dim frmMonthDlg As New FrmMonth(curDate, False)
        frmMonthDlg.ShowDialog()
        ' A blank result keeps the old text, so an empty selection changes nothing. For example,
        ' if sDate is "  ", it trims to length 0 and tbD_END keeps its value.
        tbD_END.Text = CStr(IIf(frmMonthDlg.sDate.Trim.Length > 0, frmMonthDlg.sDate.Trim, tbD_END.Text))
        ' ShowDialog does not dispose a modal form on close, so it is disposed here explicitly.
        frmMonthDlg.Dispose()
    End Sub

    Private Sub tbD_BEG_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_BEG.EnabledChanged
        ' When EnabledChangedByForm returns True the handler stops early and the text survives.
        ' Otherwise, disabling the box wipes its date so no hidden value remains.
        If EnabledChangedByForm() Then Exit Sub
        If Not tbD_BEG.Enabled Then tbD_BEG.Text = ""
    End Sub

    Private Sub tbD_BEG_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_BEG.LostFocus
        ' Formatting happens on leaving the box, while filtering happens on every keystroke in the
        ' TextChanged handler below.
        FormatInputDate(tbD_BEG, True)
    End Sub

    Private Sub tbD_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_BEG.TextChanged
        FiltrInputDate(tbD_BEG)
    End Sub

    Private Sub tbD_END_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_END.EnabledChanged
        ' Same rule as the begin date: it is skipped when EnabledChangedByForm is True, and
        ' otherwise the end date is cleared when the box is disabled.
        If EnabledChangedByForm() Then Exit Sub
        If Not tbD_END.Enabled Then tbD_END.Text = ""
    End Sub

    Private Sub tbD_END_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_END.LostFocus
        FormatInputDate(tbD_END, True)
    End Sub

    Private Sub tbD_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_END.TextChanged
        FiltrInputDate(tbD_END)
    End Sub

    ''' <summary>
    ''' The StatusBarPanel1 parameter shadows the form's panel of the same name. If the caller omits
    ''' it, no progress text is shown, and every exit path clears the text only when a panel was
    ''' passed.
    ''' </summary>
    Private Function FillF664_PERIOD_R1(ByVal pPeriodBegin As String, ByVal pPeriodEnd As String, Optional ByVal StatusBarPanel1 As StatusBarPanel = Nothing) As Boolean

        If Not StatusBarPanel1 Is Nothing Then
            StatusBarPanel1.Text = "... Ждите. Выполняется расчет формы 0409664 за временной период ..."
        End If 'If Not StatusBarPanel1 Is Nothing Then

        Dim command = BCCAS.Current.Sql.NewSqlCommand("dbo.F664_4_PERIOD_CALC_R1", CommandType.StoredProcedure)
        With command.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@D_BEG", Convert_DDdotMMdotYYYY_To_Date(pPeriodBegin))
            .AddWithValue("@D_END", Convert_DDdotMMdotYYYY_To_Date(pPeriodEnd))
            .AddWithValue("@UID", BCCAS.Current.User.UID)
            ' @RC is declared as output before execution so it can be read afterwards. The
            ' procedure is expected to set it, because a NULL value cannot be converted to Integer
            ' in the Select below.
            .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
        End With

        ' There are two levels of failure: a failed execution reports the captured error, while a
        ' successful execution still has to return @RC = 0.
        With BCCAS.Security.Sql.ExecuteCommand(command)
            If .Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
                BCCAS.Message.Error("Ошибка при выполнении расчета I раздела формы №0409664.", .Error, "")
                If Not StatusBarPanel1 Is Nothing Then
                    StatusBarPanel1.Text = ""
                End If 'If Not StatusBarPanel1 Is Nothing Then
                Return False
            Else

                ' Code 0 falls through to success. Codes 10 and 15 are delete failures and 20 and
                ' 25 are insert failures, for F664_3_PERIOD_R1 and its TOTAL table. Codes 30 and
                ' 40 concern F664_PERIOD_TUNER. Any other code is shown with its number, so @RC =
                ' 5 gives a message ending in "5.".
                Select Case CType(command.Parameters("@RC").Value, Integer)
                    Case 0
                        ' Успешное выполнение операции
                    Case 10
                        BCCAS.Message.Error("Ошибка удаления информации из таблицы F664_3_PERIOD_R1.", "Отчёт по форме 0409664")
                        If Not StatusBarPanel1 Is Nothing Then
                            StatusBarPanel1.Text = ""
                        End If 'If Not StatusBarPanel1 Is Nothing Then
                        Return False
                    Case 15
                        BCCAS.Message.Error("Ошибка удаления информации из таблицы F664_3_PERIOD_R1_TOTAL.", "Отчёт по форме 0409664")
                        If Not StatusBarPanel1 Is Nothing Then
                            StatusBarPanel1.Text = ""
                        End If 'If Not StatusBarPanel1 Is Nothing Then
                        Return False
                    Case 20
                        BCCAS.Message.Error("Ошибка добавления строки в таблицу F664_3_PERIOD_R1.", "Отчёт по форме 0409664")
                        If Not StatusBarPanel1 Is Nothing Then
                            StatusBarPanel1.Text = ""
                        End If 'If Not StatusBarPanel1 Is Nothing Then
                        Return False
                    Case 25
                        BCCAS.Message.Error("Ошибка добавления строки в таблицу F664_3_PERIOD_R1_TOTAL.", "Отчёт по форме 0409664")
                        If Not StatusBarPanel1 Is Nothing Then
                            StatusBarPanel1.Text = ""
                        End If 'If Not StatusBarPanel1 Is Nothing Then
                        Return False
                    Case 30
                        BCCAS.Message.Error("Ошибка коррекции строки в таблице F664_PERIOD_TUNER.", "Отчёт по форме 0409664")
                        If Not StatusBarPanel1 Is Nothing Then
                            StatusBarPanel1.Text = ""
                        End If 'If Not StatusBarPanel1 Is Nothing Then
                        Return False
                    Case 40
                        BCCAS.Message.Error("Ошибка добавления строки в таблицу F664_PERIOD_TUNER.", "Отчёт по форме 0409664")
                        If Not StatusBarPanel1 Is Nothing Then
                            StatusBarPanel1.Text = ""
                        End If 'If Not StatusBarPanel1 Is Nothing Then
                        Return False
                    Case Else
                        BCCAS.Message.Error("Необработанный код возврата: " & CType(command.Parameters("@RC").Value, Integer).ToString() & ".", "Отчёт по форме 0409664")
                        If Not StatusBarPanel1 Is Nothing Then
                            StatusBarPanel1.Text = ""
                        End If 'If Not StatusBarPanel1 Is Nothing Then
                        Return False
                End Select

                ' Reached only for @RC = 0, since every other branch has already returned False.
                If Not StatusBarPanel1 Is Nothing Then
                    StatusBarPanel1.Text = ""
                End If 'If Not StatusBarPanel1 Is Nothing Then

                Return True

            End If

        End With

    End Function

    ''' <summary>
    ''' Unlike FillF664_PERIOD_R1, this writes to the form's own StatusBarPanel1 unconditionally, so
    ''' the panel must exist.
    ''' </summary>
    Private Function FillF664_PERIOD_R1_PRINT(ByVal pPeriodBegin As String, ByVal pPeriodEnd As String) As Boolean

        StatusBarPanel1.Text = "... Ждите. Выполняется формирование таблиц для печати формы 0409664 ..."

        Dim command = BCCAS.Current.Sql.NewSqlCommand("dbo.F664_4_PERIOD_FILL_ALL_R_PRINT", CommandType.StoredProcedure)
        With command.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@D_BEG", Convert_DDdotMMdotYYYY_To_Date(pPeriodBegin))
            .AddWithValue("@D_END", Convert_DDdotMMdotYYYY_To_Date(pPeriodEnd))
            .AddWithValue("@UID", BCCAS.Current.User.UID)
            ' The signatory, preparer and phone values are bound here as typed.
            .AddWithValue("@FIO1", cmbFIO_BOSS.Text.Trim)
            .AddWithValue("@FIO2", cmbFIO_ISPOLNITEL.Text.Trim)
            .AddWithValue("@TEL", tbTELEFON.Text.Trim)
            ' The signing date goes in as raw trimmed text here, while CreateXmlPeriod converts
            ' the same box to a date first.
            .AddWithValue("@DATEO", tbDATA.Text.Trim)
            .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
        End With

        With BCCAS.Security.Sql.ExecuteCommand(command)
            If .Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
                BCCAS.Message.Error("Ошибка при формировании таблиц для печати формы №0409664.", .Error, "")
                StatusBarPanel1.Text = ""
                Return False
            Else

                ' The codes recognised here are 0 for success, -1 when the procedure did not run,
                ' 10 for a delete failure and 120 for an insert failure on F664_3_PERIOD_R1_PRINT.
                ' Anything else is reported with its value.
                Select Case CType(command.Parameters("@RC").Value, Integer)
                    Case 0
                        ' Успешное выполнение операции
                    Case -1
                        BCCAS.Message.Error("Хранимая процедура F664_4_PERIOD_FILL_ALL_R_PRINT не выполнилась.", "Отчёт по форме 0409664")
                        StatusBarPanel1.Text = ""
                        Return False
                    Case 10
                        BCCAS.Message.Error("Ошибка удаления информации из таблицы F664_3_PERIOD_R1_PRINT.", "Отчёт по форме 0409664")
                        StatusBarPanel1.Text = ""
                        Return False
                    Case 120
                        BCCAS.Message.Error("Ошибка добавления строки в таблицу F664_3_PERIOD_R1_PRINT.", "Отчёт по форме 0409664")
                        StatusBarPanel1.Text = ""
                        Return False
                    Case Else
                        BCCAS.Message.Error("Необработанный код возврата: " & CType(command.Parameters("@RC").Value, Integer).ToString() & ".", "Отчёт по форме 0409664")
                        StatusBarPanel1.Text = ""
                        Return False
                End Select

                StatusBarPanel1.Text = ""

                Return True

            End If

        End With

    End Function

    ''' <summary>
    ''' Returns the full path of the saved XML file, or "" after showing an error, whether the
    ''' procedure, its return value or the file write failed.
    ''' </summary>
    Private Function CreateXmlPeriod(ByVal pPeriodBegin As String, ByVal pPeriodEnd As String) As String
        Dim command = BCCAS.Current.Sql.NewSqlCommand("dbo.F664_3_PERIOD_TO_XML", CommandType.StoredProcedure)
        With command.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@UID", BCCAS.Current.User.UID)
            .AddWithValue("@D_BEG", Convert_DDdotMMdotYYYY_To_Date(pPeriodBegin))
            .AddWithValue("@D_END", Convert_DDdotMMdotYYYY_To_Date(pPeriodEnd))
            .AddWithValue("@D_SIGN", BCCAS.Convert.Date.FromString(tbDATA.Text, "dd.MM.yyyy")) '- дата подписания
            .AddWithValue("@HEAD_FIO", cmbFIO_BOSS.Text.Trim()) '- фио руководителя банка
            .AddWithValue("@HEAD_DOL", tbDOL_BOSS.Text.Trim()) '- должность руководителя банка
            .AddWithValue("@EXECUTOR_FIO", cmbFIO_ISPOLNITEL.Text.Trim()) '- фио исполнителя 
            ' Optional fields that are left empty are sent as DBNull, so the procedure receives
            ' NULL rather than an empty string.
            .AddWithValue("@EXECUTOR_DOL", IIf(tbDOL_ISPOLNITEL.Text.Trim().Length > 0, tbDOL_ISPOLNITEL.Text.Trim(), DBNull.Value)) '- должность испонителя 
            .AddWithValue("@EXECUTOR_TEL", tbTELEFON.Text.Trim()) '- телефон исполнителя 
            .AddWithValue("@EXECUTOR_EMAIL", IIf(tbE_MAIL.Text.Trim().Length > 0, tbE_MAIL.Text.Trim(), DBNull.Value)) '- email исполнителя 
            .AddWithValue("@PRIM", IIf(tbFTX.Text.Trim().Length > 0, tbFTX.Text.Trim(), DBNull.Value)) '- FTX
            .AddWithValue("@TU_CODE", IIf(cmbTUCode.Text.Trim().Length > 0, cmbTUCode.Text.Trim(), DBNull.Value))

            ' Both the file name and the XML body come back as output parameters; the name is
            ' sized at 50 characters.
            .Add("@XML_FILENAME", SqlDbType.VarChar, 50).Direction = ParameterDirection.Output
            .Add("@XML_CONTENT", SqlDbType.Xml).Direction = ParameterDirection.Output
        End With
        With BCCAS.Security.Sql.ExecuteCommand(command)
            If .Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
                BCCAS.Message.Error("Ошибка при формировании xml файла отчета по форме 0409664.", .Error, "")
            Else
                ' Success is judged by the procedure's RETURN value here, not by an @RC parameter
                ' as in the other two wrappers.
                If .ReturnValue = 0 Then


                    ' Trailing backslashes and NUL characters are stripped from the folder before
                    ' a single backslash is appended. A file name typed on the form overrides the
                    ' one from the procedure. For example, "C:\out\\" with an empty name box gives
                    ' "C:\out\" plus the returned name.
                    Dim xml_filename As String = tbPathXML_CB.Text.TrimEnd("\"c, ChrW(0)) & "\" & If(tbFileNameXML_CB.Text.Length > 0, tbFileNameXML_CB.Text, command.Parameters("@XML_FILENAME").Value.ToString())
                    Dim xml_content As String = command.Parameters("@XML_CONTENT").Value.ToString()


                    Try
                        ' The text is parsed before saving so the declaration can be replaced; the
                        ' windows-1251 declaration sets the encoding Save writes with.
                        ' PreserveWhitespace keeps the layout that the procedure produced.
                        Dim xDoc = System.Xml.Linq.XDocument.Parse(xml_content, System.Xml.Linq.LoadOptions.PreserveWhitespace)
                        xDoc.Declaration = New System.Xml.Linq.XDeclaration("1.0", "windows-1251", Nothing)
                        xDoc.Save(xml_filename, System.Xml.Linq.SaveOptions.None)

                        ' The path is returned only after Save finishes. An exception skips this
                        ' line, and the method falls through to return "".
                        Return xml_filename
                    Catch ex As Exception
                        BCCAS.Message.Error("Ошибка при создании xml файла отчёта на файловой системе.", ex, "")
                    End Try

                Else
                    BCCAS.Message.Error("Ошибка при формировании xml файла отчета по форме 0409664.", "")
                End If
            End If
        End With
        Return ""
    End Function

    ''' <summary>
    ''' When the period option is checked, the current period is taken from F664GetCurPeriod, but
    ''' only if it returns exactly two values; otherwise the boxes keep their text. When the option
    ''' is unchecked, both dates are cleared.
    ''' </summary>
    Private Sub FillPeriod()
        If rbtnPeriod.Checked Then
            Dim pd As String()

            pd = F664GetCurPeriod()

            If pd.Length = 2 Then
                tbD_BEG.Text = pd(0)
                tbD_END.Text = pd(1)
            End If 'If pd.Length = 2 Then

        Else
            tbD_BEG.Text = ""
            tbD_END.Text = ""
        End If 'If rbtnPeriod.Checked Then
    End Sub

    Private Sub btnPeriodSelect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPeriodSelect.Click
        Dim frmPeriodSelect As New Frm664_PeriodSelect
        frmPeriodSelect.ShowDialog()
        ' An empty PERIOD_BEG counts as cancel, which leaves both dates and the file name
        ' unchanged.
        If frmPeriodSelect.PERIOD_BEG.Length > 0 Then
            tbD_BEG.Text = frmPeriodSelect.PERIOD_BEG
            tbD_END.Text = frmPeriodSelect.PERIOD_END
            ' The XML file name is rebuilt only after both dates are set, so it follows the newly
            ' chosen period.
            MakeXMLFileName()
        End If

        ' The dialog is disposed on both paths because ShowDialog does not dispose it.
        frmPeriodSelect.Dispose()
        frmPeriodSelect = Nothing
    End Sub

End Class
