' Runs the not-sent tab of the form: checking the form fields, reading the filter controls,
' filling the grid from ZAPROS_KFM_ALL_SELECT, ticking operations and building the DBF file name,
' plus two database writes used while a file is made. FillGridNotSend stores the filter it applied
' in memResident_id, memDATA_BEG and memDATA_END. Check, through CheckEditFilter, stops when the
' controls no longer match those values, so the ticked rows belong to the list on screen.
' CountNotSend is the filtered row count and bounds the loops over grid rows here. SetDbfFileName
' rebuilds TxtFileName when the type, date or number changes, and Check requires the result to be
' 12 characters.
Imports System.Data.SqlClient
Imports System.Math
Imports System.IO
Imports ClosedXML
Imports ClosedXML.Excel

Partial Public Class Frm321P
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores the presenting date for one operation linked to file row ZAPROS_KFM_ID, and returns 0
    ''' to keep the record or -1 to drop it from the DBF file. The values are put straight into the
    ''' command text, so ZAPROS_KFM_ALL_ID and ZAPROS_KFM_ID must be number text. The procedure
    ''' answers with a result set whose first row holds RC.
    ''' </summary>
    Private Function SaveDATE_P(ByVal ZAPROS_KFM_ALL_ID As String, ByVal ZAPROS_KFM_ID As String, ByVal sDATE_P As String) As Integer
        Dim Ds As DataSet = New DataSet()

        Try
            Dim cmd As SqlDataAdapter = New SqlDataAdapter("EXECUTE ZAPROS_KFM_ALL_SAVE_DATE_P @BANK_ID	          = " & gBANK_ID.ToString & _
                                                           ",  @ZAPROS_KFM_ALL_ID  = " & ZAPROS_KFM_ALL_ID & _
                                                           ",  @ZAPROS_KFM_ID      = " & ZAPROS_KFM_ID & _
                                                           ",  @DATE_P             = " & FormatDateForSQL(sDATE_P) & _
                                                           ",  @RC   = 0", gConString)
            Ds.Clear()
            cmd.SelectCommand.CommandTimeout = gCommandTimeout
            cmd.Fill(Ds)

            Dim RC As Integer
            RC = CType(Ds.Tables(0).Rows(0)("RC"), Integer)
            ' RC 0 keeps the record and RC 10 drops it with a message. Any other RC reaches the
            ' end of the function, which returns the Integer default 0, so the record is kept.
            Select Case RC
                Case 0
                    Return (0)

                Case 10
                    Common.MsgError("Ошибка при сохранении порядкового номера сведений за год." & vbCrLf & _
                                    "Текущая запись не будет добавлена в DBF файл.", Me.Text)
                    Return (-1)
            End Select
        Catch ex As Exception
            ' An exception, including a result with no rows, drops the record and shows the full
            ' exception text.
            Common.MsgError("Ошибка при сохранении даты представления сведений." & vbCrLf & ex.ToString, Me.Text)
            Return (-1)
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Saves the contact person, phone code and phone to the settings file under keys prefixed by
    ''' the bank id, so each bank keeps its own values. Each write has its own Try, so one failed
    ''' write does not stop the others, and no error is reported.
    ''' </summary>
    Private Sub SaveFileMaker()
        Try
            SetPrivateIni(gAppName, gBANK_ID.ToString & "_REPORT_321_ISP", cmbFIO.Text.Trim, gBCCASSETFileName)
        Catch ex As Exception
        End Try

        Try
            SetPrivateIni(gAppName, gBANK_ID.ToString & "_REPORT_321_TEL_KOD", tbKOD_TELEFON.Text.Trim, gBCCASSETFileName)
        Catch ex As Exception
        End Try

        Try
            SetPrivateIni(gAppName, gBANK_ID.ToString & "_REPORT_321_TEL", txtTELEFON.Text.Trim, gBCCASSETFileName)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Calls ZAPROS_KFM_ALL_SET_PR_TO_REPORT once for each ticked row of the filtered list. RC 10
    ''' shows a message and stops the loop, so later rows are not sent; any other RC lets the loop
    ''' go on. An exception also ends the loop after a message, and the Finally closes the shared
    ''' connection on every exit.
    ''' </summary>
    Private Sub SavePR_INCLUDE_TO_REPORT()
        Dim Ds As DataSet = New DataSet()
        Dim k As Integer, RC As Integer
        Try
            For k = 0 To CountNotSend - 1
                If FGridNotSend(k, GetColNumberByName(FTS_NOTSEND, FTS_NOTSENDColumnsCount, "PR_TO_REP")) = True Then
                    Dim cmd As SqlDataAdapter = New SqlDataAdapter("EXECUTE ZAPROS_KFM_ALL_SET_PR_TO_REPORT @BANK_ID	            = " & gBANK_ID.ToString & _
                                                                   ",  @ZAPROS_KFM_ALL_ID      = " & FGridNotSend(k, GetColNumberByName(FTS_NOTSEND, FTS_NOTSENDColumnsCount, "ZAPROS_KFM_ALL_ID")) & ", " & _
                                                                   " @RC                     = 0", gConString)
                    ' Ds is reused across rows; Clear empties it so that Tables(0) holds this
                    ' call's result.
                    Ds.Clear()
                    cmd.SelectCommand.CommandTimeout = gCommandTimeout
                    cmd.Fill(Ds)

                    RC = CType(Ds.Tables(0).Rows(0)("RC"), Integer)
                    If RC = 0 Then
                    ElseIf RC = 10 Then
                        Common.MsgError("Ошибка при коррекции информации в таблице ZAPROS_KFM_ALL.", Me.Text)
                        Exit Sub
                    End If
                End If
            Next
            Exit Sub

        Catch ex As Exception
            Common.MsgError("Ошибка при коррекции информации в таблице VIOLATIONS." & vbCrLf & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when every check passes. The checks run in form order and stop at the
    ''' first failure, which beeps, explains and puts the focus on the control to fix. TypeOper
    ''' "NotSend" adds the list checks: a non-empty list at the start, and an unchanged filter plus
    ''' at least one ticked row at the end; any other value skips them.
    ''' </summary>
    Private Function Check(ByVal TypeOper As String) As Boolean
        Check = False

        If TypeOper = "NotSend" AndAlso CountNotSend = 0 Then
            Beep()
            MsgBox("Список операций пуст." & vbCrLf & _
                   "Воспользуйтесь функциональностью по обнаружению операции на основе автоматических рекомендаций" & vbCrLf & _
                   "или добавьте операции вручную.", MsgBoxStyle.Exclamation, Me.Text)
            BtnAdd.Focus()
            Exit Function
        End If

        If cmbFIO.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует ФИО ответственного лица.", MsgBoxStyle.Exclamation, Me.Text)
            cmbFIO.Focus()
            Exit Function
        End If

        If tbKOD_TELEFON.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Код города контактного телефона ответственного лица.", MsgBoxStyle.Exclamation, Me.Text)
            tbKOD_TELEFON.Focus()
            Exit Function
        End If

        If txtTELEFON.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Контактный телефон ответственного лица.", MsgBoxStyle.Exclamation, Me.Text)
            txtTELEFON.Focus()
            Exit Function
        End If

        If cmbTypeOper.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Тип операции по передаче файла.", MsgBoxStyle.Exclamation, Me.Text)
            cmbTypeOper.Focus()
            Exit Function
        End If

        If TxtNUM_Z.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Номер файла за текущий день.", MsgBoxStyle.Exclamation, Me.Text)
            TxtNUM_Z.Focus()
            Exit Function
        End If

        If TxtDATE_Z.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата формирования ОЭС.", MsgBoxStyle.Exclamation, Me.Text)
            TxtDATE_Z.Focus()
            Exit Function
        End If

        If TxtFileName.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Имя DBF-файла.", MsgBoxStyle.Exclamation, Me.Text)
            TxtFileName.Focus()
            Exit Function
        ElseIf TxtFileName.Text.Trim.Length <> 12 Then
            Beep()
            MsgBox("Некорректное Имя DBF-файла (количество символов не равно 12).", MsgBoxStyle.Exclamation, Me.Text)
            TxtFileName.Focus()
            Exit Function
        End If

        If TxtFilePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Путь к DBF-файлу.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowser.Focus()
            Exit Function
        End If

        If TypeOper = "NotSend" Then
            Dim tmp As Integer
            ' If the filter changed since the last fill, the grid no longer matches the controls,
            ' and the filter must be applied again before a file is made.
            tmp = CheckEditFilter()
            If tmp < 0 Then
                MsgBox("Условия отбора информации были изменены. Примените условия отбора.", MsgBoxStyle.Exclamation, Me.Text)
                btnRefreshFilter.Focus()
                Exit Function
            End If

            ' Only rows within the filtered count are checked, so ticks on hidden rows do not
            ' count.
            Dim CountChecked As Integer = 0
            For tmp = 0 To CountNotSend - 1
                If FGridNotSend(tmp, GetColNumberByName(FTS_NOTSEND, FTS_NOTSENDColumnsCount, "PR_TO_REP")) = True Then
                    CountChecked += 1
                End If
            Next
            If CountChecked = 0 Then
                MsgBox("Не выбраны операции из Списка операций для включения в электронное сообщение." & vbCrLf & _
                       "Осуществите выбор операций, которые необходимо включить в электронное сообщение," & vbCrLf & _
                       "с помощью мыши или кнопки <Выбрать все>.", MsgBoxStyle.Information, Me.Text)
                Exit Function
            End If
        End If

        Check = True

    End Function

    ''' <summary>
    ''' Checks the filter before a refresh: a resident entry must be present, and when both dates
    ''' are given the start must not be later than the end. One date or no date passes.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean
        CheckUslOtbora = False

        If cmbResidents.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Клиент Банка.", MsgBoxStyle.Exclamation, Me.Text)
            cmbResidents.Focus()
            Exit Function
        End If

        If tbDATA_BEG.Text.Trim.Length <> 0 And tbDATA_END.Text.Trim.Length <> 0 Then
            If FormatDateForEqual(tbDATA_BEG.Text) > FormatDateForEqual(tbDATA_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbDATA_BEG.Focus()
                Exit Function
            End If
        End If

        CheckUslOtbora = True
    End Function

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' Turns the filter controls into SQL text for FillGridNotSend and CheckEditFilter. A
    ''' cmbResidents index above 0 maps to row index - 1 of DS_Residents; index 0, no choice or an
    ''' empty date gives the literal NULL. Because the values go straight into the command text,
    ''' that literal reaches the procedure as SQL NULL.
    ''' </summary>
    Private Sub DefParamFilter(ByRef RESIDENT_ID As String, _
                               ByRef DATA_BEG As String, _
                               ByRef DATA_END As String)

        'RESIDENT_ID
        If cmbResidents.SelectedIndex > 0 Then
            RESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString.Trim
        Else
            RESIDENT_ID = "NULL"
        End If

        'DATA_BEG
        If tbDATA_BEG.Text.Trim.Length > 0 Then
            DATA_BEG = FormatDateForSQL(tbDATA_BEG.Text.Trim)
        Else
            DATA_BEG = "NULL"
        End If

        'DATA_END
        If tbDATA_END.Text.Trim.Length > 0 Then
            DATA_END = FormatDateForSQL(tbDATA_END.Text.Trim)
        Else
            DATA_END = "NULL"
        End If
    End Sub

    Private Sub DefButtons()
        ' The list buttons are usable only when the filtered list has rows.
        If CountNotSend > 0 Then
            btnEdit.Enabled = True
            btnDel.Enabled = True
            btnSelectAll.Enabled = True
            btnUnSelectAll.Enabled = True
            btnMakeFileZapros.Enabled = True
            btnToExcel.Enabled = True
        Else
            btnEdit.Enabled = False
            btnDel.Enabled = False
            btnSelectAll.Enabled = False
            btnUnSelectAll.Enabled = False
            btnMakeFileZapros.Enabled = False
            btnToExcel.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the not-sent grid. It reads every operation matching the filter, then narrows them
    ''' on the client with the row filter chosen by intFiltrNotSend.
    ''' </summary>
    Private Sub FillGridNotSend()
        Dim Ds As DataSet = New DataSet()
        Dim src As DataView = New DataView()
        Dim RESIDENT_ID As String = ""
        Dim DATA_BEG As String = ""
        Dim DATA_END As String = ""

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Try
            DefParamFilter(RESIDENT_ID, DATA_BEG, DATA_END)
            ' The filter is stored before the query runs, so it stays stored even if the query
            ' then fails.
            memResident_id = RESIDENT_ID
            memDATA_BEG = DATA_BEG
            memDATA_END = DATA_END

            Dim cmd As SqlDataAdapter = New SqlDataAdapter("EXECUTE ZAPROS_KFM_ALL_SELECT  @BANK_ID                = " & gBANK_ID.ToString & ",  " & _
                                                           "@NSET                   = @NSET, " & _
                                                           " @RESIDENT_ID            =  " & RESIDENT_ID & ", " & _
                                                           " @DATA_BEG             =  " & DATA_BEG & ", " & _
                                                           " @DATA_END             =  " & DATA_END, gConString)
            ' A Nothing gUserNSet is sent as an empty string.
            cmd.SelectCommand.Parameters.AddWithValue("@NSET", If(gUserNSet, ""))
            cmd.SelectCommand.CommandTimeout = gCommandTimeout
            Ds.Clear()
            cmd.Fill(Ds, "KFM")
            FGridNotSend.TableStyles.Clear()
            FGridNotSend.DataSource = Nothing
            FGridNotSend.DataMember = Nothing
            src = Ds.Tables(0).DefaultView

            ' Values outside 0 to 4 leave RowFilter empty, which shows every row, as 0 does.
            Select Case intFiltrNotSend
                Case 0 'Все операциии
                    src.RowFilter = ""
                Case 1 'Только  добавленные пользователем
                    src.RowFilter = "PR_USER_ADD = 'Ручной ввод'"
                Case 2 'Только рекомендованные системой
                    src.RowFilter = "PR_USER_ADD = 'Рекомендовано системой' OR PR_USER_ADD = 'Рекомендовано системой и проверено пользователем'"
                Case 3 'Только рекомендованные системой и НЕ проверенные пользователем
                    src.RowFilter = "PR_USER_ADD = 'Рекомендовано системой'"
                Case 4 'Только рекомендованные системой и проверенные пользователем
                    src.RowFilter = "PR_USER_ADD = 'Рекомендовано системой и проверено пользователем'"
            End Select

            ' Mono's DataGrid rebuilds a style added after the DataSource from the data's columns: the style comes first.
            If FTS_NOTSEND Is Nothing Then
                SetTSForGrids("Frm321P_NOTSEND", "KFM", FTS_NOTSEND, FTS_NOTSENDColumnsCount, gGridFrm321P_NOTSEND, gGridFrm321P_NOTSEND_Flag_User)
            End If
            FGridNotSend.TableStyles.Clear()
            FGridNotSend.TableStyles.Add(FTS_NOTSEND)

            FGridNotSend.DataSource = src
            ' CountNotSend counts the rows after the row filter, not the rows the procedure
            ' returned.
            CountNotSend = src.Count()

            DefButtons()
            ' The label shows position and total, for example "1 / 15" with the first of 15 rows
            ' current, or "0 / 0" for an empty list.
            LbCountNotSend.Text = IIf(CountNotSend = 0, "0", (FGridNotSend.CurrentCell.RowNumber + 1).ToString).ToString & " / " & CountNotSend.ToString

            lbNamerNotSend.Text = ""
            If CountNotSend > 0 Then
                lbNamerNotSend.Text = IIf(CountNotSend = 0, "", FGridNotSend.Item(FGridNotSend.CurrentRowIndex, GetColNumberByName(FTS_NOTSEND, FTS_NOTSENDColumnsCount, "NAMER")).ToString.Trim)
            End If

            If CountNotSend > 0 Then FGridNotSend.Select(0)

        Catch ex As Exception
            MsgError("Ошибка при выполнении хранимой процедуры ZAPROS_KFM_ALL_SELECT." & vbCrLf & ex.ToString, Me.Text)
        Finally
            gConString.Close()
            Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Selects the current row again on every repaint, so the highlight survives a redraw.
    ''' </summary>
    Private Sub GridDoc_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GridNotSend.Paint
        If FGridNotSend.CurrentRowIndex >= 0 Then
            FGridNotSend.Select(FGridNotSend.CurrentRowIndex)
        End If
    End Sub

    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridNotSend.CurrentCellChanged
        LbCountNotSend.Text = IIf(CountNotSend = 0, "0", (FGridNotSend.CurrentRowIndex + 1).ToString) & " / " & CountNotSend.ToString()
        lbNamerNotSend.Text = If(CountNotSend = 0, "", _
                          FGridNotSend.Item(FGridNotSend.CurrentRowIndex, _
                                            CInt(GetColNumberByName(FTS_NOTSEND, _
                                                                    FTS_NOTSENDColumnsCount, _
                                                                    "NAMER").ToString.Trim())))
    End Sub

    ''' <summary>
    ''' A click counts only when it lands on a data row in the PR_TO_REP column, and it flips the
    ''' tick there. A row whose PR_USER_ADD is exactly "Рекомендовано системой" cannot be ticked.
    ''' The value that adds "и проверено пользователем" passes, because the comparison is exact.
    ''' </summary>
    Private Sub GridDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridNotSend.Click
        Dim Curs As Point = GridNotSend.PointToClient(Control.MousePosition)
        Dim hti As DataGrid.HitTestInfo = GridNotSend.HitTest(Curs)
        If hti.Row >= 0 And hti.Column = GetColNumberByName(FTS_NOTSEND, FTS_NOTSENDColumnsCount, "PR_TO_REP") Then
            If FGridNotSend.Item(hti.Row, GetColNumberByName(FTS_NOTSEND, FTS_NOTSENDColumnsCount, "PR_USER_ADD")).ToString.Trim = "Рекомендовано системой" Then
                MsgBox("Данная операция рекомендована системой автоматически." & vbCrLf & _
                       "Для включения операции в ОЭС необходимо в режиме коррекции произвести заполнение" & vbCrLf & _
                       " обязательного реквизита - назначение платежа, основание проведения операции.", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            GridNotSend(hti.Row, GetColNumberByName(FTS_NOTSEND, FTS_NOTSENDColumnsCount, "PR_TO_REP")) = Not CBool(GridNotSend(hti.Row, GetColNumberByName(FTS_NOTSEND, FTS_NOTSENDColumnsCount, "PR_TO_REP")))
        End If
    End Sub

    ''' <summary>
    ''' Returns -1 when any of the three filter values, rendered by DefParamFilter now, differs from
    ''' the values stored at the last fill, and 0 otherwise.
    ''' </summary>
    Private Function CheckEditFilter() As Integer
        Dim RESIDENT_ID As String = ""
        Dim DATA_BEG As String = ""
        Dim DATA_END As String = ""

        Call DefParamFilter(RESIDENT_ID, DATA_BEG, DATA_END)
        If RESIDENT_ID <> memResident_id Or _
           DATA_BEG <> memDATA_BEG Or _
           DATA_END <> memDATA_END Then
            Return (-1)
        Else
            Return (0)
        End If
    End Function

    ''' <summary>
    ''' Builds TxtFileName from the form; a missing type, date or number leaves its part empty, and
    ''' the shorter name then fails the length check in Check. gBankBIK must have at least 9
    ''' characters, or Substring throws.
    ''' </summary>
    Private Sub SetDbfFileName()
        Dim NomInsPart1 As String = ""
        Dim NomInsPart2 As String = ""
        Dim NomInsPart3 As String = ""

        If cmbTypeOper.Text.Trim.Length > 0 Then
            ' Uses the first character of the selected operation type.
            NomInsPart1 = cmbTypeOper.Items(cmbTypeOper.SelectedIndex).ToString.Trim.Substring(0, 1)
        Else
            NomInsPart1 = ""
        End If

        If TxtDATE_Z.Text.Trim.Length > 0 Then
            ' Uses the first two characters of the date text.
            NomInsPart2 = TxtDATE_Z.Text.Substring(0, 2)
        Else
            NomInsPart2 = ""
        End If

        If TxtNUM_Z.Text.Trim.Length > 0 Then
            NomInsPart3 = TxtNUM_Z.Text.Trim.PadLeft(2, "0"c)
        Else
            NomInsPart3 = ""
        End If

        ' BIK characters 5 to 9, then the type and date parts, then a dot, then the padded number
        ' and a closing 1. For number 7 the part after the dot is "071".
        TxtFileName.Text = gBankBIK.Trim.Substring(4, 5) & NomInsPart1 & NomInsPart2 & "." & NomInsPart3 & "1"
    End Sub

    Private Sub SetFormDisabled()
        GbFIO.Enabled = False
        GbDbfFile.Enabled = False
        GbUslOtbora.Enabled = False
        GbDbfContent.Enabled = False
    End Sub

    Private Sub SetFormEnabled()
        GbFIO.Enabled = True
        GbDbfFile.Enabled = True
        GbUslOtbora.Enabled = True
        GbDbfContent.Enabled = True
    End Sub

    Private Sub BtnFolderBrowser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim DefaultDir As String
        DefaultDir = TxtFilePath.Text.Trim

        If DefaultDir.Length > 0 Then
            ' A trailing backslash is removed before the existence check.
            If DefaultDir.Substring(DefaultDir.Length - 1, 1) = "\" Then
                DefaultDir = DefaultDir.Substring(0, DefaultDir.Length - 1)
            End If

            Try
                ' Dir returns an empty string when no such folder exists, and the dialog then
                ' opens at its default. An error during the check is ignored in the same way.
                If Dir(DefaultDir, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = DefaultDir
                End If
            Catch ex As Exception
            End Try
        End If

        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            TxtFilePath.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub


    ''' <summary>
    ''' The name is rebuilt on every change to the number, after the input filter has run.
    ''' </summary>
    Private Sub TxtNUM_Z_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNUM_Z.TextChanged
        FiltrInputNumber(TxtNUM_Z)
        SetDbfFileName()
    End Sub

    Private Sub TxtNUM_Z_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNUM_Z.KeyDown
        ' Enter moves the focus to the next control in tab order, and Handled stops the default
        ' key handling.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub TxtDATE_Z_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDATE_Z.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbFIO_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub TxtDOLGNOST_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbKOD_TELEFON.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter in the phone field jumps straight to cmbTypeOper instead of following tab order.
    ''' </summary>
    Private Sub txtTELEFON_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTELEFON.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbTypeOper.Focus()
        End If
    End Sub

    Private Sub cmbResidents_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub txtD_PRED_BANK_BEG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATA_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter in the end date jumps to cmbFIO, leaving the filter group.
    ''' </summary>
    Private Sub txtD_PRED_BANK_END_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATA_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbFIO.Focus()
        End If
    End Sub

    Private Sub tbD_CALC_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATA_BEG.LostFocus
        FormatInputDate(tbDATA_BEG)
    End Sub

    Private Sub tbD_CALC_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATA_BEG.TextChanged
        FiltrInputDate(tbDATA_BEG)
    End Sub

    Private Sub txtD_DOC_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATA_END.LostFocus
        FormatInputDate(tbDATA_END)
    End Sub

    Private Sub txtD_DOC_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATA_END.TextChanged
        FiltrInputDate(tbDATA_END)
    End Sub


    ''' <summary>
    ''' The date feeds the file name only after FormatInputDate runs on leaving the field; typing
    ''' alone does not rebuild the name.
    ''' </summary>
    Private Sub TxtDATE_Z_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDATE_Z.LostFocus
        FormatInputDate(TxtDATE_Z)
        SetDbfFileName()
    End Sub

    Private Sub TxtDATE_Z_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDATE_Z.TextChanged
        FiltrInputDate(TxtDATE_Z)
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    ''' <summary>
    ''' Refreshes the grid of the open tab. During the refresh the filter and file groups and all
    ''' list buttons are off. Only the two groups are switched back on here; the list buttons come
    ''' back only through the fill method, which FillGridNotSend does through DefButtons.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshFilter.Click
        If Not CheckUslOtbora() Then Exit Sub

        GbDbfFile.Enabled = False
        GbUslOtbora.Enabled = False
        btnSelectAll.Enabled = False
        btnUnSelectAll.Enabled = False
        btnMakeFileZapros.Enabled = False
        btnToExcel.Enabled = False
        btnEdit.Enabled = False
        btnDel.Enabled = False

        Select Case TabOperations.SelectedTab.Name.Trim.ToUpper
            Case TabNotSend.Name.ToUpper
                FillGridNotSend()
            Case TabMonitor.Name.ToUpper
                FillGridMonitor()
            Case TabSend.Name.ToUpper
                FillGridSend()
        End Select

        GbDbfFile.Enabled = True
        GbUslOtbora.Enabled = True
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearFilter.Click
        ' Index 0 of cmbResidents is the entry that DefParamFilter turns into NULL. Clearing does
        ' not refresh the grid, so if the filter differed, CheckEditFilter reports a change until
        ' the filter is applied.
        If cmbResidents.Items.Count > 0 Then cmbResidents.SelectedIndex = 0
        tbDATA_BEG.Text = ""
        tbDATA_END.Text = ""
    End Sub

    ''' <summary>
    ''' Ticks every row of the filtered list except those whose PR_USER_ADD is exactly
    ''' "Рекомендовано системой", which are unticked, then restores the current row.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Dim i As Integer
        Dim SaveIndex As Integer
        SaveIndex = GridNotSend.CurrentRowIndex

        For i = 0 To CountNotSend - 1
            If FGridNotSend.Item(i, GetColNumberByName(FTS_NOTSEND, FTS_NOTSENDColumnsCount, "PR_USER_ADD")).ToString.Trim = "Рекомендовано системой" Then
                FGridNotSend(i, GetColNumberByName(FTS_NOTSEND, FTS_NOTSENDColumnsCount, "PR_TO_REP")) = False
            Else
                FGridNotSend(i, GetColNumberByName(FTS_NOTSEND, FTS_NOTSENDColumnsCount, "PR_TO_REP")) = True
            End If
        Next
        FGridNotSend.CurrentRowIndex = SaveIndex
    End Sub

    Private Sub btnUnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click
        Dim i As Integer
        Dim SaveIndex As Integer
        SaveIndex = GridNotSend.CurrentRowIndex

        For i = 0 To CountNotSend - 1
            FGridNotSend(i, GetColNumberByName(FTS_NOTSEND, FTS_NOTSENDColumnsCount, "PR_TO_REP")) = False
        Next
        FGridNotSend.CurrentRowIndex = SaveIndex
    End Sub

    Private Sub txtTELEFON_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTELEFON.TextChanged
        FiltrInputNumber(txtTELEFON)
    End Sub

    Private Sub cmbTypeOper_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTypeOper.SelectedIndexChanged
        ' Changing the type rebuilds the file name, whose sixth character comes from it.
        SetDbfFileName()
    End Sub
End Class
