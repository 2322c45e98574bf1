''' <summary>
''' Lets the user pick a resident and a date range, load the matching records into a grid with a
''' checkbox column, and write one query XML file for the checked records. Loading goes from
''' btnSelect_Click through CheckUslOtbora to FillGrid_DT, which runs P788_INFO_SELECT into the "ES"
''' table of DSXml and rebuilds the shared table style ts. Generating goes from btnMakeXML_Click
''' through Check, FillFullPathToXML and MakeZapros. MakeZapros calls UpdateStatus for each checked
''' row, then MakeFileZapros saves the XML returned by P788_QUERY_MAKE. Check must run before
''' MakeZapros, because it stores the checked-row count in intCountSelectDT for the progress text.
''' GridDocCount, tsColumnsCount and ts are rewritten on every load and read by the grid event
''' handlers and the select-all buttons.
''' </summary>
Public Class Frm788P_ZAPROS
    Dim sFileProtokol As String = ""
    ''' <summary>
    ''' Holds the "ES" table that the grid binds to, so checkbox changes made through the grid end
    ''' up here. Check and MakeZapros read SELECT_FLAG from this table's first table.
    ''' </summary>
    Dim DSXml As New DataSet()
    ''' <summary>
    ''' One table style is reused across reloads. FillGrid_DT clears and rebuilds its column styles
    ''' each time, and GetColNumberByName searches it to find column positions by name.
    ''' </summary>
    Dim ts As New DataGridTableStyle()
    ''' <summary>
    ''' Number of column styles added by the last load; it is passed to GetColNumberByName as the
    ''' number of columns to search.
    ''' </summary>
    Dim tsColumnsCount As Integer = 0
    ''' <summary>
    ''' Row count of the last load, reset to zero whenever the grid is cleared. It drives the
    ''' "current / total" label and the select-all loops.
    ''' </summary>
    Dim GridDocCount As Integer = 0
    ''' <summary>
    ''' Set by Check to the number of checked rows and read only for the progress text in
    ''' MakeZapros.
    ''' </summary>
    Dim intCountSelectDT As Integer
    ''' <summary>
    ''' Resident rows from VK.Read_Residents. Combo item n (n&gt;0) corresponds to row n-1, because
    ''' item 0 is the "all" entry.
    ''' </summary>
    Dim DS_Residents As New DataSet()

    Private Sub Frm788P_ZAPROS_Load(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both dates default to the same day, so the initial range covers one day and passes the
        ' checks in CheckUslOtbora.
        tbD_BEG.Text = Format(gBaseDate, "dd.MM.yyyy")
        tbD_END.Text = Format(gBaseDate, "dd.MM.yyyy")

        TbFilePath.Text = gPathToZAPROS788P
        ' A missing stored folder only produces a warning here. Check rejects a nonexistent folder
        ' later, when the user tries to generate.
        If gPathToZAPROS788P.Trim.Length > 0 Then
            If Not System.IO.Directory.Exists(gPathToZAPROS788P) Then
                MsgBox("Указан не существующий путь к каталогу с запросами.", _
                        MsgBoxStyle.Exclamation, Me.Text)
            End If
        End If

        ' Contact details are restored from the settings file. btnMakeXML_Click writes them back
        ' after Check passes, under keys prefixed with gBANK_ID.
        tbNAMEB.Text = VK.ReadValueFromSetFileByBank_ID("788P_ZAPROS_NAMEB")
        tbFIO_F.Text = VK.ReadValueFromSetFileByBank_ID("788P_ZAPROS_F")
        tbFIO_I.Text = VK.ReadValueFromSetFileByBank_ID("788P_ZAPROS_I")
        tbFIO_O.Text = VK.ReadValueFromSetFileByBank_ID("788P_ZAPROS_O")
        tbDOL.Text = VK.ReadValueFromSetFileByBank_ID("788P_ZAPROS_DOL")
        tbTEL.Text = VK.ReadValueFromSetFileByBank_ID("788P_ZAPROS_TEL")
        tbEMAIL.Text = VK.ReadValueFromSetFileByBank_ID("788P_ZAPROS_EMAIL")

        ' The "all" entry is added first, and FillGrid_DT relies on this by subtracting one from
        ' SelectedIndex to reach the resident row.
        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()
        ' A non-zero result empties the combo completely, leaving no selection. btnClear_Click
        ' checks Items.Count before setting the index because of this case.
        If VK.Read_Residents(CType(cmbResidents, Object), DS_Residents, True, -1) <> 0 Then
            cmbResidents.Items.Clear()
        Else
            cmbResidents.SelectedIndex = 0
        End If

        ' These buttons stay off until FillGrid_DT loads at least one row.
        btnSelectAll.Enabled = False
        btnUnSelectAll.Enabled = False
        btnMakeXML.Enabled = False

        cmbResidents.Focus()

        SetLabelsBold(CType(Me, Control))

    End Sub

    ''' <summary>
    ''' Writes the target folder into the caller's variable: the trimmed base path, plus the
    ''' subfolder name when the checkbox is ticked and the name is not blank. For example, "C:\Q"
    ''' with "batch1" gives "C:\Q\batch1". The subfolder is created here, before any database work,
    ''' so it exists even if generation later fails.
    ''' </summary>
    Private Sub FillFullPathToXML(ByRef Path As String)
        Path = TbFilePath.Text.Trim
        If chkNewDirectory.Checked And tbNewDirectory.Text.Trim.Length > 0 Then
            Path = Path & "\" & tbNewDirectory.Text.Trim
            If Not System.IO.Directory.Exists(Path) Then
                System.IO.Directory.CreateDirectory(Path)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Runs validation, folder resolution and generation, then reloads the grid, re-enables the
    ''' form and saves the contact fields and, if no folder was configured before, the base path.
    ''' </summary>
    Private Sub btnMakeXML_Click(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) Handles btnMakeXML.Click

        Dim sPathToQuery As String = ""

        ' Check also stores the checked-row count that MakeZapros shows in its progress text.
        If Check() Then

            FillFullPathToXML(sPathToQuery)

            ' The form is locked because MakeZapros calls Application.DoEvents, which would
            ' otherwise let other clicks run in the middle of its loop and reload or close the
            ' data it is iterating.
            SetFormDisabled()

            If MakeZapros(sPathToQuery) Then

                MsgBox("Запрос по выбранным из списка ДТ сформирован и записан в каталог:" & vbCrLf _
                        & sPathToQuery & vbCrLf & vbCrLf & vbCrLf _
                        & "Внимание !" & vbCrLf _
                        & "Для дальнейшего формирования архивного файла запрос необходимо снабдить " & vbCrLf _
                        & "кодом аутентификации и зашифровать с использованием ключа шифрования.", _
                        MsgBoxStyle.OkOnly, Me.Text)

                ' The grid is reloaded without the "nothing found" message so that it shows the
                ' statuses just changed by UpdateStatus.
                FillGrid_DT(False)
            End If

            SetFormEnabled()

            'сохранить реквизиты новой формы из полей ввода в SetFile 
            Try
                ' The settings are saved whenever Check passed, whether or not generation
                ' succeeded. Each key sits in its own Try, so one failed write is ignored and does
                ' not stop the rest. With gBANK_ID 5 the key is "5_788P_ZAPROS_NAMEB".
                Call INIFILES.SetPrivateIni(gAppName, _
                                            CStr(gBANK_ID) & "_788P_ZAPROS_NAMEB", _
                                            tbNAMEB.Text, _
                                            gBCCASSETFileName)
            Catch ex As Exception
            End Try

            Try
                Call INIFILES.SetPrivateIni(gAppName, _
                                            CStr(gBANK_ID) & "_788P_ZAPROS_F", _
                                            tbFIO_F.Text, _
                                            gBCCASSETFileName)
            Catch ex As Exception
            End Try

            Try
                Call INIFILES.SetPrivateIni(gAppName, _
                                            CStr(gBANK_ID) & "_788P_ZAPROS_I", _
                                            tbFIO_I.Text, _
                                            gBCCASSETFileName)
            Catch ex As Exception
            End Try

            Try
                ' Check never requires this field or the e-mail field, so an empty value is saved
                ' as is.
                Call INIFILES.SetPrivateIni(gAppName, _
                                            CStr(gBANK_ID) & "_788P_ZAPROS_O", _
                                            tbFIO_O.Text, _
                                            gBCCASSETFileName)
            Catch ex As Exception
            End Try

            Try
                Call INIFILES.SetPrivateIni(gAppName, _
                                            CStr(gBANK_ID) & "_788P_ZAPROS_DOL", _
                                            tbDOL.Text, _
                                            gBCCASSETFileName)
            Catch ex As Exception
            End Try

            Try
                Call INIFILES.SetPrivateIni(gAppName, _
                                            CStr(gBANK_ID) & "_788P_ZAPROS_TEL", _
                                            tbTEL.Text, _
                                            gBCCASSETFileName)
            Catch ex As Exception
            End Try

            Try
                Call INIFILES.SetPrivateIni(gAppName, _
                                            CStr(gBANK_ID) & "_788P_ZAPROS_EMAIL", _
                                            tbEMAIL.Text, _
                                            gBCCASSETFileName)
            Catch ex As Exception
            End Try

            ' The folder is remembered only when none was configured before; an already configured
            ' path is never replaced from here. The global and the stored setting are updated
            ' together.
            If gPathToZAPROS788P.Trim.Length = 0 Then
                gPathToZAPROS788P = TbFilePath.Text.Trim
                Try
                    VK.SetPath(False, "PathToZAPROS788P", TbFilePath.Text.Trim)
                Catch ex As Exception
                End Try
            End If

        End If

    End Sub

    ''' <summary>
    ''' Validates in a fixed order and stops at the first failure with a beep, a message and focus
    ''' on the control to correct. Every early exit jumps to ExitSub, where the function still holds
    ''' False.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False
        Dim i As Integer
        Dim cntDocSelect As Integer = 0

        'Проверить, задан ли Путь к каталогу с запросами
        If TbFilePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Путь к каталогу с запросами.", _
                    MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowser.Focus()
            GoTo ExitSub
        End If
        'Проверить, существует ли указанный Путь к каталогу с запросами
        If Not System.IO.Directory.Exists(TbFilePath.Text.Trim) Then
            Beep()
            MsgBox("Указан не существующий путь к каталогу с запросами.", _
                    MsgBoxStyle.Exclamation, Me.Text)
            TbFilePath.Focus()
            GoTo ExitSub
        End If
        'Если задан флаг создания нового каталога, проверить, задано ли Наименование нового каталога
        If (chkNewDirectory.Checked AndAlso (tbNewDirectory.Text.Trim.Length = 0)) Then
            Beep()
            MsgBox("Не указано наименование нового каталога.", _
                    MsgBoxStyle.Exclamation, Me.Text)
            tbNewDirectory.Focus()
            GoTo ExitSub
        End If

        ' Only emptiness is checked here. The ordering and not-after-current-date rules live in
        ' CheckUslOtbora, which btnSelect_Click runs before loading.
        If tbD_BEG.Text.Trim.Length = 0 Or tbD_END.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Диапазон Дат платежа (зачисления).", MsgBoxStyle.Exclamation, Me.Text)
            tbD_BEG.Focus()
            GoTo ExitSub
        End If

        If tbNAMEB.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите наименование уполномоченного Банка.", MsgBoxStyle.Exclamation, Me.Text)
            tbNAMEB.Focus()
            GoTo ExitSub
        End If

        ' Unlike these required fields, tbFIO_O and tbEMAIL are never checked, so they may be sent
        ' empty to P788_QUERY_MAKE.
        If tbFIO_F.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите фамилию исполнителя, сформировавшего запрос.", _
                   MsgBoxStyle.Exclamation, Me.Text)
            tbFIO_F.Focus()
            GoTo ExitSub
        End If

        If tbFIO_I.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите имя исполнителя, сформировавшего запрос.", _
                   MsgBoxStyle.Exclamation, Me.Text)
            tbFIO_I.Focus()
            GoTo ExitSub
        End If

        If tbDOL.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите должность исполнителя, сформировавшего запрос.", _
                   MsgBoxStyle.Exclamation, Me.Text)
            tbDOL.Focus()
            GoTo ExitSub
        End If

        If tbTEL.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите телефон исполнителя, сформировавшего запрос.", _
                   MsgBoxStyle.Exclamation, Me.Text)
            tbTEL.Focus()
            GoTo ExitSub
        End If

        ' An OKATO code shorter than two characters, including an empty one, counts as missing.
        ' Focus goes to tbNAMEB because the code comes from the bank's details, not from any field
        ' on this form.
        If BCCAS.Current.Bank.OKATO.Length < 2 Then
            Beep()
            MsgBox("Отсутствует код ОКАТО в реквизитах текущего уполномоченного Банка (Филиала Банка). " & _
                   "Код ОКАТО входит в информацию запроса." & vbCrLf & vbCrLf & _
                   "Обратитесь к администратору АСВКБ, " & _
                   "чтобы обновить реквизиты Банка (Филиала Банка) в приложении """ & BCCAS.Application.GetName(BCCAS.ApplicationType.SubordinatedInstitutions) & """." & _
                   " Затем повторно выполните вход в данную информационную область Банка (Филиала Банка)." _
                   , MsgBoxStyle.Exclamation, Me.Text)
            tbNAMEB.Focus()
            GoTo ExitSub
        End If

        ' Counts the rows whose SELECT_FLAG is True. The loop bound uses the first table and the
        ' row access uses the table named by ts.MappingName; FillGrid_DT sets that name to "ES",
        ' so both refer to the same table.
        For i = 0 To DSXml.Tables(0).Rows.Count - 1
            If DSXml.Tables(ts.MappingName.Trim.ToString()).Rows(i).Item("SELECT_FLAG") = True Then
                cntDocSelect = cntDocSelect + 1
            End If
        Next
        intCountSelectDT = cntDocSelect

        If cntDocSelect = 0 Then
            Beep()
            MsgBox("В списке не выбрано ни одино ДТ.", MsgBoxStyle.Exclamation, Me.Text)
            GridDoc.Focus()
            GoTo ExitSub
        End If

        ' Return True leaves before the ExitSub label, so only a fully passed check returns True.
        Return True
ExitSub:
    End Function

    ''' <summary>
    ''' Guards a load: both dates must be present, begin must not be after end, and neither may be
    ''' after gBaseDate. Equal dates are allowed and give a one-day range.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean

        CheckUslOtbora = False

        'Проверить наличие и корректность даты
        If tbD_BEG.Text.Trim.Length = 0 Or tbD_END.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
            tbD_BEG.Focus()
            GoTo ExitSub
        End If
        If tbD_BEG.Text.Trim.Length <> 0 And tbD_END.Text.Trim.Length <> 0 Then
            If FormatDateForEqual(tbD_BEG.Text) > FormatDateForEqual(tbD_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_BEG.Focus()
                GoTo ExitSub
            End If
        End If
        ' Each end is checked separately against gBaseDate, so a range ending exactly on gBaseDate
        ' passes.
        If FormatDateForEqual(tbD_BEG.Text.Trim) > _
               FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Даты, указанные в диапазоне, не должны превышать текущую дату.", _
                    MsgBoxStyle.Exclamation, Me.Text)
            tbD_BEG.Focus()
            GoTo ExitSub
        End If
        If FormatDateForEqual(tbD_END.Text.Trim) > _
               FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Даты, указанные в диапазоне, не должны превышать текущую дату.", _
                    MsgBoxStyle.Exclamation, Me.Text)
            tbD_END.Focus()
            GoTo ExitSub
        End If

        Return True

ExitSub:
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears the grid, runs P788_INFO_SELECT into DSXml, rebinds it, rebuilds the column styles,
    ''' then updates the counter, the name label and the buttons. pFlagShowMsg decides whether an
    ''' empty result is announced. Returned columns that no Case matches get no style and do not
    ''' appear in the grid, although they stay in DSXml; MakeZapros reads DT_ID this way.
    ''' </summary>
    Private Sub FillGrid_DT(ByVal pFlagShowMsg As Boolean)

        Dim sComm As String
        Dim DaXml As SqlClient.SqlDataAdapter
        Dim i As Integer

        Dim ts_Column As DataGridTextBoxColumn
        Dim ts_Column_Bool As DataGridBoolColumn

        ' The literal text NULL is placed in the command, so the procedure receives SQL NULL for
        ' "all residents" or an empty date.
        Dim sResident_ID As String = "NULL"
        Dim sD_BEG As String = "NULL"
        Dim sD_END As String = "NULL"

        Try

            Me.GridDoc.CaptionVisible = False
            Me.GridDoc.CaptionText = ""
            LbCount.Text = ""
            LbToolBar.Text = ""
            GridDocCount = 0

            GridDoc.DataSource = Nothing
            GridDoc.TableStyles.Clear()

            ' SelectedIndex 0 is the "all" entry and keeps NULL. Index 3, for example, reads
            ' RESIDENT_ID from DS_Residents row 2.
            If (cmbResidents.SelectedIndex > 0) Then
                sResident_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim
            End If
            If tbD_BEG.Text.Trim.Length > 0 Then sD_BEG = FormatDateForSQL(tbD_BEG.Text.Trim)
            If tbD_END.Text.Trim.Length > 0 Then sD_END = FormatDateForSQL(tbD_END.Text.Trim)

            ' With gBANK_ID 5 and all residents, the command begins "EXECUTE P788_INFO_SELECT
            ' @BANK_ID = 5, @RESIDENT_ID = NULL, @FLAG_INFO_RESULT = 1". The dates follow in the
            ' form FormatDateForSQL produces.
            sComm = "EXECUTE P788_INFO_SELECT " & _
                    " @BANK_ID              = " & gBANK_ID.ToString & _
                     ",  @RESIDENT_ID          = " + sResident_ID + _
                     ",  @FLAG_INFO_RESULT     = 1, " & _
                     "@D_BEG                = " & sD_BEG & _
                     ",  @D_END                = " & sD_END

            DaXml = New SqlClient.SqlDataAdapter(sComm, gConString)
            ' DSXml is cleared rather than replaced, so the grid binding and the Check and
            ' MakeZapros code keep working on the same object.
            DSXml.Clear()

            DaXml.SelectCommand.CommandTimeout = gCommandTimeout
            DaXml.Fill(DSXml, "ES")

            GridDoc.Enabled = True
            GridDoc.DataSource = DSXml
            GridDoc.DataMember = "ES"
            tsColumnsCount = 0

            ts.GridColumnStyles.Clear()
            ts.AllowSorting = True
            ' User editing is off. The checkbox is changed by GridDoc_Click and the select-all
            ' handlers, which write through the grid indexer.
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ' The style's MappingName must equal the DataMember "ES", or the grid would not apply
            ' these column settings.
            ts.MappingName = "ES"
            ts.RowHeadersVisible = True

            ts.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))

            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke
            ts.PreferredRowHeight = 19


            For i = 0 To DSXml.Tables(0).Columns.Count - 1

                ' Both column objects are created on each pass, and only the one matching the
                ' current column name is added to the style.
                ts_Column = New DataGridTextBoxColumn()
                ts_Column_Bool = New DataGridBoolColumn()

                ts_Column.ReadOnly = True
                ts_Column.NullText = ""
                ts_Column.Alignment = HorizontalAlignment.Left

                ts_Column_Bool.ReadOnly = True
                ts_Column_Bool.NullText = ""
                ts_Column_Bool.Alignment = HorizontalAlignment.Center
                ts_Column_Bool.AllowNull = False

                Select Case DSXml.Tables(0).Columns(i).ColumnName.Trim
                    ' GridDoc_Click toggles column 0, so it assumes the procedure returns
                    ' SELECT_FLAG as its first column.
                    Case "SELECT_FLAG"
                        ts_Column_Bool.HeaderText = "Сформировать" & vbCrLf & "запрос"
                        ts_Column_Bool.MappingName = "SELECT_FLAG"
                        ts_Column_Bool.Width = 100
                        ts.GridColumnStyles.Add(ts_Column_Bool)
                        tsColumnsCount = tsColumnsCount + 1

                    ' Width 0 keeps RESIDENT_ID and OPL_ID in the style, and in tsColumnsCount,
                    ' while hiding them. MakeZapros reads both from DSXml.
                    Case "RESIDENT_ID"
                        ts_Column.HeaderText = ""
                        ts_Column.MappingName = "RESIDENT_ID"
                        ts_Column.Width = 0
                        ts.GridColumnStyles.Add(ts_Column)
                        tsColumnsCount = tsColumnsCount + 1

                    Case "OPL_ID"
                        ts_Column.HeaderText = ""
                        ts_Column.MappingName = "OPL_ID"
                        ts_Column.Width = 0
                        ts.GridColumnStyles.Add(ts_Column)
                        tsColumnsCount = tsColumnsCount + 1

                    Case "ND"
                        ts_Column.HeaderText = "Номер ДТ"
                        ts_Column.MappingName = "ND"
                        ts_Column.Width = 160
                        ts_Column.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(ts_Column)
                        tsColumnsCount = tsColumnsCount + 1

                    Case "G221"
                        ts_Column.HeaderText = "Код валюты"
                        ts_Column.MappingName = "G221"
                        ts_Column.Width = 80
                        ts_Column.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(ts_Column)
                        tsColumnsCount = tsColumnsCount + 1

                    Case "G222"
                        ts_Column.HeaderText = "Общая" & vbCrLf & _
                                               "стоимость" & vbCrLf & _
                                               "товаров"
                        ts_Column.MappingName = "G222"
                        ts_Column.Width = 130
                        ts_Column.Alignment = HorizontalAlignment.Right
                        ts_Column.Format = "N2"
                        ts.GridColumnStyles.Add(ts_Column)
                        tsColumnsCount = tsColumnsCount + 1

                    Case "REC_ID_FULL"
                        ts_Column.HeaderText = "Идентификатор записи"
                        ts_Column.MappingName = "REC_ID_FULL"
                        ts_Column.Width = 250
                        ts_Column.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(ts_Column)
                        tsColumnsCount = tsColumnsCount + 1

                    Case "STATUS_DT"
                        ts_Column.HeaderText = "Статус запроса информации"
                        ts_Column.MappingName = "STATUS_DT"
                        ts_Column.Width = 260
                        ts_Column.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(ts_Column)
                        tsColumnsCount = tsColumnsCount + 1

                    Case "NPP"
                        ts_Column.HeaderText = "№ п/п платежа"
                        ts_Column.MappingName = "NPP"
                        ts_Column.Width = 80
                        ts_Column.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(ts_Column)
                        tsColumnsCount = tsColumnsCount + 1

                    Case "NAMER"
                        ts_Column.HeaderText = "Наименование" & vbCrLf & _
                                               "Клиента Банка"
                        ts_Column.MappingName = "NAMER"
                        ts_Column.Width = 150
                        ts_Column.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(ts_Column)
                        tsColumnsCount = tsColumnsCount + 1

                    Case "FILE_NAME_QUERY"
                        ts_Column.HeaderText = "Имя файла запроса"
                        ts_Column.MappingName = "FILE_NAME_QUERY"
                        ts_Column.Width = 240
                        ts_Column.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(ts_Column)
                        tsColumnsCount = tsColumnsCount + 1

                    Case "FILE_NAME_ARJ"
                        ts_Column.HeaderText = "Имя архивного файла"
                        ts_Column.MappingName = "FILE_NAME_ARJ"
                        ts_Column.Width = 240
                        ts_Column.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(ts_Column)
                        tsColumnsCount = tsColumnsCount + 1

                End Select
            Next

            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)
            GridDoc.Refresh()

            GridDocCount = DSXml.Tables(0).Rows.Count
            ' Shows "current / total". The first of 12 rows gives "1 / 12"; an empty result gives
            ' "0 / 0".
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString

            LbToolBar.Text = ""
            If GridDocCount > 0 Then
                ' The name label shows NAMER of the current row; GetColNumberByName locates that
                ' column within the style.
                LbToolBar.Text = IIf(GridDocCount = 0, _
                                     "", _
                                     GridDoc(GridDoc.CurrentRowIndex, _
                                     GetColNumberByName(ts, _
                                     tsColumnsCount, _
                                     "NAMER")).ToString.Trim)
            End If

            If (GridDocCount > 0) Then
                btnSelectAll.Enabled = True
                btnUnSelectAll.Enabled = True
                btnMakeXML.Enabled = True
            Else
                btnSelectAll.Enabled = False
                btnUnSelectAll.Enabled = False
                btnMakeXML.Enabled = False
                If pFlagShowMsg Then
                    MsgBox("По заданным условиям отбора данных не найдено.", _
                           MsgBoxStyle.Information, Me.Text)
                End If
            End If

            ' Audit users can load and tick rows but never get the generate button from a load.
            If BCCAS.Current.User.IsAUDIT Then
                btnMakeXML.Enabled = False
            End If

            btnMakeXML.Focus()


        Catch ex As Exception
            ' Any failure while loading is reported with the full exception text. Finally closes
            ' gConString on every path.
            MsgError("Ошибка при отборе ДТ." & vbCrLf & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Keeps the counter and the name label in step with the current row. The range check skips the
    ''' name lookup when CurrentRowIndex is -1 or beyond the row count.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) _
                                           Handles GridDoc.CurrentCellChanged


        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString

        LbToolBar.Text = ""
        If GridDocCount > 0 AndAlso GridDoc.CurrentRowIndex >= 0 AndAlso GridDoc.CurrentRowIndex < GridDocCount Then
            LbToolBar.Text = IIf(GridDocCount = 0, _
                                 "", _
                                 GridDoc(GridDoc.CurrentRowIndex, _
                                 GetColNumberByName(ts, _
                                 tsColumnsCount, _
                                 "NAMER")).ToString.Trim)
        End If
    End Sub

    ''' <summary>
    ''' Converts the mouse position to grid coordinates and toggles the checkbox when the click
    ''' lands on a data row in column 0. Hits outside data rows report Row -1 and are ignored.
    ''' </summary>
    Private Sub GridDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridDoc.Click
        Dim formRelativeCursorPosition As System.Drawing.Point = GridDoc.PointToClient(System.Windows.Forms.Control.MousePosition)
        Dim myHitTestInfo As DataGrid.HitTestInfo = GridDoc.HitTest(formRelativeCursorPosition)
        If (myHitTestInfo.Row >= 0 And myHitTestInfo.Column = 0) Then
            GridDoc(myHitTestInfo.Row, 0) = Not CBool(GridDoc(myHitTestInfo.Row, 0))

        End If

    End Sub

    ''' <summary>
    ''' Processes the checked rows in DSXml order, setting each one's status through UpdateStatus,
    ''' and then writes the file once through MakeFileZapros. The first failure stops everything,
    ''' restores the label and cursor and returns False. Rows already updated stay updated.
    ''' MakeFileZapros sends no row identifiers, so which records go into the file is decided on the
    ''' server after these status updates.
    ''' </summary>
    Private Function MakeZapros(ByVal sPathToXML As String) As Boolean
        Dim i As Integer
        Dim sLbToolBar As String

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' The original label text is saved here so it can be restored after the progress messages,
        ' on every exit path.
        sLbToolBar = Me.LbToolBar.Text

        'Проверить, выбраны ли записи в списке ДТ для формирования запроса
        Dim cntDocSelect As Integer = 0

        For i = 0 To DSXml.Tables(0).Rows.Count - 1


            If DSXml.Tables(0).Rows(i).Item("SELECT_FLAG") = True Then
                cntDocSelect = cntDocSelect + 1

                '*** обновить статус Самой ДТ
                If Not UpdateStatus(CInt(DSXml.Tables(0).Rows(i).Item("RESIDENT_ID")), _
                                    CInt(DSXml.Tables(0).Rows(i).Item("OPL_ID")), _
                                    CInt(DSXml.Tables(0).Rows(i).Item("DT_ID"))) Then
                    LbToolBar.Text = sLbToolBar
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                    Return False
                Else
                    ' Progress text such as "processed 3 of 10", where 10 is the count Check
                    ' stored in intCountSelectDT.
                    LbToolBar.Text = "Обработано " & cntDocSelect.ToString & " из " & Me.intCountSelectDT.ToString & " выбранных ДТ"
                End If

            End If
            '**********************
            Application.DoEvents()
            '**********************

        Next

        If Not MakeFileZapros(sPathToXML) Then
            LbToolBar.Text = sLbToolBar
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Return False
        End If

        LbToolBar.Text = sLbToolBar
        System.Windows.Forms.Cursor.Current = Cursors.Default
        Return True

    End Function

    ''' <summary>
    ''' Calls P788_QUERY_MAKE with the bank ID and the contact fields, then saves the returned XML
    ''' under the returned file name in sPathToXML. The procedure's return code decides the outcome:
    ''' 0 writes the file, 20 is a warning, and any other value is reported as an error. Each
    ''' non-zero path returns False.
    ''' </summary>
    Private Function MakeFileZapros(ByVal sPathToXML As String) As Boolean

        Dim cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.P788_QUERY_MAKE", CommandType.StoredProcedure)

        With cmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@BANK_NAME", tbNAMEB.Text)
            .AddWithValue("@DOLGNOST", tbDOL.Text)
            .AddWithValue("@FIO_F", tbFIO_F.Text)
            .AddWithValue("@FIO_I", tbFIO_I.Text)
            .AddWithValue("@FIO_O", tbFIO_O.Text)
            .AddWithValue("@TELEFON", tbTEL.Text)
            .AddWithValue("@EMAIL", tbEMAIL.Text)
            ' A blank comment is sent as DBNull rather than an empty string.
            .AddWithValue("@COMMENT", If(tbPRIM.Text.Trim.Length <> 0, tbPRIM.Text.Trim, DBNull.Value))
            .Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int)).Direction = ParameterDirection.Output
            .Add(New SqlClient.SqlParameter("@QUERY_XML", SqlDbType.Xml)).Direction = ParameterDirection.Output
            ' The file name comes back as fixed-length Char(31).
            .Add(New SqlClient.SqlParameter("@QUERY_FILENAME", SqlDbType.Char, 31)).Direction = ParameterDirection.Output
        End With

        Dim execInfo As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)

        ' The execution status is checked before the return code. A failed execution is reported
        ' together with its error object.
        If execInfo.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании запроса.", execInfo.Error, Me.Text)
            Return False
        End If

        Select Case execInfo.ReturnValue
            Case 0

                Dim strFileName As String = DirectCast(cmd.Parameters("@QUERY_FILENAME").Value, String)
                Dim strQueryXml As String = DirectCast(cmd.Parameters("@QUERY_XML").Value, String)

                Dim strFullFileName As String = IO.Path.Combine(sPathToXML, strFileName)

                Try
                    ' PreserveWhitespace keeps the server's text layout. The declaration is
                    ' replaced so that XDocument.Save writes the file in windows-1251 and declares
                    ' it, overwriting any file of the same name. A parse or write failure returns
                    ' False; nothing here reverts the statuses already set by UpdateStatus.
                    Dim xdoc As System.Xml.Linq.XDocument = System.Xml.Linq.XDocument.Parse(strQueryXml, System.Xml.Linq.LoadOptions.PreserveWhitespace)
                    xdoc.Declaration = New System.Xml.Linq.XDeclaration("1.0", "windows-1251", Nothing)
                    xdoc.Save(strFullFileName, System.Xml.Linq.SaveOptions.None)

                Catch ex As Exception
                    BCCAS.Message.Error("Ошибка при создании файла запроса на файловой системе.", ex, Me.Text)
                    Return False
                End Try

                Return True

            ' Return code 20 is shown as a warning rather than an error; no file is written.
            Case 20
                BCCAS.Message.Warning("Операция не выполнена. Запрос информации о ДТ не сформирован.", Me.Text)
                Return False

            Case Else
                BCCAS.Message.Error("Необработанный код возврата (P788_QUERY_MAKE): " & CStr(execInfo.ReturnValue) & ".", Me.Text)
                Return False
        End Select

    End Function

    ''' <summary>
    ''' Runs OPLATA_DT_UPDATE_STATUS for one record with STATUS_DT fixed at 1 and reads RC from the
    ''' first row of the first result set. RC 0 returns True; 10 and 15 show a message and return
    ''' False.
    ''' </summary>
    Private Function UpdateStatus(ByVal RESIDENT_ID As String, _
                                ByVal OPL_ID As String, _
                                ByVal DT_ID As String) As Boolean

        Dim sComm As String
        Dim DsM As New DataSet()
        Dim DaM As SqlClient.SqlDataAdapter
        Dim RC As Integer

        Try

            sComm = "EXECUTE OPLATA_DT_UPDATE_STATUS" & _
                    " @BANK_ID          = @BANK_ID" & _
                    ", @RESIDENT_ID      = @RESIDENT_ID" & _
                    ", @OPL_ID           = @OPL_ID" & _
                    ", @DT_ID            = @DT_ID" & _
                    ", @STATUS_DT        = 1" & _
                    ", @RC               = 0"

            DaM = New SqlClient.SqlDataAdapter(sComm, gConString)
            DaM.SelectCommand.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            DaM.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
            DaM.SelectCommand.Parameters.AddWithValue("@OPL_ID", OPL_ID)
            DaM.SelectCommand.Parameters.AddWithValue("@DT_ID", DT_ID)
            DaM.SelectCommand.CommandTimeout = gCommandTimeout
            DaM.Fill(DsM)
            ' The procedure must return a result set with an RC column; if it does not, the access
            ' throws and the Catch reports it.
            RC = DsM.Tables(0).Rows(0).Item("RC")

            ' An RC outside 0, 10 and 15 matches no Case and reaches Exit Function with the result
            ' still at its default False. MakeZapros then stops without a message.
            Select Case RC
                Case 0
                    UpdateStatus = True
                Case 10
                    MsgError("Ошибка при установке статуса ДТ. Обновите списочную форму и повторите формирование запроса по не обработанным записям.", _
                             Me.Text)
                    UpdateStatus = False
                    GoTo ExitSub
                Case 15
                    MsgError("ДТ не найдена в базе данных. Обновите списочную форму и повторите формирование запроса по не обработанным записям.", Me.Text)
                    UpdateStatus = False
                    GoTo ExitSub
            End Select

            ' Exit Function inside Try still runs the Finally block, so the connection is closed
            ' on the success path too.
            Exit Function

' Reached only through GoTo after an error message; execution leaves the Try here and Finally
' runs.
ExitSub:

        Catch ex As Exception
            MsgError("Ошибка при коррекции информации в таблице OPLATA_DT. Обновите списочную форму и повторите формирование запроса по не обработанным записям." & _
                     vbCrLf & ex.Message.ToString, "Сообщение об ошибке")
            UpdateStatus = False
            Exit Function
        Finally
            gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Used with SetFormEnabled around generation. The enable routine turns every listed control
    ''' back on without regard to the state FillGrid_DT set.
    ''' </summary>
    Private Sub SetFormDisabled()
        GbFile.Enabled = False
        GbUslOtbora.Enabled = False
        GbContent.Enabled = False

        btnMakeXML.Enabled = False
        btnJournal.Enabled = False
        btnClose.Enabled = False
        btnMakeARJ.Enabled = False
    End Sub

    Private Sub SetFormEnabled()
        GbFile.Enabled = True
        GbUslOtbora.Enabled = True
        GbContent.Enabled = True

        btnMakeXML.Enabled = True
        btnJournal.Enabled = True
        btnClose.Enabled = True
        btnMakeARJ.Enabled = True
    End Sub

    ''' <summary>
    ''' The grid is cleared before validation, so rows from an earlier load never remain next to a
    ''' rejected range. The input groups stay disabled during the load and are re-enabled whatever
    ''' its outcome.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles btnSelect.Click

        GbFile.Enabled = False
        GbUslOtbora.Enabled = False

        btnSelectAll.Enabled = False
        btnUnSelectAll.Enabled = False
        btnMakeXML.Enabled = False
        GridDoc.DataSource = Nothing
        GridDoc.TableStyles.Clear()
        GridDocCount = 0
        LbCount.Text = ""
        LbToolBar.Text = ""


        If CheckUslOtbora() Then
            FillGrid_DT(True)
        End If

        GbFile.Enabled = True
        GbUslOtbora.Enabled = True

    End Sub

    ''' <summary>
    ''' Resets only the filters; the loaded grid is left as it is.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) Handles btnClear.Click
        If cmbResidents.Items.Count > 0 Then
            cmbResidents.SelectedIndex = 0
        End If
        tbD_BEG.Text = Format(gBaseDate, "dd.MM.yyyy")
        tbD_END.Text = Format(gBaseDate, "dd.MM.yyyy")
    End Sub

    ''' <summary>
    ''' Opens the folder picker at the current path when that path exists, and copies the chosen
    ''' folder back only on OK.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click

        Dim sCurDir As String

        sCurDir = TbFilePath.Text.Trim
        If sCurDir.Length > 0 Then
            ' A single trailing backslash is removed, so "C:\Q\" becomes "C:\Q".
            If sCurDir.Substring(((sCurDir.Length) - 1), 1) = "\" Then
                sCurDir = sCurDir.Substring(0, sCurDir.Length - 1)
            End If
            Try
                ' A non-empty Dir result means something exists at the path. Any error from Dir is
                ' ignored, and the picker then opens at its default folder.
                If Dir(sCurDir, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = sCurDir
                End If
            Catch ex As Exception
                '*** Если путь не найден, ошибку не сообщаем.
            End Try
        End If

        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            TbFilePath.Text = FolderBrowserDialog1.SelectedPath
        End If

        FolderBrowserDialog1.Dispose()

    End Sub
    ''' <summary>
    ''' Enter moves focus to the next control in tab order, like Tab. Handled stops the key's
    ''' default processing.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, _
                          ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub txtD_DOC_BEG_KeyDown(ByVal sender As Object, _
                          ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_BEG.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub txtD_DOC_END_KeyDown(ByVal sender As Object, _
                          ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_END.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub txtD_DOC_BEG_LostFocus(ByVal sender As System.Object, _
                                      ByVal e As System.EventArgs) _
                                      Handles tbD_BEG.LostFocus
        ' Each date box is filtered on every edit and formatted when it loses focus, by the shared
        ' FiltrInputDate and FormatInputDate helpers.
        Call FormatInputDate(tbD_BEG, True)
    End Sub
    Private Sub txtD_DOC_BEG_TextChanged(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) Handles tbD_BEG.TextChanged
        Call FiltrInputDate(tbD_BEG)
    End Sub
    Private Sub txtD_DOC_END_LostFocus(ByVal sender As System.Object, _
                                      ByVal e As System.EventArgs) _
                                      Handles tbD_END.LostFocus
        Call FormatInputDate(tbD_END, True)
    End Sub
    Private Sub txtD_DOC_END_TextChanged(ByVal sender As System.Object, _
                                        ByVal e As System.EventArgs) Handles tbD_END.TextChanged
        Call FiltrInputDate(tbD_END)
    End Sub

    ''' <summary>
    ''' Writes True into SELECT_FLAG for every loaded row through the grid. The column index is
    ''' looked up by name, so it does not depend on column order. The current row is saved and
    ''' restored so the user's position is kept.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) Handles btnSelectAll.Click

        Dim iCurRow As Integer
        Dim i As Integer

        iCurRow = GridDoc.CurrentRowIndex

        For i = 0 To GridDocCount - 1
            GridDoc(i, GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True
        Next

        GridDoc.CurrentRowIndex = iCurRow

    End Sub

    ''' <summary>
    ''' Mirror of the select-all loop, writing False into each loaded row.
    ''' </summary>
    Private Sub btnUnSelectAll_Click(ByVal sender As System.Object, _
                                     ByVal e As System.EventArgs) Handles btnUnSelectAll.Click

        Dim iCurRow As Integer
        Dim i As Integer

        iCurRow = GridDoc.CurrentRowIndex

        For i = 0 To GridDocCount - 1
            GridDoc(i, GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = False
        Next

        GridDoc.CurrentRowIndex = iCurRow

    End Sub

    ''' <summary>
    ''' After the journal dialog closes, the grid is reloaded without the empty-result message, so
    ''' the list reflects the current data.
    ''' </summary>
    Private Sub btnJournal_Click(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) Handles btnJournal.Click
        Dim frmFormsJournal As New Frm788P_ZAPROS_JOURNAL()
        frmFormsJournal.ShowDialog()
        FillGrid_DT(False)
    End Sub

    ''' <summary>
    ''' Ticking the box pre-fills a folder name from BCCAS.Current.Date as dd.MM.yyyy if the box is
    ''' empty. Unticking clears the name, so FillFullPathToXML and Check never see a leftover name
    ''' while the box is off.
    ''' </summary>
    Private Sub chkNewDirectory_CheckedChanged(ByVal sender As System.Object, _
                                               ByVal e As System.EventArgs) Handles chkNewDirectory.CheckedChanged
        tbNewDirectory.Enabled = chkNewDirectory.Checked

        If chkNewDirectory.Checked And tbNewDirectory.Text.Trim.Length = 0 Then
            tbNewDirectory.Text = Format(BCCAS.Current.Date, "dd.MM.yyyy")
        End If

        If Not chkNewDirectory.Checked Then
            tbNewDirectory.Text = ""
        End If

    End Sub

    Private Sub tbNewDirectory_TextChanged(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles tbNewDirectory.TextChanged
        ' Every edit of the subfolder name goes through FiltrFileName.
        Call FiltrFileName(tbNewDirectory)
    End Sub

    Private Sub btnMakeARJ_Click(ByVal sender As System.Object, _
                          ByVal e As System.EventArgs) Handles btnMakeARJ.Click

        ' The archive form opens modally, and the grid is not reloaded afterwards.
        Dim frm As New Frm788P_ZAPROS_ARJ()
        frm.ShowDialog()


    End Sub

    ''' <summary>
    ''' Opens the month picker with the current text. An empty sDate on return leaves the field
    ''' unchanged.
    ''' </summary>
    Private Sub btnMonth_D_BEG_Click(ByVal sender As System.Object, _
                                     ByVal e As System.EventArgs) Handles btnMonth_D_BEG.Click
        Dim D As String = tbD_BEG.Text.Trim
        Dim frm_FrmMonth As New FrmMonth(D, False)
        frm_FrmMonth.ShowDialog()
        tbD_BEG.Text = IIf(frm_FrmMonth.sDate.Trim.Length > 0, frm_FrmMonth.sDate.Trim, tbD_BEG.Text)
    End Sub

    Private Sub btnMonth_D_END_Click(ByVal sender As System.Object, _
                                     ByVal e As System.EventArgs) Handles btnMonth_D_END.Click
        Dim D As String = tbD_END.Text.Trim
        Dim frm_FrmMonth As New FrmMonth(D, False)
        frm_FrmMonth.ShowDialog()
        tbD_END.Text = IIf(frm_FrmMonth.sDate.Trim.Length > 0, frm_FrmMonth.sDate.Trim, tbD_END.Text)
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) Handles btnFindResident.Click
        ELSANOR.REFRESH.FindInCmb(CType(cmbResidents, Object), True, True, "RESIDENT", Nothing)
    End Sub

    ''' <summary>
    ''' The bank name is copied only when the dialog returns OK; the dialog is disposed either way.
    ''' </summary>
    Private Sub btnFillNAMEB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFillNAMEB.Click
        Dim frm_Select_NAMEB As New FrmBankSelectName()
        If frm_Select_NAMEB.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbNAMEB.Text = frm_Select_NAMEB.NameBank
        End If
        frm_Select_NAMEB.Dispose()
    End Sub

    Private Sub tbEMAIL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbEMAIL.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter in the comment box sends focus back to cmbResidents, closing the keyboard cycle
    ''' through the form's fields.
    ''' </summary>
    Private Sub tbPRIM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPRIM.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub
End Class
