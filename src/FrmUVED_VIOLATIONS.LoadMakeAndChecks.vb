' Prepares and runs generation of violation notices for bank clients over a chosen year, month and
' ten-day period (decade). Load reads the signer's name, position, phone and preferred file type
' from the settings file, then ReadFromIniRekvResident reads resident filter flags and refills the
' client list if they changed. Load also builds the status, month, year and decade pickers and
' sets up the grid's row colours. btnMake_Click validates through Check, asks for confirmation,
' disables the form around MakeUVED_VIOLATIONS, and then writes the same four settings back so the
' next Load shows them. WriteToLog records one generated notice for one grid row through a stored
' procedure.
Imports BCCAS.Data

Partial Public Class FrmUVED_VIOLATIONS
    Inherits System.Windows.Forms.Form

    Private Sub FrmUVED_VIOLATIONS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sFIO As String = ""
        ' An empty temp path only produces a warning, and loading carries on.
        If gPathTemp.Trim.Length = 0 Then
            Beep()
            MsgBox("Неверный путь к каталогу для временных файлов." & _
                   vbNewLine & vbNewLine & _
                   "Зайдите в пункт главного меню" & vbNewLine & _
                   "Файл -> Настройка - > Рабочие каталоги" & vbNewLine & _
                   "и укажите каталог для временных файлов" & vbNewLine & _
                   "(раздел " & """3. Прочие каталоги для хранения и обработки информации"")." & vbNewLine, _
                   MsgBoxStyle.Information, Text)
        End If
        sFIO = ""
        ' Each settings read that throws ends Load at once, so the later fields, the pickers and
        ' the grid setup are all skipped.
        Try
            sFIO = GetPrivateIni(gAppName, "Letters_FIO", gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbNewLine & gBCCASSETFileName & vbNewLine & ex.ToString, _
                   MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        ' A blank or missing value leaves the text box with the text it already had.
        If sFIO.Trim.Length > 0 Then TxtFIO.Text = sFIO.Trim

        sFIO = ""
        Try
            sFIO = GetPrivateIni(gAppName, "Letters_DOL", gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbNewLine & gBCCASSETFileName & vbNewLine & ex.ToString, _
                   MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        If sFIO.Trim.Length > 0 Then TxtDOLGNOST.Text = sFIO.Trim

        sFIO = ""
        Try
            sFIO = GetPrivateIni(gAppName, "Letters_TELEFON", gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbNewLine & gBCCASSETFileName & vbNewLine & ex.ToString, _
                   MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        If sFIO.Trim.Length > 0 Then txtTELEFON.Text = sFIO.Trim

        TxtDATE_MAKE.Text = Format(gBaseDate, "dd.MM.yyyy")
        FormatInputDate(TxtDATE_MAKE, True)

        TxtFilePath.Text = gPathLetters
        TxtTemplatePath.Text = gPathTemplate

        sFIO = ""
        Try
            sFIO = GetPrivateIni(gAppName, "Letters_FILE_TYPE_UVED_VIOLATIONS", gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbNewLine & gBCCASSETFileName & vbNewLine & ex.ToString, _
                   MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        ' Only the exact value "doc" selects Word. Any other non-blank value selects PDF, and a
        ' blank value leaves both radio buttons unchanged.
        If sFIO.Trim.Length > 0 Then
            If sFIO.Trim = "doc" Then
                rbtnDOC.Checked = True
            Else
                rbtnPDF.Checked = True
            End If
        End If

        ' Runs before the pickers are filled, so the client combo is ready by the time the period
        ' defaults are chosen.
        ReadFromIniRekvResident()

        'Call Статус уведомления
        CmbStatusUved.Items.Clear()
        CmbStatusUved.Items.Add("")
        CmbStatusUved.Items.Add("Клиенты, для которых уведомления не формировались (нет фиксации в Журнале)")
        CmbStatusUved.Items.Add("Клиенты, для которых уведомления уже формировались (есть фиксация в Журнале)")
        ' Index 1 is the "not yet logged" status, which btnMake_Click also checks to decide
        ' whether to refresh the list after generating.
        CmbStatusUved.SelectedIndex = 1

        btnPreview.Enabled = False
        btnMake.Enabled = False
        LbNAMER.Visible = True
        ProgressBar1.Visible = False

        ' When ReadTunerFileName returns False, Load stops here, leaving the month, year and
        ' decade combos empty and the grid legend unset.
        If ReadTunerFileName() = True Then
            TxtFIO.Focus()
        Else
            Exit Sub
        End If

        'Call Месяц
        cmbMonth.Items.Clear()
        cmbMonth.Items.Add("Январь")
        cmbMonth.Items.Add("Февраль")
        cmbMonth.Items.Add("Март")
        cmbMonth.Items.Add("Апрель")
        cmbMonth.Items.Add("Май")
        cmbMonth.Items.Add("Июнь")
        cmbMonth.Items.Add("Июль")
        cmbMonth.Items.Add("Август")
        cmbMonth.Items.Add("Сентябрь")
        cmbMonth.Items.Add("Октябрь")
        cmbMonth.Items.Add("Ноябрь")
        cmbMonth.Items.Add("Декабрь")
        ' Month and year come from gBaseDate, the same date the decade rollback below uses.
        cmbMonth.SelectedIndex = gBaseDate.Month - 1

        'Call Год
        Dim I As Integer = 0
        ' Selecting the last year assumes gBaseDate.Year is at least 2007; otherwise the list is
        ' empty and the index becomes -1.
        cmbYear.Items.Clear()
        ' Years run from 2007 to the base date year, and the last one is selected.
        For I = 2007 To gBaseDate.Year
            cmbYear.Items.Add(CStr(I))
        Next
        cmbYear.SelectedIndex = cmbYear.Items.Count - 1

        'Call Декада
        cmbDecade.Items.Clear()
        cmbDecade.Items.Add("1 (1 - 10 число месяца)")
        cmbDecade.Items.Add("2 (11 - 20 число месяца)")
        cmbDecade.Items.Add("3 (21 - последнее число месяца)")

        'CALL Цикл при формировании уведомления по умолчанию выбирается меньшая Декада
        Select Case gBaseDate.Day
            ' During the first three days of a month, the default period rolls back to decade 3 of
            ' the previous month. For example, base date 02.03.2020 gives Февраль, decade 3. In
            ' January the year moves back only above 2018: 02.01.2021 gives 2020, Декабрь, decade
            ' 3, while 02.01.2018 keeps January with decade 1.
            Case Is <= 3
                If cmbMonth.SelectedIndex > 0 Then
                    cmbMonth.SelectedIndex = cmbMonth.SelectedIndex - 1
                    cmbDecade.SelectedIndex = 2
                Else
                    If CInt(cmbYear.Text) > 2018 Then
                        cmbYear.SelectedIndex = (cmbYear.SelectedIndex - 1)
                        cmbMonth.SelectedIndex = 11
                        cmbDecade.SelectedIndex = 2
                    Else
                        cmbDecade.SelectedIndex = 0
                    End If
                End If

            ' Each decade stays the default for three days after it ends. Day 12 still selects
            ' decade 1, day 14 selects decade 2, and day 24 onward selects decade 3.
            Case Is <= 13 : cmbDecade.SelectedIndex = 0
            Case Is <= 23 : cmbDecade.SelectedIndex = 1
            Case Else : cmbDecade.SelectedIndex = 2
        End Select

        With Me
            Call SetLabelsBold(DirectCast(Me, Control))

            ' Rows whose DATE_MAKE cell holds a value are drawn green as already logged, and
            ' others are drawn black. Any table loaded into the grid later must therefore have a
            ' DATE_MAKE column.
            Dim dictLegend As New Dictionary(Of Color, String)
            dictLegend.Add(Color.Black, "Клиенты, для которых уведомления не формировались (нет фиксации в Журнале)")
            dictLegend.Add(Color.Green, "Клиенты, для которых уведомления уже формировались (есть фиксация в Журнале)")
            With GridDoc
                .Legend = dictLegend
                .GetRowColor = Function(index As Integer) As System.Drawing.Color
                                   If (IsDBNull(GridDoc.Rows(index).Cells("DATE_MAKE").Value) = False) Then
                                       Return Color.Green
                                   Else
                                       Return Color.Black
                                   End If
                               End Function
            End With
            ' Starts with an empty table, so nothing is listed until a selection is run.
            GridDoc.UpdateDataSource(New DataTable)
        End With

    End Sub

    ''' <summary>
    ''' Takes a copy of the shared filter values, re-reads them from settings, and reloads the
    ''' client combo only when something changed or a report name is set. Read errors are swallowed,
    ''' so a failed read counts as a blank value.
    ''' </summary>
    Private Sub ReadFromIniRekvResident()
        Dim sValue As String = ""
        Dim I As Integer = 0

        Dim PR_REZ_Buf As String = PR_REZ
        Dim PR_NOTREZ_Buf As String = PR_NOTREZ
        Dim sTYPE_B As String = TYPE_B
        Dim sTYPE_F As String = TYPE_F
        Dim sTYPE_I As String = TYPE_I
        Dim sTYPE_P As String = TYPE_P
        Dim sTYPE_U As String = TYPE_U

        Dim sNameReport As String = NameReport

        sValue = ""
        Try
            ' NameReport changes only when the key has a value. "0" sets it to the upper-cased
            ' form name, and any other value clears it.
            sValue = ReadValueFromSetFileByBank_ID(Me.Name.ToUpper & "_BY_REKV_LIST")
        Catch ex As Exception

        End Try
        If sValue.Trim.Length > 0 Then
            If sValue = "0" Then
                NameReport = Me.Name.ToUpper
            Else
                NameReport = ""
            End If
        End If

        sValue = ""
        Try
            sValue = INIFILES.GetPrivateIni(gAppName, Me.Name.ToUpper & "_UVED_PR_REZ_NOTREZ", gBCCASSETFileName)
        Catch ex As Exception

        End Try
        ' Each flag becomes "0" only when the stored value is exactly "0". Blank or any other
        ' value gives "1", so a missing key includes that group.
        If sValue.Trim.Length > 0 Then
            If sValue = "0" Then
                PR_NOTREZ = "0"
            Else
                PR_NOTREZ = "1"
            End If
        Else
            PR_NOTREZ = "1"
        End If

        sValue = ""
        Try
            sValue = INIFILES.GetPrivateIni(gAppName, Me.Name.ToUpper & "_UVED_PR_REZ_REZ", gBCCASSETFileName)
        Catch ex As Exception

        End Try
        If sValue.Trim.Length > 0 Then
            If sValue = "0" Then
                PR_REZ = "0"
            Else
                PR_REZ = "1"
            End If
        Else
            PR_REZ = "1"
        End If

        ' The per-type flags and the client reload happen only when the type list read returns 0.
        ' Otherwise the flags keep their previous values.
        If VK.TYPES_RESIDENTSReadForDS(DS_TypeResidents) = 0 Then
            For I = 0 To DS_TypeResidents.Tables(0).Rows.Count - 1
                sValue = ""
                Dim PR_Buf As String = ""
                Try
                    sValue = INIFILES.GetPrivateIni(gAppName, Me.Name.ToUpper & "_UVED_TYPE_" & DS_TypeResidents.Tables(0).Rows(I).Item("TYPE"), gBCCASSETFileName)
                Catch ex As Exception

                End Try
                If sValue.Trim.Length > 0 Then
                    If sValue = "0" Then
                        PR_Buf = "0"
                    Else
                        PR_Buf = "1"
                    End If
                Else
                    PR_Buf = "1"
                End If
                ' A type code outside B, F, I, P and U shows a message, and its flag is not stored
                ' anywhere.
                Select Case DS_TypeResidents.Tables(0).Rows(I).Item("TYPE").ToString
                    Case "B" : TYPE_B = PR_Buf
                    Case "F" : TYPE_F = PR_Buf
                    Case "I" : TYPE_I = PR_Buf
                    Case "P" : TYPE_P = PR_Buf
                    Case "U" : TYPE_U = PR_Buf
                    Case Else
                        MsgBox("Отсутствует код для типа Клиента Банка: " & DS_TypeResidents.Tables(0).Rows(I).Item("NAME_TYPE"), MsgBoxStyle.Information, Me.Text)
                End Select
            Next

            ' Because of the last condition, the list is always reloaded while NameReport is
            ' non-blank, even when no flag changed.
            If PR_REZ_Buf <> PR_REZ Or PR_NOTREZ_Buf <> PR_NOTREZ Or sTYPE_B <> TYPE_B Or _
               sTYPE_F <> TYPE_F Or sTYPE_I <> TYPE_I Or sTYPE_P <> TYPE_P Or sTYPE_U <> TYPE_U Or NameReport.Trim <> sNameReport.Trim Or NameReport.Trim.Length > 0 Then
                cmbResidents.Items.Clear()
                cmbResidents.Items.Add("< все >")
                DS_Residents.Clear()
                ' On a non-zero result the combo is emptied completely, including the "< все >"
                ' entry, and no item is selected.
                If Read_Residents_For_UVED(cmbResidents, DS_Residents, PR_REZ, PR_NOTREZ, _
                                           TYPE_B, TYPE_F, TYPE_I, TYPE_P, TYPE_U, NameReport) <> 0 Then
                    cmbResidents.Items.Clear()
                    Exit Sub
                Else
                    cmbResidents.SelectedIndex = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the log parameters from the grid row at intRowIndex and the period combos, then
    ''' returns the RC column of the procedure's first result row. 10 is also returned when anything
    ''' throws.
    ''' </summary>
    Private Function WriteToLog(ByRef intRowIndex As Integer, ByVal sFileName As String) As Integer
        Dim DS_LOG_VIOLATIONS As New DataSet
        Dim iRC As Integer = 0
        Dim sRESIDENT_ID As String = ""
        Dim sYear As String = ""
        Dim sMonth As String = ""
        Dim sDecade As String = ""
        Dim sCOUNT_VIOLATIONS As String = ""

        WriteToLog = 0
        sRESIDENT_ID = GridDoc.Rows(intRowIndex).Cells("RESIDENT_ID").FormattedValue.ToString.Trim()

        sYear = cmbYear.Text.Trim()
        ' Month is sent as two digits: SelectedIndex 2 gives "03", and index 10 gives "11".
        sMonth = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
        ' Decade is sent as "1" to "3", following the order of the cmbDecade items.
        sDecade = (cmbDecade.SelectedIndex + 1).ToString()
        sCOUNT_VIOLATIONS = GridDoc.Rows(intRowIndex).Cells("COUNT_VIOLATIONS").FormattedValue.ToString.Trim()

        Try
            Dim mySql As New System.Data.SqlClient.SqlDataAdapter _
                ("EXECUTE UVED_VIOLATIONS_LOG_INSERT @BANK_ID = @BANK_ID" & _
                 ", @RESIDENT_ID = @RESIDENT_ID" & _
                 ", @YEAR = @YEAR" & _
                 ", @MONTH = @MONTH" & _
                 ", @DECADE = @DECADE" & _
                 ", @COUNT_VIOLATIONS = @COUNT_VIOLATIONS" & _
                 ", @UID = @UID" & _
                 ", @PRINT_FLAG = @PRINT_FLAG" & _
                 ", @FILE_FLAG = @FILE_FLAG" & _
                 ", @FILE_NAME = @FILE_NAME" & _
                 ", @RC = 0", gConString)
            mySql.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            mySql.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", sRESIDENT_ID)
            mySql.SelectCommand.Parameters.AddWithValue("@YEAR", Trim(sYear))
            mySql.SelectCommand.Parameters.AddWithValue("@MONTH", Trim(sMonth))
            mySql.SelectCommand.Parameters.AddWithValue("@DECADE", sDecade)
            mySql.SelectCommand.Parameters.AddWithValue("@COUNT_VIOLATIONS", sCOUNT_VIOLATIONS)
            mySql.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
            ' Print and file flags go to the procedure as 1 or NULL, never 0.
            mySql.SelectCommand.Parameters.AddWithValue("@PRINT_FLAG", IIf(chkboxToPrint.Checked, 1, DBNull.Value))
            mySql.SelectCommand.Parameters.AddWithValue("@FILE_FLAG", IIf(chkboxToFile.Checked, 1, DBNull.Value))
            mySql.SelectCommand.Parameters.AddWithValue("@FILE_NAME", sFileName.Trim)
            mySql.SelectCommand.CommandTimeout = gCommandTimeout
            mySql.Fill(DS_LOG_VIOLATIONS)
            ' Only RC 10 shows a message here. Other non-zero codes are just returned to the
            ' caller.
            iRC = DS_LOG_VIOLATIONS.Tables(0).Rows(0).Item("RC")
            WriteToLog = iRC
            If iRC <> 0 Then
                If iRC = 10 Then
                    MsgError("Ошибка при записи в Журнал факта формирования уведомления.", Me.Text)
                End If
            End If

        Catch ex As Exception
            WriteToLog = 10
            MsgError("Ошибка при записи в Журнал факта формирования уведомления." & vbCrLf & ex.Message.ToString, "Сообщение об ошибке")
            Exit Function
        Finally
            ' The Finally block closes the shared connection whether the insert succeeded or not.
            gConString.Close()
        End Try
    End Function
    Private Sub btnMake_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMake.Click
        ' The three word forms are passed to GetCorrectDeclension, which picks one to match the
        ' chosen-row count in the question.
        Dim ArrowStr() As String = {"уведомление", "уведомления", "уведомлений"}
        Dim sCAPSErr As String
        If Check() = True Then
            If BCCAS.Message.Question("Вы действительно хотите cформировать " & GridDoc.ChosenRows.Count.ToString() & " " & _
                                   GetCorrectDeclension(GridDoc.ChosenRows.Count, ArrowStr) & "?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
                ' The form stays disabled for the whole generation and is enabled again
                ' afterwards.
                SetFormDisabled()
                MakeUVED_VIOLATIONS()
                SetFormEnabled()
            End If

            ' This refresh runs even when the user answered No, as long as Check passed and the
            ' status filter is "not yet logged".
            If CmbStatusUved.SelectedIndex = 1 Then
                btnSelect_Click(sender, System.EventArgs.Empty)
            End If

        End If

        ' The settings are saved on every click, even when Check fails or the user cancels. A
        ' failed write skips the writes after it, except for the last one, which has no Exit Sub.
        sCAPSErr = "Ошибка записи информации в файл " & vbNewLine & gBCCASSETFileName
        Try
            SetPrivateIni(gAppName, "Letters_FIO", TxtFIO.Text, gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(sCAPSErr & vbNewLine & ex.ToString, _
                   MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        Try
            SetPrivateIni(gAppName, "Letters_DOL", TxtDOLGNOST.Text, gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(sCAPSErr & vbNewLine & ex.ToString, _
                   MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        Try
            SetPrivateIni(gAppName, "Letters_TELEFON", txtTELEFON.Text, gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(sCAPSErr & vbNewLine & ex.ToString, _
                   MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        Try
            ' Writes the same "doc"/"pdf" values that Load compares against.
            SetPrivateIni(gAppName, "Letters_FILE_TYPE_UVED_VIOLATIONS", IIf(rbtnDOC.Checked = True, "doc", "pdf"), gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(sCAPSErr & vbNewLine & ex.ToString, _
                   MsgBoxStyle.Exclamation, "Сообщение об ошибке")
        End Try
    End Sub
    ''' <summary>
    ''' Rules are checked in a fixed order: an action is chosen, the date is filled and not later
    ''' than the base date, a target folder is set when writing files, a template folder is set, and
    ''' at least one client is chosen. The first rule that fails shows a message, focuses the
    ''' related control and returns False.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False
        If chkboxToPrint.Checked = False And chkboxToFile.Checked = False And chkboxToLog.Checked = False Then
            Beep()
            MsgBox("Не указаны действия выполняемые при формировании уведомлений.", _
                   MsgBoxStyle.Exclamation, Me.Text)
            chkboxToPrint.Focus()
            Exit Function

        ElseIf chkboxToPrint.Checked = False And chkboxToFile.Checked = False And chkboxToLog.Checked = True Then
            Beep()
            MsgBox("Фиксация факта формирования уведомления имеет смысл," & vbNewLine & _
                   "только при выборе хотя бы ещё одного действия:" & vbNewLine & _
                   " - Печать на принтер ;" & vbNewLine & _
                   " - Запись в файлы (формат Word)", MsgBoxStyle.Exclamation, Me.Text)
            chkboxToPrint.Focus()
            Exit Function
        End If

        If TxtDATE_MAKE.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Заполните Дату формирования уведомлений.", _
                   MsgBoxStyle.Exclamation, Me.Text)
            TxtDATE_MAKE.Focus()
            Exit Function
        End If
        ' Both dates pass through FormatDateForEqual before comparison, so the text date is
        ' checked against gBaseDate in the same form.
        If FormatDateForEqual(TxtDATE_MAKE.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата формирования уведомлений не должна превышать текущую дату.", _
                   MsgBoxStyle.Exclamation, Me.Text)
            TxtDATE_MAKE.Focus()
            Exit Function
        End If
        If chkboxToFile.Checked = True Then
            If TxtFilePath.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Не указан каталог для уведомлений.", _
                       MsgBoxStyle.Exclamation, Me.Text)
                BtnFolderBrowser.Focus()
                Exit Function
            End If
        End If

        ' The template folder is required even when only printing is chosen.
        If TxtTemplatePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указан каталог с шаблонами уведомлений.", _
                   MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderTemplateBrowser.Focus()
            Exit Function
        End If

        If GridDoc.ChosenRows.Count = 0 Then
            Beep()
            MsgBox("В списке не выбран ни один Клиент.", _
                   MsgBoxStyle.Exclamation, Me.Text)
            GridDoc.Focus()
            Exit Function
        End If
        Check = True
    End Function
    Private Function CheckUslOtbora() As Boolean
        CheckUslOtbora = False
        CheckUslOtbora = True
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
