' Backs a form that checks or loads an ASVKB-format XML file and shows its OPLATA rows in a grid.
' Picking a file runs ClearForm and then CheckXmlFile, which fills the DSXml dataset and the
' XMLDoc and LoadXMLDoc documents from that one file, and enables one check box per table that has
' rows. Load_XML then runs the load for each checked table, writing to a protocol that is started,
' ended, closed and opened in turn. FillGrid_OPLATA reads the same DSXml and reuses the shared
' table style ts. The iTotalCount counters are form fields: they are reset before the load and
' passed to WriteEndProtokol afterwards.
Imports System.IO
Imports System.Xml
Imports System.Data.SqlClient
Imports BCCAS.Messages
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports BCCAS.INIFILES
Imports BCCAS.Data
Imports BCCAS.GlobVars
Imports System.Web

Partial Public Class FrmXMLLoad
    Inherits System.Windows.Forms.Form

    '***********************************************************************
    '*** Загрузка/проверка информации из XML-файла формата АСВКБ
    ''' <summary>
    ''' Обработать xml
    ''' </summary>
    ''' <param name="OnlyCheck">True-Только проверить, не сохранять изменения</param>
    ''' <remarks></remarks>
    Private Sub Load_XML(ByVal OnlyCheck As Boolean)
        ' Check must pass before anything else runs, so no protocol is started and no output copy
        ' is made when no type is chosen or the protocol folder is blank.
        If Not Check() Then Exit Sub
        Try
            ' Чтение переменных окружения
            ReadTunerData()
            ' The totals are reset on each run, so a second load in the same form session does not
            ' add to the previous counts.
            iTotalCountAll = 0
            iTotalCountOK = 0
            iTotalCountBAD = 0
            Cursor.Current = Cursors.WaitCursor
            ' The _OUT copy is made only in load mode. If the copy fails, the Exit Sub still runs
            ' Finally, so the cursor is restored, but no protocol has been started yet.
            If OnlyCheck = False Then
                ' Формирование выходного XML-файла с результатами загрузки
                If Not CreateResultXMLFile() Then Exit Sub
            End If

            'Start Protocol
            StartWriteProtokol(OnlyCheck)

            ' Only check boxes that CheckXmlFile enabled can be checked, and it enables a box only
            ' after writing that table's row count into the matching text box. For example, with
            ' PS checked and tbCount_PS showing "12", twelve is added.
            Dim itotalforprocces As Integer = 0
            If ChkSPR_CONFIRM.Checked = True Then
                itotalforprocces += Convert.ToInt32(tbCount_SPR_CONFIRM.Text.Trim)
            End If

            If ChkOPLATA.Checked = True Then
                itotalforprocces += Convert.ToInt32(tbCount_OPLATA.Text.Trim)
            End If

            If ChkRESIDENTS.Checked = True Then
                itotalforprocces += Convert.ToInt32(tbCount_RESIDENTS.Text.Trim)
            End If

            If ChkPS.Checked = True Then
                itotalforprocces += Convert.ToInt32(tbCount_PS.Text.Trim)
            End If

            ' The tables are processed in this order: RESIDENTS, OPLATA, SPR_CONFIRM, PS. This
            ' differs from the order used for the count sum above. Keep it unless the load
            ' routines are known not to depend on one another.
            If ChkRESIDENTS.Checked = True Then
                Load_RESIDENTS(OnlyCheck)
            End If

            If ChkOPLATA.Checked = True Then
                Load_OPLATA(OnlyCheck)
            End If

            If ChkSPR_CONFIRM.Checked = True Then
                Load_SPR_CONFIRM(OnlyCheck)
            End If


            If ChkPS.Checked = True Then
                Load_PS(OnlyCheck)
            End If
        Catch ex As Exception
            ' Any exception from the steps above is written to the protocol writer sw. The
            ' protocol is then closed and shown, and the sub exits, so the final message, the end
            ' totals and the XML resave are skipped for that run.
            WriteError(sw, "Загрузка/проверка информации прервана из-за ошибки:", ex.ToString)
            WriteLine(sw)
            CloseProtokol(OnlyCheck)
            OpenProtokol()
            Exit Sub
        Finally
            ' Finally runs on success, on the error path and on the early Exit Sub, so the
            ' progress bar and the cursor are always put back.
            ProgressBar1.Value = 0
            Cursor.Current = Cursors.Default
        End Try

        ' In check-only mode only a message is shown: no end totals are written to the protocol
        ' and no XML is saved.
        If OnlyCheck = True Then
            MsgBox("Проверка информации из XML-файла формата АСВКБ завершена.", MsgBoxStyle.Information, Me.Text)
        Else
            ' Write Protokol
            WriteEndProtokol(iTotalCountAll, iTotalCountOK, iTotalCountBAD)

            'Refresh
            If iTotalCountOK > 0 Then
                ' Other open forms are refreshed only when at least one record loaded
                ' successfully.
                MDI.RefreshOpenForms(True)
            End If

            ' Resave
            XMLDoc.Save(tbNameXmlFile.Text)
            MsgBox("Загрузка информации из XML-файла формата АСВКБ завершена.", MsgBoxStyle.Information, Me.Text)
        End If

        'Close protokol
        CloseProtokol(OnlyCheck)

        'View protocol 
        OpenProtokol()
    End Sub

    ''' <summary>
    ''' Returns True only when at least one of the four types is checked and the protocol folder
    ''' text is not blank. Whether the folder exists is not tested here.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False
        ' All four boxes must be unchecked for this message to appear. One checked type is enough
        ' to pass this test.
        If (ChkSPR_CONFIRM.Checked = False) And (ChkOPLATA.Checked = False) And (ChkRESIDENTS.Checked = False) And (ChkPS.Checked = False) Then
            Beep()
            MsgBox("Не выбран тип информации.", MsgBoxStyle.Exclamation, Me.Text)
            GbXmlContent.Focus()
            Exit Function
        End If
        ' The path is trimmed before testing, so a path made only of spaces counts as empty.
        If tbPathProtocol.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Выберите каталог для протокола загрузки", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderProtokol.Focus()
            Exit Function
        End If
        Check = True
    End Function
    ''' <summary>
    ''' Lets the user pick the input file. It starts the dialog in the folder stored in the settings
    ''' file when that folder exists, and then re-reads the form state from the chosen file.
    ''' </summary>
    Private Sub btnFindXmlFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindXmlFile.Click
        Dim sPath As String = ""
        'Чтение переменных окружения
        OpenFileDialog1.Title = "Выбор XML-файла формата АСВКБ для загрузки информации "

        OpenFileDialog1.Filter = "(*.xml)|*.xml"
        ' Any failure to read the setting is swallowed, and sPath stays "". The dialog then just
        ' opens in its default folder.
        Try
            sPath = GetPrivateIni("PATHWORKDIR", "PathToLoadXML", gBCCASSETFileName)
        Catch ex As Exception
        End Try

        If sPath.Trim.Length > 0 Then
            ' One trailing backslash is stripped before the existence check, for example
            ' "D:\Load\" becomes "D:\Load".
            If Microsoft.VisualBasic.Mid(sPath, sPath.Length, 1) = "\" Then
                sPath = Microsoft.VisualBasic.Mid(sPath, 1, sPath.Length - 1)
            End If
        Else
            sPath = ""
        End If
        If sPath.ToString.Trim.Length > 0 Then
            If System.IO.Directory.Exists(sPath) = True Then
                OpenFileDialog1.InitialDirectory = sPath
            End If
        End If


        ' ClearForm must run before CheckXmlFile. CheckXmlFile only enables controls for tables it
        ' finds, so without the reset, boxes from a previously chosen file would stay enabled.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            tbNameXmlFile.Text = OpenFileDialog1.FileName.ToString
            Dim fi As FileInfo = New FileInfo(tbNameXmlFile.Text.Trim)
            ' strXmlFileName keeps only the file name with its extension, for example "data.xml"
            ' from "C:\in\data.xml".
            strXmlFileName = fi.Name
            ClearForm()
            CheckXmlFile()
        End If
        OpenFileDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Puts the file-dependent controls back to their empty, disabled state: the four type boxes,
    ''' their counts, the view buttons and the row counter.
    ''' </summary>
    Private Sub ClearForm()
        ChkSPR_CONFIRM.Enabled = False
        ChkOPLATA.Enabled = False
        ChkRESIDENTS.Enabled = False
        ChkPS.Enabled = False
        ' Задаём начальные значения
        ChkSPR_CONFIRM.Checked = False
        ChkOPLATA.Checked = False
        ChkRESIDENTS.Checked = False
        ChkPS.Checked = False
        tbCount_SPR_CONFIRM.Text = ""
        tbCount_OPLATA.Text = ""
        tbCount_RESIDENTS.Text = ""
        tbCount_PS.Text = ""
        ' Кнопки на просмотр
        btnShowSPR_CONFIRM.Enabled = False
        btnShowOPLATA.Enabled = False
        btnShowRESIDENTS.Enabled = False
        btnShowPS.Enabled = False
        LbCount.Text = ""
    End Sub

    ''' <summary>
    ''' Loads the chosen file and checks it. It returns True only when the root is RECORDS with
    ''' ver_app equal to "ASVKB" and at least one of SPR_CONFIRM, OPLATA, RESIDENTS or PS has rows.
    ''' On each failure it shows an error and clears DSXml.
    ''' </summary>
    Private Function CheckXmlFile() As Boolean
        CheckXmlFile = False
        ' The dataset is both cleared and reset so that tables and schema from a previously chosen
        ' file do not mix with the new one. The grid is unbound for the same reason.
        DSXml.Clear()
        DSXml.Reset()
        GridDoc.TableStyles.Clear()
        GridDoc.DataSource = Nothing
        GridDoc.CaptionVisible = False
        GridDoc.CaptionText = ""
        GridDocCount = 0

        Try
            ' The schema is read first so that ReadXml fills tables shaped by the file's inline
            ' schema. The same path is also loaded into two separate XmlDocument objects.
            DSXml.ReadXmlSchema(tbNameXmlFile.Text)
            DSXml.ReadXml(tbNameXmlFile.Text)
            XMLDoc.Load(tbNameXmlFile.Text)
            LoadXMLDoc.Load(tbNameXmlFile.Text)
        Catch ex As Exception
            MsgError("Ошибка! Невозможно прочитать выбранный XML-файл." & vbCrLf _
                        & ex.Message.ToString, "Сообщение об ошибке")
            DSXml.Clear()
            Exit Function
        End Try

        'Проверяем корневой элемент
        Try
            ' If RECORDS is missing or has no ver_app attribute, a null reference is thrown here.
            ' The Catch below then reports the file as not being in ASVKB format.
            XMLCurNode = XMLDoc.SelectSingleNode("RECORDS")
            If XMLCurNode.Attributes("ver_app").Value.Trim.Length = 0 Then
                MsgError("Ошибка! Невозможно прочитать заголовок выбранного XML-файла.", "Сообщение об ошибке")
                DSXml.Clear()
                Exit Function
            End If
        Catch ex As Exception
            MsgError("Ошибка! Невозможно прочитать выбранный XML-файл." & vbCrLf _
                        & "Выбранный файл не является XML-файлом формата АСВКБ." & vbCrLf _
                        & ex.Message.ToString, "Сообщение об ошибке")
            DSXml.Clear()
            Exit Function
        End Try
        ' By this point ver_app is known to be non-blank. The trimmed value must equal "ASVKB"
        ' exactly, case included, so " ASVKB " passes but "asvkb" is rejected.
        If XMLCurNode.Attributes("ver_app").Value.Trim.Length > 0 Then
            If Not XMLCurNode.Attributes("ver_app").Value.Trim = "ASVKB" Then
                MsgError("Ошибка! Выбранный файл не является XML-файлом формата АСВКБ.", "Сообщение об ошибке")
                DSXml.Clear()
                Exit Function
            End If
        End If

        ' lbAtten warns when the ver attribute is absent, blank or different from CurVer. This is
        ' only a warning: the file is still accepted, and any error here is ignored.
        Try
            lbAtten.Visible = False
            If IsNothing(XMLCurNode.Attributes("ver")) Then
                lbAtten.Visible = True
            Else
                If (XMLCurNode.Attributes("ver").Value.Trim.Length = 0 _
                            Or XMLCurNode.Attributes("ver").Value.Trim <> CurVer) Then
                    lbAtten.Visible = True
                End If
            End If
        Catch ex As Exception
        End Try

        Try
            ' A table is offered only when it exists and has at least one row. Its count goes into
            ' the text box that Load_XML later reads, and its check box and view button are
            ' enabled.
            If DSXml.Tables.IndexOf("SPR_CONFIRM") >= 0 Then
                If DSXml.Tables("SPR_CONFIRM").Rows.Count > 0 Then
                    tbCount_SPR_CONFIRM.Text = DSXml.Tables("SPR_CONFIRM").Rows.Count.ToString
                    ChkSPR_CONFIRM.Enabled = True
                    btnShowSPR_CONFIRM.Enabled = True
                End If
            End If

            If DSXml.Tables.IndexOf("OPLATA") >= 0 Then
                If DSXml.Tables("OPLATA").Rows.Count > 0 Then
                    tbCount_OPLATA.Text = DSXml.Tables("OPLATA").Rows.Count.ToString
                    ChkOPLATA.Enabled = True
                    btnShowOPLATA.Enabled = True
                End If
            End If

            If DSXml.Tables.IndexOf("RESIDENTS") >= 0 Then
                If DSXml.Tables("RESIDENTS").Rows.Count > 0 Then
                    tbCount_RESIDENTS.Text = DSXml.Tables("RESIDENTS").Rows.Count.ToString
                    ChkRESIDENTS.Enabled = True
                    btnShowRESIDENTS.Enabled = True
                End If
            End If

            If DSXml.Tables.IndexOf("PS") >= 0 Then
                If DSXml.Tables("PS").Rows.Count > 0 Then
                    tbCount_PS.Text = DSXml.Tables("PS").Rows.Count.ToString
                    ChkPS.Enabled = True
                    btnShowPS.Enabled = True
                End If
            End If


            ' The earlier ClearForm call leaves every box disabled, so all four still being
            ' disabled means no known table had rows.
            If ChkSPR_CONFIRM.Enabled = False And
                ChkOPLATA.Enabled = False And
                ChkRESIDENTS.Enabled = False And
                ChkPS.Enabled = False Then
                MsgError("Ошибка! В выбранном XML-файле нет информации для загрузки формата АСВКБ.", "Сообщение об ошибке")
                DSXml.Clear()
                Exit Function
            End If

        Catch ex As Exception
            MsgError("Ошибка при разборе XML-файла." & vbCrLf _
                      & ex.Message.ToString, Me.Text)
            DSXml.Clear()
            Exit Function
        End Try


        CheckXmlFile = True
    End Function
    ''' <summary>
    ''' Copies the input file to a sibling named with an _OUT suffix, for example "C:\in\data.xml"
    ''' becomes "C:\in\data_OUT.XML". It stores the path in sOutFileName and returns False, after a
    ''' message, if the copy fails.
    ''' </summary>
    Private Function CreateResultXMLFile() As Boolean
        CreateResultXMLFile = False
        ' Копируем xml в выходной xml
        Dim sDir As String = System.IO.Path.GetDirectoryName(tbNameXmlFile.Text)
        Dim sFileName As String = System.IO.Path.GetFileNameWithoutExtension(tbNameXmlFile.Text)

        ' A backslash is added only when the folder does not already end with one. For a file in
        ' the drive root, GetDirectoryName gives "C:\", so no second backslash is added.
        If Mid(sDir, sDir.Trim.Length, 1) <> "\" Then
            sDir = sDir & "\"
        End If
        sOutFileName = sDir & sFileName & "_OUT.XML"

        Try
            ' The third argument allows overwriting, so an _OUT file from an earlier load is
            ' replaced.
            System.IO.File.Copy(tbNameXmlFile.Text, sOutFileName, True)
        Catch ex As Exception
            MsgError("Ошибка при формировании файла с результатами загрузки информации: " & ex.Message.ToString, "Сообщение об ошибке")
            Exit Function
        End Try
        CreateResultXMLFile = True
    End Function
    Private Sub FillGrid_SPR_CONFIRM()
    End Sub
    ''' <summary>
    ''' Binds the OPLATA table to GridDoc and rebuilds the shared table style ts with one read-only
    ''' text column per recognised column name. It then shows the current row and the row count in
    ''' LbCount.
    ''' </summary>
    Private Sub FillGrid_OPLATA()
        Try
            GridDoc.CaptionVisible = True
            GridDoc.CaptionText = "Платежи"
            LbCount.Text = ""
            GridDocCount = 0

            ' Очистка
            GridDoc.DataSource = Nothing
            GridDoc.TableStyles.Clear()
            GridDoc.AllowNavigation = False

            GridDoc.DataSource = DSXml.Tables("OPLATA")
            Dim iColumn As Integer
            tsColumnsCount = 0
            ' ts is a form-level object reused between calls, so its columns are emptied before
            ' new ones are added. tsColumnsCount is restarted to count only the columns added
            ' below.
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = False
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ' The mapping name must match the bound table's name, "OPLATA", or the grid ignores
            ' this style and falls back to showing every column.
            ts.MappingName = "OPLATA"
            ts.RowHeadersVisible = True
            ts.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = System.Drawing.Color.LightGray
            ts.BackColor = System.Drawing.Color.WhiteSmoke
            ts.PreferredRowHeight = 19

            ' The loop follows the dataset's column order. A column name not listed in the Select
            ' Case gets no style, so it is hidden once ts is attached.
            For iColumn = 0 To DSXml.Tables("OPLATA").Columns.Count - 1
                Dim myGridTextBoxColText As New DataGridTextBoxColumn
                Dim myGridTextBoxColBool As New DataGridBoolColumn
                With myGridTextBoxColText
                    .ReadOnly = True
                    .NullText = ""
                    .Alignment = HorizontalAlignment.Left
                End With
                With myGridTextBoxColBool
                    .ReadOnly = True
                    .NullText = ""
                    .Alignment = HorizontalAlignment.Center
                    .AllowNull = False
                End With
                Select Case DSXml.Tables("OPLATA").Columns(iColumn).ColumnName.Trim
                    Case "RESIDENT_GID"
                        myGridTextBoxColText.HeaderText = "Уникальный идентификатор" & vbCrLf & "Клиента Банка" & vbCrLf & "во внешней информационной системе"
                        myGridTextBoxColText.MappingName = "RESIDENT_GID"
                        myGridTextBoxColText.Width = 130
                        myGridTextBoxColText.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(myGridTextBoxColText)
                        tsColumnsCount += 1
                    Case "OPLATA__GID"
                        myGridTextBoxColText.HeaderText = "Уникальный идентификатор" & vbCrLf & "платежа" & vbCrLf & "во внешней информационной системе"
                        myGridTextBoxColText.MappingName = "OPLATA__GID"
                        myGridTextBoxColText.Width = 130
                        myGridTextBoxColText.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(myGridTextBoxColText)
                        tsColumnsCount += 1
                    Case "PS__N_PS"
                        myGridTextBoxColText.HeaderText = "Номер" & vbCrLf & "УК" & vbCrLf & "(ПС)"
                        myGridTextBoxColText.MappingName = "PS__N_PS"
                        myGridTextBoxColText.Width = 140
                        myGridTextBoxColText.Alignment = HorizontalAlignment.Right
                        ts.GridColumnStyles.Add(myGridTextBoxColText)
                        tsColumnsCount += 1
                    Case "OPLATA__DIRECTION"
                        myGridTextBoxColText.HeaderText = "Направление" & vbCrLf & "платежа"
                        myGridTextBoxColText.MappingName = "OPLATA__DIRECTION"
                        myGridTextBoxColText.Width = 80
                        myGridTextBoxColText.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(myGridTextBoxColText)
                        tsColumnsCount += 1
                    Case "SCHET__N_SCHET"
                        myGridTextBoxColText.HeaderText = "Номер " & vbCrLf & "счёта"
                        myGridTextBoxColText.MappingName = "SCHET__N_SCHET"
                        myGridTextBoxColText.Width = 130
                        ts.GridColumnStyles.Add(myGridTextBoxColText)
                        tsColumnsCount += 1

                    Case "OPLATA__KODOP"
                        myGridTextBoxColText.HeaderText = "Код вида" & vbCrLf & "операции"
                        myGridTextBoxColText.MappingName = "OPLATA__KODOP"
                        myGridTextBoxColText.Width = 100
                        myGridTextBoxColText.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(myGridTextBoxColText)
                        tsColumnsCount += 1

                    Case "OPLATA__VALP"
                        myGridTextBoxColText.HeaderText = "Код" & vbCrLf & "валюты" & vbCrLf & "платежа"
                        myGridTextBoxColText.MappingName = "OPLATA__VALP"
                        myGridTextBoxColText.Width = 80
                        myGridTextBoxColText.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(myGridTextBoxColText)
                        tsColumnsCount += 1
                    ' The N2 format, and the date format used below, take effect only when the
                    ' schema types the column as a number or a date. Text columns are shown as
                    ' they are.
                    Case "OPLATA__SUMP"
                        myGridTextBoxColText.HeaderText = "Сумма" & vbCrLf & "платежа"
                        myGridTextBoxColText.MappingName = "OPLATA__SUMP"
                        myGridTextBoxColText.Format = "N2"
                        myGridTextBoxColText.Width = 100
                        myGridTextBoxColText.Alignment = HorizontalAlignment.Right
                        ts.GridColumnStyles.Add(myGridTextBoxColText)
                        tsColumnsCount += 1

                    Case "OPLATA__VALK"
                        myGridTextBoxColText.HeaderText = "Код" & vbCrLf & "валюты" & vbCrLf & "контракта"
                        myGridTextBoxColText.MappingName = "OPLATA__VALK"
                        myGridTextBoxColText.Width = 80
                        myGridTextBoxColText.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(myGridTextBoxColText)
                        tsColumnsCount += 1
                    Case "OPLATA__SUMK"
                        myGridTextBoxColText.HeaderText = "Сумма" & vbCrLf & "в валюте " & vbCrLf & "контракта"
                        myGridTextBoxColText.MappingName = "OPLATA__SUMK"
                        myGridTextBoxColText.Format = "N2"
                        myGridTextBoxColText.Width = 100
                        myGridTextBoxColText.Alignment = HorizontalAlignment.Right
                        ts.GridColumnStyles.Add(myGridTextBoxColText)
                        tsColumnsCount += 1

                    Case "OPLATA__D_REFER"
                        myGridTextBoxColText.HeaderText = "Дата" & vbCrLf & "платежа"
                        myGridTextBoxColText.MappingName = "OPLATA__D_REFER"
                        myGridTextBoxColText.Width = 80
                        myGridTextBoxColText.Alignment = HorizontalAlignment.Center
                        myGridTextBoxColText.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(myGridTextBoxColText)
                        tsColumnsCount += 1

                    Case "OPLATA__N_REFER"
                        myGridTextBoxColText.HeaderText = "Номер" & vbCrLf & "референса"
                        myGridTextBoxColText.MappingName = "OPLATA__N_REFER"
                        myGridTextBoxColText.Width = 130
                        ts.GridColumnStyles.Add(myGridTextBoxColText)
                        tsColumnsCount += 1

                    Case "OPLATA__D_PLAT"
                        myGridTextBoxColText.HeaderText = "Дата" & vbCrLf & "платёжного" & vbCrLf & "поручения"
                        myGridTextBoxColText.MappingName = "OPLATA__D_PLAT"
                        myGridTextBoxColText.Width = 70
                        myGridTextBoxColText.Alignment = HorizontalAlignment.Center
                        myGridTextBoxColText.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(myGridTextBoxColText)
                        tsColumnsCount += 1
                    Case "OPLATA__N_PLAT"
                        myGridTextBoxColText.HeaderText = "Номер" & vbCrLf & "платёжного" & vbCrLf & "поручения"
                        myGridTextBoxColText.MappingName = "OPLATA__N_PLAT"
                        myGridTextBoxColText.Width = 130
                        ts.GridColumnStyles.Add(myGridTextBoxColText)
                        tsColumnsCount += 1

                    Case "OPLATA__KODS"
                        myGridTextBoxColText.HeaderText = "Код" & vbCrLf & "страны банка -" & vbCrLf & "получателя(отправителя) платежа"
                        myGridTextBoxColText.MappingName = "OPLATA__KODS"
                        myGridTextBoxColText.Width = 60
                        myGridTextBoxColText.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(myGridTextBoxColText)
                        tsColumnsCount += 1

                    Case "IN_PART__NAMEP"
                        myGridTextBoxColText.HeaderText = "Наименование" & vbCrLf & "получателя /" & vbCrLf & "плательщика "
                        myGridTextBoxColText.MappingName = "IN_PART__NAMEP"
                        myGridTextBoxColText.Width = 100
                        myGridTextBoxColText.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(myGridTextBoxColText)
                        tsColumnsCount += 1

                    Case "IN_PART_BANKS__NAMEB"
                        myGridTextBoxColText.HeaderText = "Банк" & vbCrLf & "получателя /" & vbCrLf & "плательщика "
                        myGridTextBoxColText.MappingName = "IN_PART_BANKS__NAMEB"
                        myGridTextBoxColText.Width = 100
                        myGridTextBoxColText.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(myGridTextBoxColText)
                        tsColumnsCount += 1

                End Select
            Next
            ' The style is attached only after all its columns have been added, replacing any
            ' style left from an earlier call.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)

            GridDocCount = DSXml.Tables("OPLATA").Rows.Count
            ' The text shows current row over total. With 25 rows and the cursor on the first row
            ' it reads "1 / 25", and with no rows it reads "0 / 0".
            LbCount.Text = IIf(GridDocCount = 0, "0", GridDoc.CurrentRowIndex + 1) & " / " & GridDocCount.ToString
        Catch ex As Exception
            MsgError("Ошибка при просмотре Платежей." & vbCrLf & ex.Message.ToString, Me.Text)
        Finally
            ' The shared connection gConString is closed here if it is found open, whether or not
            ' filling the grid succeeded.
            If gConString.State = ConnectionState.Open Then gConString.Close()
        End Try
    End Sub

End Class
