' Lets the user filter stored electronic copies of documents by resident, contract, date range and
' action, tick rows in a grid, and write each ticked copy to a folder as an ЭККР file with a text
' protocol. btnSelect_Click checks the filter, and FillGrid_EC runs U4512_LIST_ECKR into DSXml and
' rebuilds the column styles in ts. btnMakeEC_Click then calls Check, opens and heads the
' protocol, and calls MakeFilesEC, which saves, names and registers each file. DSXml and ts are
' shared by the grid handlers, Check and MakeFilesEC, so the grid must be filled before a run.
' aNameFileEC and sFileProtokol carry a run's results to the final message and the protocol
' viewer.
Imports System.Data.SqlClient
Imports System.Globalization

Imports System.IO.File
Imports System.IO.Path
Imports System.IO


Public Class Frm4512U_ECKR

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Path of the protocol from the last successful MakeFilesEC run. It stays empty until then,
    ''' and btnProtocol_Click tests exactly that before trying to open anything.
    ''' </summary>
    Private sFileProtokol As String = ""

    ''' <summary>
    ''' Holds the U4512_LIST_ECKR result in table "ECKR". The grid is bound to it, so a tick written
    ''' through GridDoc.Item lands in SELECT_FLAG of these rows, where Check and MakeFilesEC read
    ''' it.
    ''' </summary>
    Private DSXml As New DataSet
    ''' <summary>
    ''' One table style reused on every refill: FillGrid_EC clears and re-adds its columns each
    ''' time. Its MappingName "ECKR" is also how Check addresses the result table.
    ''' </summary>
    Private ts As New DataGridTableStyle
    ''' <summary>
    ''' Number of column styles added in the last build. It is passed with ts to
    ''' TSGrids.GetColNumberByName whenever a column is looked up by name.
    ''' </summary>
    Private tsColumnsCount As Integer = 0
    ''' <summary>
    ''' Row count of the last result, reset to 0 whenever the grid is cleared. The counter label and
    ''' the select-all loops rely on it matching the bound rows.
    ''' </summary>
    Private GridDocCount As Integer = 0
    ''' <summary>
    ''' Set by Check just before a run and used only as the "of N" figure in the progress text of
    ''' MakeFilesEC.
    ''' </summary>
    Private intCountSelectEC As Integer 'Общее количество выбранных электронных копий
    ''' <summary>
    ''' Rows filled by VK.Read_Residents in the same order as cmbResidents items after the leading
    ''' "&lt; все &gt;" entry, so item N maps to row N-1.
    ''' </summary>
    Private DS_Residents As New DataSet
    ''' <summary>
    ''' Contract rows filled by VK.Read_PS_By_Resident2 for the chosen resident, in the same order
    ''' as cmbPS items after "&lt; все &gt;", so item N maps to row N-1.
    ''' </summary>
    Private DS_PS As New DataSet

    ''' <summary>
    ''' Names of saved files above the size limit. The last slot is always left empty: MakeFilesEC
    ''' resets the array to one element, and each append grows it by one and writes into the slot
    ''' before the last. After two large files UBound is 2, and the names sit at 0 and 1.
    ''' </summary>
    Private aNameFileEC(0) As String

    Private Sub Frm4512U_ECKR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Both date bounds start at the working date gBaseDate in the dd.MM.yyyy shape that
        ' FillGrid_EC later parses.
        tbD_BEG.Text = Format(gBaseDate, "dd.MM.yyyy")
        tbD_END.Text = Format(gBaseDate, "dd.MM.yyyy")
        TbFilePath.Text = gPathToECK4512U
        ' A blank stored path gives no warning; btnMakeEC_Click stores the folder chosen on the
        ' first successful header write.
        If gPathToECK4512U.Trim().Length > 0 Then
            If Not Directory.Exists(gPathToECK4512U) Then
                MsgBox("Указан не существующий путь к каталогу с электронными сообщениями.", MsgBoxStyle.Exclamation, Me.Text)
            End If
        End If

        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()
        ' Any non-zero result empties the combo completely, leaving not even the "< все >" entry.
        ' btnClear_Click tests Items.Count for that case.
        If VK.Read_Residents(cmbResidents, DS_Residents, True, -1) <> 0 Then
            cmbResidents.Items.Clear()
        Else
            cmbResidents.SelectedIndex = 0
        End If

        ' Only the "all" entry exists until a resident is chosen, and then
        ' cmbResidents_SelectedIndexChanged fills the real contracts.
        cmbPS.Items.Clear()
        cmbPS.Items.Add("< все >")
        cmbPS.SelectedIndex = 0

        ' Item order matters: FillGrid_EC sends SelectedIndex itself as @ACTION, so 0 is all and 1
        ' to 3 follow the order added here.
        cmbAction.Items.Clear()
        cmbAction.Items.Add("< все >")
        cmbAction.Items.Add("новая электронная копия")
        cmbAction.Items.Add("рекомендовано Пользователем")
        cmbAction.Items.Add("получена квитанция о непринятии")
        cmbAction.SelectedIndex = 0

        ' Buttons that need grid rows or a contract list stay off until FillGrid_EC or
        ' cmbResidents_SelectedIndexChanged turns them on.
        btnFindPS.Enabled = False

        btnSelectAll.Enabled = False
        btnUnSelectAll.Enabled = False
        btnPrint.Enabled = False
        btnMakeEC.Enabled = False
        cmbResidents.Focus()

        SetLabelsBold(Me)
    End Sub

    ''' <summary>
    ''' Returns through the ByRef argument the folder that will receive the files. This is the
    ''' trimmed base path, or base + "\" + the new-folder name when that box is ticked and a name is
    ''' given, and that subfolder is created if missing. Check has already confirmed the base exists
    ''' and the name is not blank. Example: "C:\EC" and "NEW" give "C:\EC\NEW".
    ''' </summary>
    Private Sub FillFullPathToEС(ByRef Path As String)

        Path = TbFilePath.Text.Trim()
        If chkNewDirectory.Checked And tbNewDirectory.Text.Trim().Length > 0 Then
            Path = Path + "\" + tbNewDirectory.Text.Trim()
            If Directory.Exists(Path) = False Then
                Directory.CreateDirectory(Path)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs a whole generation in a fixed order: validate, resolve the folder, name and open the
    ''' protocol, write its header, lock the form, write the files, report, reload the grid and show
    ''' the protocol. If the header or MakeFilesEC fails, the protocol is closed and deleted, and
    ''' errors from that cleanup are ignored.
    ''' </summary>
    Private Sub btnMakeEC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeEC.Click


        Dim strMessagesError As String = ""

        Dim sPathToEC As String = ""

        ' Check also stores the ticked-row count in intCountSelectEC, which MakeFilesEC uses, so
        ' it must run first.
        If Check() Then

            FillFullPathToEС(sPathToEC)

            Dim sNameFileProtokol, sDateFormat As String
            Dim iNFileProtokol As Integer
            Dim i As Int32

            ' Builds yyyyMMdd from gBaseDate by hand, padding month and day to two digits. Month 3
            ' and day 5 become "03" and "05"; a clock time of 14:07 then adds "1407", giving
            ' ECKR<year>03051407.txt.
            sDateFormat = Year(gBaseDate).ToString
            If Month(gBaseDate) >= 10 Then
                sDateFormat += Month(gBaseDate).ToString
            Else
                sDateFormat += "0" + Month(gBaseDate).ToString
            End If
            If DateAndTime.Day(gBaseDate) >= 10 Then
                sDateFormat += DateAndTime.Day(gBaseDate).ToString
            Else
                sDateFormat = sDateFormat + "0" + DateAndTime.Day(gBaseDate).ToString
            End If

            sDateFormat = sDateFormat + Format(DateTime.Now, "HHmm")
            ' The name resolves only to the minute, so two runs on one base date within the same
            ' minute produce the same protocol name.
            sNameFileProtokol = gPathProtokol + "\ECKR" + sDateFormat + ".txt"

            ' A return of 0 is taken as success, after which iNFileProtokol is the file number
            ' that Print and FileClose use for the rest of the run.
            If VK.MakeProtokol(sNameFileProtokol, iNFileProtokol) = 0 Then
                ' MakeTitleProtokol returns 0 or -16; the form is not locked yet, so the failure
                ' branch below only removes the protocol.
                If MakeTitleProtokol(sNameFileProtokol, iNFileProtokol, sPathToEC) = 0 Then
                    'Блокировка формы
                    SetFormDisabled()

                    ' On success MakeFilesEC writes the footer and closes the protocol itself. On
                    ' failure it returns with the file still open, which is why this Else branch
                    ' closes it before deleting it.
                    If MakeFilesEC(sPathToEC, iNFileProtokol, sNameFileProtokol) Then

                        ' UBound above 0 means at least one file passed the size limit. The loop
                        ' stops at UBound-1 to skip the always-empty last slot.
                        If UBound(aNameFileEC) > 0 Then
                            strMessagesError = "Внимание !" + vbNewLine + vbNewLine _
                             + "В процессе формирования выявлены электронные сообщения, объём которых превышает 5 Мбайт." _
                             + " По каждому из перечисленных электронных сообщений необходимо сформировать многотомный " _
                             + "архивный файл:" + vbNewLine

                            For i = 0 To UBound(aNameFileEC) - 1
                                strMessagesError = strMessagesError + "- " + aNameFileEC(i) + vbNewLine
                            Next
                            strMessagesError = strMessagesError + vbNewLine + vbNewLine _
                            + "Многотомный архивный файл формируется:" + vbNewLine _
                            + "1. Cредствами АСВКБ на этапе формирования архивных файлов" + vbNewLine _
                            + "    с электронными сообщениями." + vbNewLine _
                            + vbNewLine _
                            + "или" + vbNewLine _
                            + vbNewLine _
                            + "2. С использованием командной строки:" + vbNewLine _
                            + "    Arj32.exe A -V5000k -Y -E <имя архивного файла> <имя файла в архив>"
                        End If

                        ' Chooses between two otherwise identical messages by comparing gBaseDate
                        ' with the fixed date in the literal through Common.FormatDateForEqual.
                        ' Only step 1 of the instructions differs: a qualified electronic
                        ' signature on or after that date, the bank's authentication code before
                        ' it.
                        If Common.FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= Common.FormatDateForEqual("16.09.2019") Then
                            MsgBox("Сформированы электронные сообщения ( ЭККР ) по выбранным из списка электронным копиям и записаны в каталог:" + vbNewLine + _
                                   sPathToEC + vbNewLine + vbNewLine + vbNewLine + _
                               "Внимание !" + vbNewLine + vbNewLine + _
                           "Для дальнейшего формирования архивного файла электронные сообщения необходимо:" + vbNewLine + _
                           "1. Подписать усиленной квалифицированной электронной подписью (УКЭП);" + vbNewLine + _
                           "2. В случае превышения объёма 5 Мбайт, сформировать многотомный архивный файл, содержащий соответствующее электронное сообщение;" + vbNewLine + _
                           "3. Каждое электронное сообщение и каждый том многотомного архивного файла, содержащего электронное сообщение," + _
                           " сжать методом GZIP и зашифровать с использованием ключа шифрования." + vbNewLine + _
                           vbNewLine + _
                           vbNewLine + strMessagesError _
                                                            , MsgBoxStyle.OkOnly, Me.Text)
                        Else
                            MsgBox("Сформированы электронные сообщения ( ЭККР ) по выбранным из списка электронным копиям и записаны в каталог:" + vbNewLine + _
                                   sPathToEC + vbNewLine + vbNewLine + vbNewLine + _
                               "Внимание !" + vbNewLine + vbNewLine + _
                           "Для дальнейшего формирования архивного файла электронные сообщения необходимо:" + vbNewLine + _
                           "1. Снабдить кодом аутентификации уполномоченного банка (филиала уполномоченного банка);" + vbNewLine + _
                           "2. В случае превышения объёма 5 Мбайт, сформировать многотомный архивный файл, содержащий соответствующее электронное сообщение;" + vbNewLine + _
                           "3. Каждое электронное сообщение и каждый том многотомного архивного файла, содержащего электронное сообщение," + _
                           " сжать методом GZIP и зашифровать с использованием ключа шифрования." + vbNewLine + _
                           vbNewLine + _
                           vbNewLine + strMessagesError _
                                                            , MsgBoxStyle.OkOnly, Me.Text)
                        End If

                        ' Reloads with the current filters but without the "nothing found" box,
                        ' since a run may leave no rows matching the action filter. All previous
                        ' ticks are lost because DSXml is cleared and refilled.
                        FillGrid_EC(False)

                        ' Calls the click handler directly to open the protocol in Notepad;
                        ' sFileProtokol was set by MakeFilesEC just before.
                        btnProtocol_Click(Me, EventArgs.Empty)
                    Else
                        Try
                            FileClose(iNFileProtokol)
                            File.Delete(sNameFileProtokol)
                        Catch exFile As Exception
                        End Try
                    End If

                    'Разблокировка формы
                    SetFormEnabled()

                    ' Stores the folder as the default only when none was saved yet, and this runs
                    ' whether or not MakeFilesEC succeeded. gPathToECK4512U is updated for the
                    ' session even if VK.SetPath fails, because that error is swallowed.
                    If gPathToECK4512U.Trim().Length = 0 Then
                        gPathToECK4512U = TbFilePath.Text.Trim()
                        Try
                            VK.SetPath(False, "PathToECK4512U", TbFilePath.Text.Trim())
                        Catch ex As Exception
                        End Try
                    End If
                Else
                    ' Header-write failure: nothing was locked, so only the protocol is removed.
                    Try
                        FileClose(iNFileProtokol)
                        File.Delete(sNameFileProtokol)
                    Catch exFile As Exception
                    End Try
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates the target folder and the selection, stopping at the first failure with a beep, a
    ''' message and focus on the control to correct. The order is path present, path exists, then
    ''' new-folder name present, then at least one ticked row. It returns True only when all pass.
    ''' </summary>
    Private Function Check() As Boolean

        Dim lngCount As Integer = 0
        Check = False
        Dim i As Int32

        If TbFilePath.Text.Trim().Length = 0 Then
            Beep()
            MsgBox("Отсутствует Путь к каталогу с электронными сообщениями.", _
                    MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowser.Focus()
        ElseIf Directory.Exists(TbFilePath.Text.Trim) = False Then
            Beep()
            MsgBox("Указан не существующий путь к каталогу с электронными сообщениями.", _
            MsgBoxStyle.Exclamation, Me.Text)
            TbFilePath.Focus()
        ElseIf chkNewDirectory.Checked AndAlso tbNewDirectory.Text.Trim().Length = 0 Then
            Beep()
            MsgBox("Не указано наименование нового каталога.", _
                MsgBoxStyle.Exclamation, Me.Text)
            tbNewDirectory.Focus()
        Else
            ' btnMakeEC stays disabled until FillGrid_EC has found rows, so the "ECKR" table
            ' exists when this loop runs; Tables(0) and the table named by ts.MappingName are that
            ' same table.
            With DSXml.Tables(0)
                For i = 0 To .Rows.Count - 1
                    If DSXml.Tables(ts.MappingName.Trim().ToString).Rows(i).Item("SELECT_FLAG") = True Then
                        lngCount += 1
                    End If
                Next i
            End With
            ' Saved even when the count is zero, so it always reflects the latest check.
            intCountSelectEC = lngCount
            If lngCount = 0 Then
                Beep()
                MsgBox("В списке не выбрана ни одина электронная копия.", _
                        MsgBoxStyle.Exclamation, Me.Text)
                GridDoc.Focus()
            Else
                Check = True
            End If
        End If
    End Function

    ''' <summary>
    ''' Rejects only a filled start date that compares later than a filled end date. Either date may
    ''' be blank, and FillGrid_EC then sends it as NULL. Comparison goes through
    ''' Common.FormatDateForEqual rather than parsed dates.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean

        CheckUslOtbora = False
        If tbD_BEG.Text.Trim.Length <> 0 And tbD_END.Text.Trim.Length <> 0 Then
            If Common.FormatDateForEqual(tbD_BEG.Text) > Common.FormatDateForEqual(tbD_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_BEG.Focus()
                Exit Function
            End If
        End If
        CheckUslOtbora = True
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' Reloads the list: it clears the grid, builds the EXEC text with the ids inlined and the
    ''' dates as typed parameters, fills DSXml, then rebuilds ts and the buttons. pFlagShowMsg only
    ''' controls the empty-result message. Any exception, including a date text that fails
    ''' ParseExact, is reported through Common.MsgError, and Finally closes gConString in every
    ''' case.
    ''' </summary>
    Private Sub FillGrid_EC(Optional ByVal pFlagShowMsg As Boolean = True)

        Dim i As Int32

        Try

            GridDoc.CaptionVisible = False
            GridDoc.CaptionText = ""
            LbCount.Text = ""
            LbToolBar.Text = ""
            GridDocCount = 0
            GridDoc.DataSource = Nothing
            GridDoc.TableStyles.Clear()

            ' Filters left at "all" are written into the EXEC text as the literal NULL. A given
            ' date is written as the name @D_BEG_VALUE or @D_END_VALUE and passed as a DateTime
            ' parameter.
            Dim sRESIDENT_ID As String = "NULL", sPS_ID As String = "NULL", sD_BEG As String = "NULL", sD_END As String = "NULL"
            Dim sACTION As String = "NULL"
            Dim objD_BEG As Object = DBNull.Value, objD_END As Object = DBNull.Value

            If cmbResidents.SelectedIndex > 0 Then
                ' Index minus one, because item 0 is "< все >" with no row behind it.
                sRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim()
            End If
            If cmbPS.SelectedIndex > 0 Then
                sPS_ID = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1).Item("PS_ID").ToString.Trim()
            End If
            If tbD_BEG.Text.Trim.Length > 0 Then
                sD_BEG = "@D_BEG_VALUE"
                ' ParseExact accepts exactly dd.MM.yyyy under the invariant culture. Any other
                ' shape throws, and the outer Catch reports it as a selection error.
                objD_BEG = Date.ParseExact(tbD_BEG.Text.Trim(), "dd.MM.yyyy", CultureInfo.InvariantCulture)
            End If
            If tbD_END.Text.Trim.Length > 0 Then
                sD_END = "@D_END_VALUE"
                objD_END = Date.ParseExact(tbD_END.Text.Trim(), "dd.MM.yyyy", CultureInfo.InvariantCulture)
            End If
            ' The action index 0 to 3 is turned into text and sent as @ACTION.
            sACTION = cmbAction.SelectedIndex

            Dim dscmdTMP As New SqlClient.SqlDataAdapter("EXECUTE U4512_LIST_ECKR " _
                                                 + " @BANK_ID              = " + gBANK_ID.ToString + ", " _
                                                 + " @RESIDENT_ID          = " + sRESIDENT_ID + ", " _
                                                 + " @PS_ID                = " + sPS_ID + ", " _
                                                 + " @D_BEG                = " + sD_BEG + ", " _
                                                 + " @D_END                = " + sD_END + ", " _
                                                 + " @ACTION               = " + sACTION _
                                             , gConString)
            ' Both parameters are always added. When the text uses NULL instead of the name, the
            ' parameter still carries DBNull.Value alongside it.
            dscmdTMP.SelectCommand.Parameters.Add("@D_BEG_VALUE", SqlDbType.DateTime).Value = objD_BEG
            dscmdTMP.SelectCommand.Parameters.Add("@D_END_VALUE", SqlDbType.DateTime).Value = objD_END
            ' Clear removes the old rows but keeps the table, so Fill puts the new result into the
            ' same "ECKR" table the style maps to.
            DSXml.Clear()
            dscmdTMP.SelectCommand.CommandTimeout = gCommandTimeout
            dscmdTMP.Fill(DSXml, "ECKR")

            'заполняем Grid
            GridDoc.Enabled = True
            GridDoc.DataSource = DSXml
            GridDoc.DataMember = "ECKR"

            ' Counter restarted because every column style is re-added below.
            tsColumnsCount = 0

            ts.GridColumnStyles.Clear()
            ts.AllowSorting = True
            ts.ReadOnly = True

            ts.ColumnHeadersVisible = True
            ts.MappingName = "ECKR"
            ts.RowHeadersVisible = True
            ' Charset 204 is passed as the GDI character set of the bold header font.
            ts.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, CType((System.Drawing.GraphicsUnit.Point), System.Drawing.GraphicsUnit), CType((204), Byte))
            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke
            ts.PreferredRowHeight = 19

            ' Only result columns named in the Select Case get a style, so any other column
            ' returned is not shown. Both a text and a bool style are created for every column and
            ' only the one matching the name is added. GridDoc_Click flips column 0, so
            ' SELECT_FLAG has to be the first styled column in the result.
            For i = 0 To DSXml.Tables(0).Columns.Count - 1

                Dim MyGridColStylesTextBoxDATA As New DataGridTextBoxColumn
                Dim MyGridColStylesBoolDATA As New DataGridBoolColumn
                With MyGridColStylesTextBoxDATA
                    .ReadOnly = True
                    .NullText = ""
                    .Alignment = HorizontalAlignment.Left
                End With

                With MyGridColStylesBoolDATA
                    .ReadOnly = True
                    .NullText = ""
                    .Alignment = HorizontalAlignment.Center
                    .AllowNull = False

                End With

                Select Case DSXml.Tables(0).Columns(i).ColumnName.Trim
                    ' The style is read-only, so a tick changes only through the code in
                    ' GridDoc_Click and the select-all buttons, which set the cell value directly.
                    Case "SELECT_FLAG"
                        MyGridColStylesBoolDATA.HeaderText = "Сформировать" + vbNewLine + "ЭККР"
                        MyGridColStylesBoolDATA.MappingName = "SELECT_FLAG"
                        MyGridColStylesBoolDATA.Width = 100
                        ts.GridColumnStyles.Add(MyGridColStylesBoolDATA)
                        tsColumnsCount += 1
                    ' Width 0 hides the id columns but keeps them in ts, so GetColNumberByName can
                    ' still find RESIDENT_ID and FILES_ID for btnPrint_Click.
                    Case "RESIDENT_ID"
                        MyGridColStylesTextBoxDATA.HeaderText = ""
                        MyGridColStylesTextBoxDATA.MappingName = "RESIDENT_ID"
                        MyGridColStylesTextBoxDATA.Width = 0
                        ts.GridColumnStyles.Add(MyGridColStylesTextBoxDATA)
                        tsColumnsCount += 1
                    Case "PS_ID"
                        MyGridColStylesTextBoxDATA.HeaderText = ""
                        MyGridColStylesTextBoxDATA.MappingName = "PS_ID"
                        MyGridColStylesTextBoxDATA.Width = 0
                        ts.GridColumnStyles.Add(MyGridColStylesTextBoxDATA)
                        tsColumnsCount += 1
                    Case "FILES_ID"
                        MyGridColStylesTextBoxDATA.HeaderText = ""
                        MyGridColStylesTextBoxDATA.MappingName = "FILES_ID"
                        MyGridColStylesTextBoxDATA.Width = 0
                        ts.GridColumnStyles.Add(MyGridColStylesTextBoxDATA)
                        tsColumnsCount += 1
                    Case "N_PS"
                        MyGridColStylesTextBoxDATA.HeaderText = "Номер" + vbNewLine + "УК"
                        MyGridColStylesTextBoxDATA.MappingName = "N_PS"
                        MyGridColStylesTextBoxDATA.Width = 160
                        MyGridColStylesTextBoxDATA.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(MyGridColStylesTextBoxDATA)
                        tsColumnsCount += 1
                    Case "D_PS"
                        MyGridColStylesTextBoxDATA.HeaderText = "Дата" + vbNewLine + "постановки" + vbNewLine + "на учёт УК"
                        MyGridColStylesTextBoxDATA.MappingName = "D_PS"
                        MyGridColStylesTextBoxDATA.Width = 120
                        MyGridColStylesTextBoxDATA.Alignment = HorizontalAlignment.Center
                        MyGridColStylesTextBoxDATA.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(MyGridColStylesTextBoxDATA)
                        tsColumnsCount += 1
                    Case "DOCUMENT_DATE"
                        MyGridColStylesTextBoxDATA.HeaderText = "Дата" + vbNewLine + "документа"
                        MyGridColStylesTextBoxDATA.MappingName = "DOCUMENT_DATE"
                        MyGridColStylesTextBoxDATA.Width = 120
                        MyGridColStylesTextBoxDATA.Alignment = HorizontalAlignment.Center
                        MyGridColStylesTextBoxDATA.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(MyGridColStylesTextBoxDATA)
                        tsColumnsCount += 1
                    Case "DOCUMENT_NUMBER"
                        MyGridColStylesTextBoxDATA.HeaderText = "Номер" + vbNewLine + "документа"
                        MyGridColStylesTextBoxDATA.MappingName = "DOCUMENT_NUMBER"
                        MyGridColStylesTextBoxDATA.Width = 120
                        MyGridColStylesTextBoxDATA.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(MyGridColStylesTextBoxDATA)
                        tsColumnsCount += 1
                    Case "DOCUMENT_PART_NUMBER"
                        MyGridColStylesTextBoxDATA.HeaderText = "№ п/п" + vbNewLine + "части" + vbNewLine + "скан-копии" + vbNewLine + "документа"
                        MyGridColStylesTextBoxDATA.MappingName = "DOCUMENT_PART_NUMBER"
                        MyGridColStylesTextBoxDATA.Width = 80
                        MyGridColStylesTextBoxDATA.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(MyGridColStylesTextBoxDATA)
                        tsColumnsCount += 1
                    Case "DOCUMENT_EXT"
                        MyGridColStylesTextBoxDATA.HeaderText = "Расширение" + vbNewLine + "имени" + vbNewLine + "файла"
                        MyGridColStylesTextBoxDATA.MappingName = "DOCUMENT_EXT"
                        MyGridColStylesTextBoxDATA.Width = 80
                        MyGridColStylesTextBoxDATA.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(MyGridColStylesTextBoxDATA)
                        tsColumnsCount += 1
                    Case "D_REPLY"
                        MyGridColStylesTextBoxDATA.HeaderText = "Дата" + vbNewLine + _
                                                                "формирования" + vbNewLine + _
                                                                " последней " + vbNewLine + _
                                                                "квитанции о непринятии"
                        MyGridColStylesTextBoxDATA.MappingName = "D_REPLY"
                        MyGridColStylesTextBoxDATA.Width = 140
                        MyGridColStylesTextBoxDATA.Alignment = HorizontalAlignment.Center
                        MyGridColStylesTextBoxDATA.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(MyGridColStylesTextBoxDATA)
                        tsColumnsCount += 1
                    Case "REC_SEND_DATE"
                        MyGridColStylesTextBoxDATA.HeaderText = "Дата последней" + vbNewLine + _
                                                                "рекомендации" + vbNewLine + _
                                                                "к передаче"
                        MyGridColStylesTextBoxDATA.MappingName = "REC_SEND_DATE"
                        MyGridColStylesTextBoxDATA.Width = 120
                        MyGridColStylesTextBoxDATA.Alignment = HorizontalAlignment.Center
                        MyGridColStylesTextBoxDATA.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(MyGridColStylesTextBoxDATA)
                        tsColumnsCount += 1
                    Case "REC_SEND_PRIM"
                        MyGridColStylesTextBoxDATA.HeaderText = "Причина последней" + vbNewLine + _
                                                                "рекомендации" + vbNewLine + _
                                                                "к передаче"
                        MyGridColStylesTextBoxDATA.MappingName = "REC_SEND_PRIM"
                        MyGridColStylesTextBoxDATA.Width = 250
                        MyGridColStylesTextBoxDATA.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(MyGridColStylesTextBoxDATA)
                        tsColumnsCount += 1
                    Case "ACTION"
                        MyGridColStylesTextBoxDATA.HeaderText = "Причина" + vbNewLine + _
                                                                "формирования" + vbNewLine + _
                                                                "ЭККР"
                        MyGridColStylesTextBoxDATA.MappingName = "ACTION"
                        MyGridColStylesTextBoxDATA.Width = 250
                        MyGridColStylesTextBoxDATA.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(MyGridColStylesTextBoxDATA)
                        tsColumnsCount += 1

                    Case "UK_TYPE"
                        MyGridColStylesTextBoxDATA.HeaderText = "Тип" + vbNewLine + "УК"
                        MyGridColStylesTextBoxDATA.MappingName = "UK_TYPE"
                        MyGridColStylesTextBoxDATA.Width = 80
                        MyGridColStylesTextBoxDATA.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(MyGridColStylesTextBoxDATA)
                        tsColumnsCount += 1
                    Case "UK_NUMBER"
                        MyGridColStylesTextBoxDATA.HeaderText = "Номер" + vbNewLine + "УК"
                        MyGridColStylesTextBoxDATA.MappingName = "UK_NUMBER"
                        MyGridColStylesTextBoxDATA.Width = 80
                        MyGridColStylesTextBoxDATA.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(MyGridColStylesTextBoxDATA)
                        tsColumnsCount += 1

                    Case "NAMER"
                        MyGridColStylesTextBoxDATA.HeaderText = "Наименование" + vbNewLine + "Клиента Банка"
                        MyGridColStylesTextBoxDATA.MappingName = "NAMER"
                        MyGridColStylesTextBoxDATA.Width = 150
                        MyGridColStylesTextBoxDATA.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(MyGridColStylesTextBoxDATA)
                        tsColumnsCount += 1
                    Case "STATUS_CHECK"
                        MyGridColStylesTextBoxDATA.HeaderText = "Статус" + vbNewLine + _
                                                                "последнего" + vbNewLine + _
                                                                "сформированного ЭККР"
                        MyGridColStylesTextBoxDATA.MappingName = "STATUS_CHECK"
                        MyGridColStylesTextBoxDATA.Width = 260
                        MyGridColStylesTextBoxDATA.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(MyGridColStylesTextBoxDATA)
                        tsColumnsCount += 1
                    Case "ARJFILENAME"
                        MyGridColStylesTextBoxDATA.HeaderText = "Имя" + vbNewLine + _
                                                                "последнего" + vbNewLine + _
                                                                "архивного файла"
                        MyGridColStylesTextBoxDATA.MappingName = "ARJFILENAME"
                        MyGridColStylesTextBoxDATA.Width = 200
                        MyGridColStylesTextBoxDATA.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(MyGridColStylesTextBoxDATA)
                        tsColumnsCount += 1

                    Case "DATE_F"
                        MyGridColStylesTextBoxDATA.HeaderText = "Дата" + vbNewLine + _
                                                                "формирования" + vbNewLine + _
                                                                "последнего" + vbNewLine + _
                                                                "архивного файла"
                        MyGridColStylesTextBoxDATA.MappingName = "DATE_F"
                        MyGridColStylesTextBoxDATA.Width = 120
                        MyGridColStylesTextBoxDATA.Alignment = HorizontalAlignment.Center
                        MyGridColStylesTextBoxDATA.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(MyGridColStylesTextBoxDATA)
                        tsColumnsCount += 1
                End Select
            Next
            ' The styles are cleared and re-added after the loop so the grid picks up the rebuilt
            ' ts.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)
            GridDoc.Refresh()

            GridDocCount = DSXml.Tables(0).Rows.Count
            ' Shows "current / total" with a 1-based row. With 12 rows and the first current it
            ' reads "1 / 12"; an empty result reads "0 / 0".
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString()) + " / " + GridDocCount.ToString()

            LbToolBar.Text = ""
            ' The status line shows the NAMER value of the current row, found by column name. It
            ' is guarded so GridDoc.Item is never read on an empty grid.
            If GridDocCount > 0 Then LbToolBar.Text = IIf(GridDocCount = 0, "", GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "NAMER")).ToString().Trim)

            If GridDocCount > 0 Then
                btnSelectAll.Enabled = True
                btnUnSelectAll.Enabled = True
                btnMakeEC.Enabled = True
                btnPrint.Enabled = True

            Else
                btnSelectAll.Enabled = False
                btnUnSelectAll.Enabled = False
                btnMakeEC.Enabled = False
                btnPrint.Enabled = False
                If pFlagShowMsg Then
                    MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information, Me.Text)
                End If
            End If

            ' Audit users can filter, tick and view copies but cannot start generation.
            If BCCAS.Current.User.IsAUDIT Then
                btnMakeEC.Enabled = False
            End If

        Catch ex As Exception
            Common.MsgError("Ошибка при отборе электронных копий." + vbNewLine + ex.ToString(), Me.Text)
        Finally
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Keeps the counter and the NAMER status text in step with the current row. If short-circuits,
    ''' so the cell is not read when the grid is empty, which IIf would not guarantee.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString()) + " / " + GridDocCount.ToString()
        LbToolBar.Text = If(GridDocCount = 0, "", GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "NAMER")).ToString().Trim)
    End Sub

    ''' <summary>
    ''' Toggles the tick of the clicked row by hit-testing the mouse position. The caption and
    ''' header give a row below 0 and are ignored, and only column 0 reacts.
    ''' </summary>
    Private Sub GridDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.Click
        Dim pt As Point = GridDoc.PointToClient(MousePosition)
        Dim hti As DataGrid.HitTestInfo = GridDoc.HitTest(pt)

        If hti.Row >= 0 And hti.Column = 0 Then
            GridDoc.Item(hti.Row, 0) = Not CBool(GridDoc.Item(hti.Row, 0))
        End If

    End Sub

    ''' <summary>
    ''' Processes ticked rows in grid order. For each one it finds the change number, builds the
    ''' file name with VK.MakeECFileName and saves the image with VK.SaveGraficFileToDisk. It then
    ''' stamps the file's creation time, records oversized names, registers the name with
    ''' VK.GRAFIC_FILES_SET_EC4512U and logs a protocol line. The first failure stops the run with
    ''' False, and files already written and registered stay as they are. The footer, closing and
    ''' sFileProtokol happen only after every row succeeds.
    ''' </summary>
    Private Function MakeFilesEC(ByVal sPathToEC As String, ByVal iNFileProtokol As Integer, _
                                                                        ByVal sNameFileProtokol As String) As Boolean

        Dim DSMain As New DataSet
        Dim i As Int32

        Dim DATDOC_Prev, DATDOC, strParamValue As String
        Dim DOC_PART As Integer
        Dim NOMDOC_Prev, NOMDOC As String
        Dim sNDocument, sNDocument_Prev As String
        Dim DOC_PART_Prev As Integer

        ' Running change number carried from row to row; only case 0 below replaces it with a
        ' fresh value from the database.
        Dim IntLintFromFile As Integer 'Счетчик изменений
        Dim intLinkDoubleFiles As Integer

        Dim sNewNameKR As String, sFullPathEC As String

        MakeFilesEC = False
        Cursor.Current = Cursors.WaitCursor

        Cursor.Current = Cursors.WaitCursor

        Dim StatusBarMessage As String = LbToolBar.Text
        Dim intCountProcess As Integer = 0

        Dim dateCreate As Date
        ' One timestamp taken before the loop, so every file of a run gets the same creation time.
        dateCreate = DateTime.Now

        ' Starts the oversized-name list empty for this run.
        ReDim aNameFileEC(0)

        For i = 0 To DSXml.Tables(0).Rows.Count - 1

            With DSXml.Tables(0).Rows(i)

                '-----сбор информации по выбраной электронной копии
                If DSXml.Tables(0).Rows(i).Item("SELECT_FLAG") = True Then

                    intCountProcess = intCountProcess + 1

                    ' A missing extension aborts the whole run at this row; earlier rows are
                    ' already saved.
                    If IsDBNull(.Item("DOCUMENT_EXT")) Then
                        Common.MsgError("Ошибка при определении расширения файла с электронной копией.", Me.Text)
                        Cursor.Current = Cursors.Default
                        Exit Function
                    Else

                        strParamValue = ""
                        intLinkDoubleFiles = 0
                        ' Only the first row of the result, a row below an unticked row and the
                        ' first row of each new N_PS reach case 0, which is the only place a
                        ' number is read from the database.
                        If i = 0 OrElse DSXml.Tables(0).Rows(i - 1).Item("SELECT_FLAG") <> True Then
                            intLinkDoubleFiles = 0
                        Else

                            sNDocument = .Item("N_PS")
                            sNDocument_Prev = DSXml.Tables(0).Rows(i - 1).Item("N_PS")

                            If sNDocument <> sNDocument_Prev Then
                                intLinkDoubleFiles = 0
                            Else

                                ' Both dates pass through two formatting helpers so they compare
                                ' as text at day precision.
                                DATDOC = FormatDateForEqual(FormatDateForDDdotMMdotYYYY(CDate(DSXml.Tables(0).Rows(i).Item("DOCUMENT_DATE"))))
                                DATDOC_Prev = FormatDateForEqual(FormatDateForDDdotMMdotYYYY(CDate(DSXml.Tables(0).Rows(i - 1).Item("DOCUMENT_DATE"))))

                                ' A NULL document number counts as "" and a NULL part as 0, so two
                                ' NULLs compare equal.
                                NOMDOC = IIf(IsDBNull(DSXml.Tables(0).Rows(i).Item("DOCUMENT_NUMBER")), "", DSXml.Tables(0).Rows(i).Item("DOCUMENT_NUMBER"))
                                NOMDOC_Prev = IIf(IsDBNull(DSXml.Tables(0).Rows(i - 1).Item("DOCUMENT_NUMBER")), "", DSXml.Tables(0).Rows(i - 1).Item("DOCUMENT_NUMBER"))

                                DOC_PART = IIf(IsDBNull(DSXml.Tables(0).Rows(i).Item("DOCUMENT_PART_NUMBER")), 0, DSXml.Tables(0).Rows(i).Item("DOCUMENT_PART_NUMBER"))
                                DOC_PART_Prev = IIf(IsDBNull(DSXml.Tables(0).Rows(i - 1).Item("DOCUMENT_PART_NUMBER")), 0, DSXml.Tables(0).Rows(i - 1).Item("DOCUMENT_PART_NUMBER"))

                                '----- При изменении номера документа
                                If DATDOC <> DATDOC_Prev Or NOMDOC <> NOMDOC_Prev Then
                                    ' Same contract, different document: the next number.
                                    intLinkDoubleFiles = 1

                                ElseIf DOC_PART <> DOC_PART_Prev Then
                                    ' Same document, different part: the same number.
                                    intLinkDoubleFiles = 2

                                Else
                                    ' Same date, number and part as the row above still takes the
                                    ' next number. Example: two rows of one part 1 document get
                                    ' 0007 and 0008.
                                    intLinkDoubleFiles = 1
                                End If

                            End If
                        End If

                        ' The change number in the file name depends on the row directly above in
                        ' the result when that row is ticked. Rows of one contract must
                        ' therefore arrive grouped by N_PS, then by document date and number, then
                        ' by part. Case 0 takes a fresh number from the database, case 1 adds one
                        ' to the running number, and case 2 reuses it. Example: if the database
                        ' returns 7 for the first row of a contract, its second part gets "0007"
                        ' and the next document of the same contract gets "0008".
                        Select Case intLinkDoubleFiles
                            Case 0      'Первая линка выбранной ЭК
                                ' The returned number lands in strParamValue as text and goes into
                                ' the file name exactly as returned. Cases 1 and 2 pad it to four
                                ' digits themselves.
                                If VK.U4512_MAKE_CHANGES_NUMBER(.Item("RESIDENT_ID"), .Item("FILES_ID"), strParamValue) = False Then
                                    Common.MsgError("Ошибка при определении порядкового номера изменений.", Me.Text)
                                    Cursor.Current = Cursors.Default
                                    Exit Function
                                Else
                                    'На предидущем шаге записали в БД с приращением
                                    IntLintFromFile = CType(strParamValue, Integer)
                                End If

                            Case 1  'Дубль ЭК по Номеру Документа
                                ' Example: a running 7 becomes 8 and is written as "0008".
                                IntLintFromFile = IntLintFromFile + 1
                                strParamValue = IntLintFromFile.ToString.Trim.PadLeft(4, "0")

                            Case 2  'Дубль ЭК по частям скан-копии
                                strParamValue = IntLintFromFile.ToString.Trim.PadLeft(4, "0")

                        End Select

                        'Делаем название ЭК из полей
                        Dim docpart As String = "000001"

                        ' The part number is padded to six digits, so 3 becomes "000003". A NULL
                        ' part keeps the default "000001".
                        If Not IsDBNull(DSXml.Tables(0).Rows(i).Item("DOCUMENT_PART_NUMBER")) Then
                            docpart = DSXml.Tables(0).Rows(i).Item("DOCUMENT_PART_NUMBER").ToString.Trim.PadLeft(6, "0")
                        End If

                        Dim ndps As String = DSXml.Tables(0).Rows(i).Item("N_PS")
                        Dim lSNPP As String = strParamValue
                        Dim dtdoc = Common.FormatDateForYYYYMMDD(DSXml.Tables(0).Rows(i).Item("DOCUMENT_DATE"))
                        ' VK.MakeECFileName puts the contract number, change number, date, part
                        ' and extension together; the layout is decided there.
                        sNewNameKR = VK.MakeECFileName(ndps, lSNPP, dtdoc, docpart, DSXml.Tables(0).Rows(i).Item("DOCUMENT_EXT"))

                        sFullPathEC = ""
                        ' An empty returned path is the only failure signal checked. Only the
                        ' extensions listed here are passed as allowed.
                        sFullPathEC = VK.SaveGraficFileToDisk(BCCAS.Current.Bank.ID _
                                                                    , DSXml.Tables(0).Rows(i).Item("RESIDENT_ID") _
                                                                    , DSXml.Tables(0).Rows(i).Item("FILES_ID") _
                                                                    , sPathToEC _
                                                                    , sNewNameKR, New String() {"pdf", "tif", "tiff"})

                        If sFullPathEC.Length > 0 Then
                            Try
                                ' A failure to set the date aborts the run even though the file is
                                ' already on disk.
                                File.SetCreationTime(sFullPathEC, dateCreate)
                            Catch ex As Exception
                                Common.MsgError("Ошибка при изменении даты файла электронного сообщения." + vbNewLine + ex.ToString(), Me.Text)
                                Cursor.Current = Cursors.Default
                                Exit Function
                            End Try
                        Else
                            Common.MsgError("Ошибка при формировании электронного сообщения.", Me.Text)
                            Cursor.Current = Cursors.Default
                            Exit Function
                        End If

                        Dim flagOperation As Boolean = False
                        Dim namefileEC As String

                        ' 5242880 is 5 × 1024 × 1024 bytes, the 5 MB limit named in the message.
                        ' SizeGF gives -1 for an unreadable file, which never counts as oversized.
                        If SizeGF(sFullPathEC) > 5242880 Then

                            ' Append pattern for aNameFileEC: grow by one, then fill the slot
                            ' before the new empty last one.
                            ReDim Preserve aNameFileEC(UBound(aNameFileEC) + 1)
                            aNameFileEC(UBound(aNameFileEC) - 1) = sNewNameKR

                            flagOperation = True
                        End If

                        namefileEC = sNewNameKR
                        ' For an oversized file the database gets the EditExt ".arj" name, while
                        ' the file on disk and the protocol line keep the original name.
                        If flagOperation Then
                            namefileEC = EditExt(sNewNameKR)
                        End If
                        ' A False return ends the run here without a message of its own.
                        If Not VK.GRAFIC_FILES_SET_EC4512U(.Item("RESIDENT_ID"), .Item("FILES_ID"), namefileEC) Then
                            Cursor.Current = Cursors.Default
                            Exit Function
                        End If

                        ' The protocol line holds the counter right-aligned in eight characters,
                        ' three spaces, then the name, for example "       3   " followed by the
                        ' name.
                        Print(iNFileProtokol, intCountProcess.ToString().PadLeft(8) + "   " + sNewNameKR + vbNewLine)
                        LbToolBar.Text = "Обработанo " + intCountProcess.ToString() + " из " + intCountSelectEC.ToString() + " выбранных электронных копий"
                    End If
                End If

                ' Lets the window repaint the progress text; the caller has disabled the main
                ' controls during the loop.
                Application.DoEvents()

            End With 'DSXml.Tables(0).Rows(i)

        Next

        ' The footer's count is the number of ticked rows processed. Its return value is not
        ' checked, and the file is closed next either way.
        MakeFootProtokol(sNameFileProtokol, iNFileProtokol, intCountProcess)

        FileClose(New Integer() {iNFileProtokol})

        sFileProtokol = sNameFileProtokol
        btnProtocol.Visible = True
        LbToolBar.Text = StatusBarMessage

        Cursor.Current = Cursors.Default

        MakeFilesEC = True

    End Function

    ''' <summary>
    ''' Keeps the first 55 characters of the trimmed name and adds ".arj", so a 60-character name
    ''' becomes 59 characters. Substring throws ArgumentOutOfRangeException if the trimmed name is
    ''' shorter than 55 characters.
    ''' </summary>
    Function EditExt(ByVal FileName As String) As String
        Dim FileNameOut As String
        Dim tmpstr As String
        tmpstr = FileName.Trim.Substring(0, 55)
        FileNameOut = tmpstr + ".arj"
        Return FileNameOut
    End Function

    ''' <summary>
    ''' Returns the file size in bytes, or -1 when FileInfo or Length throws, as for a missing file
    ''' or bad path. A length above Int32.MaxValue cannot be converted and also ends in -1.
    ''' </summary>
    Public Function SizeGF(ByVal FullPath As String) As Int32

        Try
            Dim myFile As New System.IO.FileInfo(FullPath)
            SizeGF = myFile.Length
        Catch ex As Exception
            SizeGF = -1

        End Try
    End Function


    ''' <summary>
    ''' Copies a message into the target folder under a new name, overwriting any file of that name,
    ''' then stamps the creation time. Each step returns False after a warning, so a False result
    ''' may leave the copy without its date.
    ''' </summary>
    Function RenameEC(ByVal sPathToECKR As String _
                          , ByVal sFullPAthEC As String _
                          , ByVal sNameFileECKR As String, ByVal dateCreate As Date) As Boolean

        Try
            ' FileIO.FileSystem.CopyFile with True overwrites an existing target.
            FileIO.FileSystem.CopyFile(sFullPAthEC, sPathToECKR + "\" + sNameFileECKR, True)
        Catch ex As Exception
            BCCAS.Message.Warning("Ошибка при копировании электронного сообщения в каталог для ЭККР." + vbNewLine + ex.ToString(), Me.Text)
            Return False
        End Try

        Try
            File.SetCreationTime(sPathToECKR + "\" + sNameFileECKR, dateCreate)
        Catch ex As Exception
            BCCAS.Message.Warning("Ошибка при изменении даты файла электронного сообщения." + vbNewLine + ex.ToString(), Me.Text)
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Copies the message, stamps it, and packs it into an ARJ archive with the program in
    ''' gAppBCCASPath. It stamps every archive file of that base name and then removes the plain
    ''' copy. Each step returns False after an error message, leaving what was already done on disk.
    ''' </summary>
    Function RenameEC_ARJ(ByVal sPathToECKR As String, ByVal sFullPAthEC As String, ByVal sNameFileECKR As String, ByVal dateCreate As Date) As Boolean

        Try
            FileIO.FileSystem.CopyFile(sFullPAthEC, sPathToECKR + "\" + sNameFileECKR, True)
        Catch ex As Exception
            Common.MsgError("Ошибка при копировании электронного сообщения в каталог для ЭККР." + vbNewLine + ex.ToString(), Me.Text)
            Return False
        End Try

        Try
            File.SetCreationTime(sPathToECKR + "\" + sNameFileECKR, dateCreate)
        Catch ex As Exception
            Common.MsgError("Ошибка при изменении даты файла электронного сообщения." + vbNewLine + ex.ToString(), Me.Text)
            Return False
        End Try

        Dim sFileARJ As String
        ' Mid with the length as start reads the last character, so "C:\App\" and "C:\App" both
        ' lead to "C:\App\ARJ32.EXE".
        If Mid(Trim(gAppBCCASPath), Len(Trim(gAppBCCASPath)), 1) = "\" Then
            sFileARJ = gAppBCCASPath + "ARJ32.EXE"
        Else
            sFileARJ = gAppBCCASPath + "\ARJ32.EXE"
        End If
        If Not File.Exists(sFileARJ) Then
            Common.MsgError("Не найден файл " + sFileARJ, Me.Text)
            Return False
        End If

        Dim arjfilename
        Dim fndelallfiles
        arjfilename = sPathToECKR + "\" + GetFileNameWithoutExtension(sNameFileECKR) & ".arj"
        ' The wildcard "<base>.a*" matches the .arj file and any other file of that base name
        ' whose extension starts with "a". Kill removes them all before a new archive is made.
        fndelallfiles = sPathToECKR + "\" + GetFileNameWithoutExtension(sNameFileECKR) + ".a*"

        ' Old files are removed only when the .arj itself exists.
        If File.Exists(arjfilename) Then
            Try
                Kill(fndelallfiles)
            Catch ex As Exception
                Common.MsgError("Ошибка при удалении уже существующего архивного файла " + vbNewLine _
                + GetFileNameWithoutExtension(sNameFileECKR) & ".arj" + vbNewLine + _
                "из каталога " + vbNewLine + sPathToECKR.Trim + vbNewLine & ex.Message, Me.Text)
                Return False
            End Try
        End If

        ' VK.AddFileToArjArchive gets 5000 as its size argument. A False return ends the method
        ' with no message here.
        If VK.AddFileToArjArchive(arjfilename, sPathToECKR + "\" + sNameFileECKR, 5000) Then
            Try
                Dim f As IO.FileInfo
                Dim dirs = New DirectoryInfo(sPathToECKR)
                For Each f In dirs.GetFiles
                    ' Compares the name up to the first dot with the base name. A file in the
                    ' folder with no dot makes IndexOf return -1, Substring throws, and the Catch
                    ' reports it as a date error.
                    If f.Name.ToString.Trim.Substring(0, f.Name.ToString.Trim.IndexOf(".")) = GetFileNameWithoutExtension(sNameFileECKR) Then
                        File.SetCreationTime(f.FullName, dateCreate)
                    End If
                Next
            Catch ex As Exception
                Common.MsgError("Ошибка при изменении даты файла электронного сообщения." + vbNewLine + ex.ToString(), Me.Text)
                Return False
            End Try
        Else
            Return False
        End If

        ' The copied message is removed after archiving.
        Try
            ' Failing to delete returns False even though the archive and its dates are complete.
            Kill(sPathToECKR + "\" + sNameFileECKR)
        Catch ex As Exception
            Common.MsgError("Ошибка при удалении временного файла ЭККР " + sPathToECKR + "\" + sNameFileECKR, Me.Text)
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Locks the filter, file and content groups and the action buttons while a run is in progress;
    ''' SetFormEnabled undoes exactly this set.
    ''' </summary>
    Private Sub SetFormDisabled()

        GbFile.Enabled = False
        GbUslOtbora.Enabled = False
        GbContent.Enabled = False

        btnMakeEC.Enabled = False
        btnJournal.Enabled = False
        btnClose.Enabled = False

        btnMakeARJ.Enabled = False

    End Sub

    Private Sub SetFormEnabled()

        GbFile.Enabled = True
        GbUslOtbora.Enabled = True
        GbContent.Enabled = True

        ' btnMakeEC is turned on here without looking at the row count or the audit flag that
        ' FillGrid_EC used.
        btnMakeEC.Enabled = True
        btnJournal.Enabled = True
        btnClose.Enabled = True
        btnMakeARJ.Enabled = True
    End Sub

    ''' <summary>
    ''' Clears the grid and disables its buttons before checking the dates, so a rejected range
    ''' leaves an empty list rather than stale rows. The two groups are re-enabled whatever the
    ''' outcome.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click

        GbFile.Enabled = False
        GbUslOtbora.Enabled = False

        btnSelectAll.Enabled = False
        btnUnSelectAll.Enabled = False
        btnMakeEC.Enabled = False
        btnPrint.Enabled = False

        GridDoc.DataSource = Nothing
        GridDoc.TableStyles.Clear()
        GridDocCount = 0
        LbCount.Text = ""
        LbToolBar.Text = ""

        If CheckUslOtbora() Then
            FillGrid_EC()
        End If

        GbFile.Enabled = True
        GbUslOtbora.Enabled = True
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click

        ' The resident combo can be empty when Read_Residents failed at load, hence the guard.
        ' Setting index 0 also rebuilds cmbPS through its SelectedIndexChanged handler.
        If cmbResidents.Items.Count > 0 Then
            cmbResidents.SelectedIndex = 0
        End If
        cmbPS.SelectedIndex = 0
        cmbAction.SelectedIndex = 0
        tbD_BEG.Text = Format(gBaseDate, "dd.MM.yyyy")
        tbD_END.Text = Format(gBaseDate, "dd.MM.yyyy")

        ' The four status boxes are only reset here; FillGrid_EC builds its query without them.
        ChkSTATUS_NO_CHECK.Checked = False
        ChkSTATUS_SEND_CHECK.Checked = False
        ChkSTATUS_MINUS_CHECK.Checked = False
        ChkSTATUS_PLUS_CHECK.Checked = False
    End Sub
    ''' <summary>
    ''' Shows the stored image of the current row, using the hidden RESIDENT_ID and FILES_ID columns
    ''' found by name.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        VK.ViewGraficFile(BCCAS.Current.Bank.ID _
                                , CType(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "RESIDENT_ID")), Integer) _
                                , CType(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FILES_ID")), Integer))
    End Sub

    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click

        ' A trailing backslash is dropped, and the dialog starts there only when Dir reports the
        ' path as a directory. Errors from that probe are ignored.
        Dim s As String = TbFilePath.Text.Trim()
        If s.Length > 0 Then
            If s.Substring(s.Length - 1, 1) = "\" Then
                s = s.Substring(0, s.Length - 1)
            End If
            Try
                If Dir(s, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = s
                End If
            Catch ex As Exception
            End Try
        End If

        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            TbFilePath.Text = FolderBrowserDialog1.SelectedPath
        End If
        ' The dialog component is disposed after each use.
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Enter moves focus forward through the filter: resident, then contract, then start date. The
    ''' date and status controls use SelectNextControl in tab order, and the last status box and
    ''' cmbAction go back to the resident.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbPS.Focus()
        End If
    End Sub

    Private Sub cmbPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbD_BEG.Focus()
        End If
    End Sub

    Private Sub txtD_DOC_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub txtD_DOC_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub ChkSTATUS_NO_CHECK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkSTATUS_NO_CHECK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub ChkSTATUS_SEND_CHECK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkSTATUS_SEND_CHECK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub ChkSTATUS_MINUS_CHECK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkSTATUS_MINUS_CHECK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub ChkSTATUS_PLUS_CHECK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkSTATUS_PLUS_CHECK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each date box goes through FiltrInputDate on every change and FormatInputDate on leaving.
    ''' FillGrid_EC's ParseExact then receives whatever text these leave.
    ''' </summary>
    Private Sub txtD_DOC_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_BEG.LostFocus
        FormatInputDate(tbD_BEG)
    End Sub
    Private Sub txtD_DOC_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_BEG.TextChanged
        FiltrInputDate(tbD_BEG)
    End Sub
    Private Sub txtD_DOC_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END.LostFocus
        FormatInputDate(tbD_END)
    End Sub
    Private Sub txtD_DOC_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END.TextChanged
        FiltrInputDate(tbD_END)
    End Sub
    ''' <summary>
    ''' Rebuilds cmbPS for the chosen resident. A RESIDENT_ID of 0 or less empties cmbPS and exits
    ''' before btnFindPS is updated. A failed read also empties it. btnFindPS is enabled only when
    ''' there is at least one contract besides "&lt; все &gt;".
    ''' </summary>
    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged

        If cmbResidents.SelectedIndex > 0 Then
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0

            If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) > 0 Then
                ' The same index-minus-one mapping as in FillGrid_EC; the resident's contracts
                ' replace DS_PS and fill cmbPS after the "all" entry.
                If VK.Read_PS_By_Resident2(cmbPS, DS_PS, DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID"), 2) = 0 Then
                    cmbPS.SelectedIndex = 0
                Else
                    cmbPS.Items.Clear()
                End If
            Else
                cmbPS.Items.Clear()
                Exit Sub
            End If
        Else
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0
        End If
        If cmbPS.Items.Count > 1 Then
            btnFindPS.Enabled = True
        Else
            btnFindPS.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Sets SELECT_FLAG to True in every row by writing through the grid into DSXml, then puts the
    ''' current row back where it was.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click

        Dim nPos As Int32 = GridDoc.CurrentRowIndex
        Dim mm As Int32
        For mm = 0 To GridDocCount - 1
            GridDoc.Item(mm, TSGrids.GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True
        Next
        GridDoc.CurrentRowIndex = nPos
    End Sub

    ''' <summary>
    ''' Same as select-all but clears every tick.
    ''' </summary>
    Private Sub btnUnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click

        Dim nPos As Int32 = GridDoc.CurrentRowIndex
        Dim mm As Int32
        For mm = 0 To GridDocCount - 1
            GridDoc.Item(mm, TSGrids.GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = False
        Next
        GridDoc.CurrentRowIndex = nPos
    End Sub

    ''' <summary>
    ''' Opens the journal modally, then reloads the list with the current filters and without the
    ''' empty-result message.
    ''' </summary>
    Private Sub btnJournal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJournal.Click

        Dim f As New Frm4512U_ECKR_JOURNAL
        f.ShowDialog()
        FillGrid_EC(False)
    End Sub

    Private Sub cmbAction_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbAction.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The name box is enabled only while the box is ticked. Ticking it with an empty name fills in
    ''' BCCAS.Current.Date as dd.MM.yyyy, and unticking clears the name.
    ''' </summary>
    Private Sub chkNewDirectory_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNewDirectory.CheckedChanged
        tbNewDirectory.Enabled = chkNewDirectory.Checked
        If chkNewDirectory.Checked And tbNewDirectory.Text.Trim().Length = 0 Then
            tbNewDirectory.Text = Format(BCCAS.Current.Date, "dd.MM.yyyy")
        End If
        If Not chkNewDirectory.Checked Then
            tbNewDirectory.Text = ""
        End If
    End Sub

    Private Sub tbNewDirectory_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNewDirectory.TextChanged
        ' Each change of the folder name goes through FiltrFileName, and FillFullPathToEС then
        ' uses the filtered text.
        FiltrFileName(tbNewDirectory)
    End Sub

    Private Sub btnMakeARJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeARJ.Click
        ' The archive form runs modally; this form does not reload its list afterwards.
        Dim frm As New Frm4512U_ECKR_ARJ
        frm.ShowDialog()
    End Sub

    Private Sub btnMonth_D_BEG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_BEG.Click
        Dim frmDate As FrmMonth
        frmDate = New FrmMonth(tbD_BEG.Text.Trim)
        frmDate.ShowDialog()
        ' An empty sDate from the month picker keeps the date already typed.
        tbD_BEG.Text = IIf(frmDate.sDate.Trim.Length > 0, frmDate.sDate.Trim, tbD_BEG.Text)
    End Sub
    Private Sub btnMonth_D_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_END.Click
        Dim frmDate As FrmMonth
        frmDate = New FrmMonth(tbD_END.Text.Trim)
        frmDate.ShowDialog()
        tbD_END.Text = IIf(frmDate.sDate.Trim.Length > 0, frmDate.sDate.Trim, tbD_END.Text)
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        ' Searches the resident combo; the arguments are passed as they stand to
        ' ELSANOR.REFRESH.FindInCmb.
        ELSANOR.REFRESH.FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub btnFindPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPS.Click
        ELSANOR.REFRESH.FindInCmb(cmbPS, False, False, "", Nothing)
    End Sub

    ''' <summary>
    ''' Записываем заголовок протокола в файл
    ''' </summary>
    Private Function MakeTitleProtokol(ByVal strNameFileProtokol As String _
            , ByVal intNFileProtokol As Integer _
            , PathToFiles As String) As Integer

        ' Writes the fixed header with the protocol path, the current time and the target folder,
        ' ending with the column titles for the lines MakeFilesEC adds. It returns 0 on success
        ' and -16 after an error message, and the caller then deletes the protocol.
        Try
            Print(intNFileProtokol, "===============================================================================================================" + vbNewLine)
            Print(intNFileProtokol, "   Протокол формирования электронных сообщений c копиями документов по УК (код вида кредитного Договора 5 или 6)" + vbNewLine)
            Print(intNFileProtokol, "===============================================================================================================" + vbNewLine)
            Print(intNFileProtokol, " " + vbNewLine)
            Print(intNFileProtokol, "Файл протокола   : " + strNameFileProtokol + vbNewLine)
            Print(intNFileProtokol, "Дата и время     : " + Format(DateTime.Now, "dd.MM.yyyy HH:mm:ss") + vbNewLine)
            Print(intNFileProtokol, "Каталог с файлами: " + PathToFiles + vbNewLine)
            Print(intNFileProtokol, " " + vbNewLine)
            Print(intNFileProtokol, "===============================================================================================================" + vbNewLine)
            Print(intNFileProtokol, "I Номер  I            Имя Файла                                             " + vbNewLine)
            Print(intNFileProtokol, "===============================================================================================================" + vbNewLine)

        Catch ex As Exception
            BCCAS.Message.[Error]("Ошибка записи в файл протокола " + strNameFileProtokol + " .", ex, "")
            Return -16
        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Appends the closing rule and the processed count; it returns 0, or -16 after reporting a
    ''' write error. The file is not closed here.
    ''' </summary>
    Public Function MakeFootProtokol(ByVal strNameFileProtokol As String _
                                        , ByVal intNFileProtokol As Integer _
                                        , ByVal lngCountAll As Long) As Integer

        Try
            Print(intNFileProtokol, "===============================================================================================================" + vbNewLine)
            Print(intNFileProtokol, " " + vbNewLine)
            Print(intNFileProtokol, "Всего обработано документов: " + CType(lngCountAll, String) + vbNewLine)
            Print(intNFileProtokol, " " + vbNewLine)
        Catch ex As Exception
            BCCAS.Message.[Error]("Ошибка записи в файл протокола " + strNameFileProtokol + " .", ex, "")
            Return -16
        End Try

        Return 0

    End Function

    Private Sub btnProtocol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProtocol.Click
        ' Before the first successful run of this form session there is no protocol to show.
        If sFileProtokol.Length = 0 Then
            BCCAS.Message.Information("Файл протокола будет сформирован после формирования ЭККР.", "", Text)
            Exit Sub
        End If

        Try
            If File.Exists(sFileProtokol) Then
                ' Notepad is started without waiting, so this form stays usable while the protocol
                ' is open.
                Shell("notepad.exe " + sFileProtokol, AppWinStyle.NormalNoFocus, False, -1)
            Else
                BCCAS.Message.Information("Файл с протоколом " + sFileProtokol + " не найден.", Text)
            End If
        Catch ex As Exception
            BCCAS.Message.Information("Ошибка при открытии файла " + sFileProtokol + vbNewLine + ex.ToString(), Text)
        End Try
    End Sub

End Class
