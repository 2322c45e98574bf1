' Shows the electronic messages (ЭС) recorded in one archive file, chosen by the shared saveARJ_ID
' that is set before the form opens, and lets the user check their receipt status and stored
' receipt files. Load first reads the archive header through FillFieldsARJFile. FillGrid then
' loads the archive's messages, applies the row filter picked by intFiltr and binds the result to
' GridDoc. Each change of the current grid cell calls FillFieldsCurES, which fills the status
' fields and writes any stored receipt bytes to a temp file for viewing. Filter, receipt and
' delete actions all end in a FillGrid reload that passes the current OS_ID, and audit users have
' the save, status and delete controls switched off again after every enable step.
Imports System.IO
Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Security

Public Class Frm4498U_ARHOS_JOURNAL_DETAILS

    ''' <summary>
    ''' Base caption. Load reads it again once the form is set up, and the filter routines append
    ''' their text to it, so switching back to "all" restores the plain caption.
    ''' </summary>
    Dim sCaption = Me.Text

    ''' <summary>
    ''' Archive id to show. It must be set before the form is created and must convert with CInt,
    ''' because FillGrid passes CInt(saveARJ_ID) to the query.
    ''' </summary>
    Public Shared saveARJ_ID As String
    ''' <summary>
    ''' Set to True after a receipt is deleted successfully, so whoever opened the form can tell
    ''' that data changed.
    ''' </summary>
    Public Shared saveFlag_Update_OK As Boolean


    ''' <summary>
    ''' Number of rows bound in the last FillGrid. The bulk status buttons are enabled only when it
    ''' is above zero.
    ''' </summary>
    Dim GridDocCount As Integer = 0
    Dim intFiltr As Integer = 0     ' 0 - все ЭС, 1 - ЭС принято, 2 - ЭС непринято, 3 - ЭС отправлено, ожидает квитанции о принятии /непринятии 

    ''' <summary>
    ''' Temp file holding the receipt bytes of the current row. It stays empty until the write
    ''' succeeds, and btnShowReplyInDB_Click does nothing while it is empty.
    ''' </summary>
    Dim strFULLNAME_FILE_FROM_DB_TEMP As String = ""
    Dim strFULLNAME_FILE_FOR_DB As String = ""

    ''' <summary>
    ''' Filtered copy of the archive's messages. CurRowInDS and FillFieldsCurES read the stored KVIT
    ''' bytes from this table, not from the grid cells.
    ''' </summary>
    Dim DS As New DataSet

    ''' <summary>
    ''' The order of steps matters. The header load can close and dispose the form, so the
    ''' IsDisposed check must come before any grid setup.
    ''' </summary>
    Private Sub Frm4498_JOURNALD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TabFilter.SelectedTab = TabCurEM
        sCaption = Me.Text
        ' Dropping this tab removes it from the tab control for the life of the form.
        TabNotVisible.Dispose()


        ' Index 0 means "sent, awaiting receipt" and index 1 means "receipt received".
        ' FillFieldsCurES relies on this order when it maps KVIT_REZ_ES to a selection.
        cmbStatus_Check.Items.Clear()
        cmbStatus_Check.Items.Add("Отправлено, ожидает ИЭС о принятии ( об отказе в принятии )")
        cmbStatus_Check.Items.Add("Получено ИЭС о принятии ( об отказе в принятии )")
        cmbStatus_Check.SelectedIndex = -1

        btnShowReply.Enabled = False
        btnDelReplyInDB.Enabled = False
        btnShowReplyInDB.Enabled = False

        FillFieldsARJFile()
        If Me.IsDisposed Then Exit Sub

        Dim dict As New Dictionary(Of Color, String)
        dict.Add(Color.Black, "Все нарушения, входящие в ЭС, приняты")
        dict.Add(Color.Red, "Одно или несколько нарушений, входящих в ЭС, не приняты")
        dict.Add(Color.Green, "ЭС отправлено. Ожидается ИЭС о принятии (об отказе в принятии) ЭС")
        GridDoc.Legend = dict

        ' Colours follow KVIT_REZ_ES. DBNull (still awaiting a receipt) gives green, "1" (not
        ' accepted) gives red, and any other value, such as 0, gives black, matching the legend
        ' above.
        GridDoc.GetRowColor = Function(index As Integer) As System.Drawing.Color
                                  If IsDBNull(GridDoc("KVIT_REZ_ES", index).Value) Then Return Color.Green
                                  If GridDoc("KVIT_REZ_ES", index).FormattedValue.ToString = "1" Then
                                      Return Color.Red
                                  Else
                                      Return Color.Black
                                  End If
                              End Function

        ' A pID of 0 builds no row key, so the grid starts with its default first-row selection.
        FillGrid(0)

        If Current.User.IsAUDIT Then
            btnDelReplyInDB.Enabled = False
            btnSave.Enabled = False
            btnSaveStatusOK.Enabled = False
            btnSaveStatusERROR.Enabled = False
            btnSaveStatusNULL.Enabled = False
        End If

        cmbStatus_Check.Select()

    End Sub

    ''' <summary>
    ''' Declares its own DataSet, which hides the form-level DS, so this header query never disturbs
    ''' the grid's data.
    ''' </summary>
    Private Sub FillFieldsARJFile()
        Dim DS As New DataSet
        Try
            DS.Clear()
            Dim sSQL As String
            sSQL = "EXECUTE U4498_ARHOS_SELECT_BY_ARJ_ID " & " " & _
                   " @BANK_ID   = " & gBANK_ID.ToString & ", " & _
                   " @ARJ_ID    = @ARJ_ID"
            Dim DA As New SqlClient.SqlDataAdapter(sSQL, gConString)
            DA.SelectCommand.Parameters.AddWithValue("@ARJ_ID", saveARJ_ID)
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS)
            ' An unknown archive id ends the form here. Load sees IsDisposed afterwards and
            ' returns before touching the grid.
            If DS.Tables(0).Rows.Count <= 0 Then
                Common.MsgError("Архивный файл не найден. Обновите список архивных файлов.", Text)
                Me.Close()
                Me.Dispose(True)
                Exit Sub
            End If
            If IsDBNull(DS.Tables(0).Rows(0).Item("NUM_ARJ")) Then
                tbNUM_F.Text = ""
            Else
                tbNUM_F.Text = DS.Tables(0).Rows(0).Item("NUM_ARJ").ToString
            End If
            If IsDBNull(DS.Tables(0).Rows(0).Item("DATE_F")) Then
                tbDATE_F.Text = ""
            Else
                tbDATE_F.Text = Format(DS.Tables(0).Rows(0).Item("DATE_F"), "dd.MM.yyyy")
            End If
            If IsDBNull(DS.Tables(0).Rows(0).Item("ARJ_FILENAME")) Then
                tbFileName.Text = ""
            Else
                tbFileName.Text = Trim(DS.Tables(0).Rows(0).Item("ARJ_FILENAME"))
            End If
            If IsDBNull(DS.Tables(0).Rows(0).Item("ARJ_FILEPATH")) Then
                tbFilePath.Text = ""
            Else
                tbFilePath.Text = Trim(DS.Tables(0).Rows(0).Item("ARJ_FILEPATH"))
            End If
        Catch oExcept As Exception
            Common.MsgError( _
                "Ошибка чтения информации из таблицы U4498_ARHOS." + Chr(13) + Chr(10) + _
                oExcept.Message.ToString, Text)
            Exit Sub
        Finally
            gConString.Close()
        End Try
    End Sub


    ''' <summary>
    ''' pID is the OS_ID of the row to bring back into focus after the reload. Pass 0 when no row is
    ''' current.
    ''' </summary>
    Private Sub FillGrid(ByVal pID As Integer)
        ClearFieldsCurES()

        Try
            GridDocCount = 0

            ' Unlike the header query, this one goes through the shared Sql helper with typed
            ' parameters. A non-numeric saveARJ_ID makes CInt throw, which lands in the Catch
            ' below.
            Dim oCmd = Current.Sql.NewSqlCommand("dbo.U4498_ARHOS_DETAILS_SELECT_BY_ARJ_ID", CommandType.StoredProcedure)
            With oCmd.Parameters
                .AddWithValue("@BANK_ID", Current.Bank.ID)
                .AddWithValue("@ARJ_ID", CInt(saveARJ_ID))
            End With
            Dim Result As ExecuteQueryInfo = Sql.ExecuteQuery(oCmd)
            If Result.Status <> ExecuteCommandStatus.OK Then
                BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", Result.Error, Text)
                Exit Sub
            End If

            Dim Vue As DataView = Result.DT.DefaultView

            ' The filter codes follow the receipt result: 1 shows KVIT_REZ_ES = 0 (accepted), 2
            ' shows = 1 (not accepted), and 3 shows nulls (awaiting a receipt). Any other value
            ' leaves the view unfiltered.
            Select Case intFiltr
                Case 0  ' все ЭС
                    Vue.RowFilter = ""
                Case 1  ' ЭС принято
                    Vue.RowFilter = "KVIT_REZ_ES = 0"
                Case 2  ' ЭС непринято
                    Vue.RowFilter = "KVIT_REZ_ES = 1"
                Case 3  ' ЭС отправлено, ожидает квитанции о принятии /непринятии
                    Vue.RowFilter = "KVIT_REZ_ES Is Null"
            End Select

            ' ToTable copies only the rows that pass the filter, so DS always matches what the
            ' grid shows. CurRowInDS searches this filtered copy.
            DS.Tables.Clear()
            DS.Tables.Add(Vue.ToTable)

            ' Populate with data
            Me.GridDoc.UpdateDataSource( _
                DS.Tables(0), _
                RowSelect.First, _
                If(CInt(saveARJ_ID) > 0 And pID > 0, _
                  New PrimaryKey From {{"ARJ_ID", CInt(saveARJ_ID)}, {"OS_ID", pID}}, _
                  Nothing), _
                CType(1, UpdateSettings) _
            )
            ' This count drives the button states below. It is still 0 if the query failed and the
            ' method exited early.
            GridDocCount = GridDoc.RowCount

            FillFieldsCurES()

        Catch oExcept As Exception
            BCCAS.Message.Error("Ошибка при отборе ЭС, включённых в архивный файл.", oExcept, Text)
            Exit Sub
        Finally
            gConString.Close()
        End Try

        If GridDocCount > 0 Then
            btnSave.Enabled = True
            btnSaveStatusOK.Enabled = True
            btnSaveStatusERROR.Enabled = True
            btnSaveStatusNULL.Enabled = True
        Else
            btnSave.Enabled = False
            btnSaveStatusOK.Enabled = False
            btnSaveStatusERROR.Enabled = False
            btnSaveStatusNULL.Enabled = False
        End If


        ' The audit check comes after the row-count branch so that it overrides any enabling done
        ' there.
        If Current.User.IsAUDIT Then

            btnDelReplyInDB.Enabled = False

            btnSave.Enabled = False
            btnSaveStatusOK.Enabled = False
            btnSaveStatusERROR.Enabled = False
            btnSaveStatusNULL.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' OS_ID of the current grid row, or 0 when no row is current.
    ''' </summary>
    Private CurrentNPP_ID As Integer


    ''' <summary>
    ''' Runs on every change of the current cell, so it must handle the "no current row" case, which
    ''' clears the fields.
    ''' </summary>
    Private Sub FillFieldsCurES()
        CurrentNPP_ID = 0
        If GridDoc.CurrentRowIndex >= 0 Then
            CurrentNPP_ID = GridDoc.CurrentRow.Cells("OS_ID").FormattedValue

            ' DBNull means no receipt result yet, so index 0 ("awaiting"). Any stored result,
            ' whether accepted or not, selects index 1.
            If IsDBNull(GridDoc.CurrentRow.Cells("KVIT_REZ_ES").Value) Then
                cmbStatus_Check.SelectedIndex = 0
            Else
                cmbStatus_Check.SelectedIndex = 1
            End If

            If IsDBNull(GridDoc.CurrentRow.Cells("KVIT_DATE").Value) Then
                tbD_REPLY.Text = ""
            Else
                tbD_REPLY.Text = GridDoc.CurrentRow.Cells("KVIT_DATE").FormattedValue.ToString
            End If

            ' KVIT is looked up in DS by OS_ID, not by grid row index. If the OS_ID is not found,
            ' CurRowInDS falls back to row 0.
            If IsDBNull(DS.Tables(0).Rows(CurRowInDS(GridDoc.CurrentRow.Cells("OS_ID").FormattedValue)).Item("KVIT")) Then
                LblImageInDB.Text = ""
            Else
                LblImageInDB.Text = "В базе данных есть файл с ИЭС: "

                If IsDBNull(GridDoc.CurrentRow.Cells("KVIT_FILENAME").Value) Then
                    LblImageInDB.Text &= "<без имени>.txt"
                Else
                    LblImageInDB.Text &= GridDoc.CurrentRow.Cells("KVIT_FILENAME").FormattedValue.ToString
                End If
            End If

            If Not (IsDBNull(DS.Tables(0).Rows(CurRowInDS(GridDoc.CurrentRow.Cells("OS_ID").FormattedValue)).Item("KVIT"))) Then

                Dim DataArray() As Byte
                Dim BufferLength As Long
                Dim TempName As String
                Dim OpenedFile As FileStream

                TempName = ""
                DataArray = DS.Tables(0).Rows(CurRowInDS(GridDoc.CurrentRow.Cells("OS_ID").FormattedValue)).Item("KVIT")
                ' UBound is the last index, so adding one gives the byte count: a 512-byte receipt
                ' has UBound 511 and BufferLength 512.
                BufferLength = UBound(DataArray) + 1
                strFULLNAME_FILE_FROM_DB_TEMP = ""
                btnShowReplyInDB.Enabled = False
                TempName = SpecialDirectory.CreateTempFile(GridDoc.CurrentRow.Cells("KVIT_FILENAME").FormattedValue.ToString)
                ' An empty temp name leaves the view button disabled and the temp path cleared.
                If TempName.Length = 0 Then
                    Exit Sub
                End If

                ' OpenOrCreate does not truncate, so if this path already holds a longer file, its
                ' trailing bytes stay after the write.
                OpenedFile = New FileStream(TempName, FileMode.OpenOrCreate, FileAccess.Write)
                Try
                    OpenedFile.Write(DataArray, 0, BufferLength)
                Catch IOExc As IOException
                    MsgError("Ошибка при записи файла на диск. " & Chr(13) & Chr(10) & _
                        IOExc.Message + Chr(13) + Chr(10) + IOExc.Source.ToString, "Сообщение об ошибке")
                    ' A failed write returns before the path fields are set, so the view button
                    ' stays disabled.
                    Exit Sub
                Finally
                    OpenedFile.Close()
                End Try

                strFULLNAME_FILE_FROM_DB_TEMP = TempName
                ' The temp copy also becomes the default file for saving, until Check replaces it
                ' with a file the user picked.
                strFULLNAME_FILE_FOR_DB = TempName
                btnShowReplyInDB.Enabled = True
            End If

        Else
            ClearFieldsCurES()
        End If

    End Sub

    ''' <summary>
    ''' Linear search for the first row whose OS_ID matches. It returns 0 both for a match in row 0
    ''' and for no match at all.
    ''' </summary>
    Private Function CurRowInDS(ByVal OS_ID As Integer) As Integer
        Dim i As Integer
        CurRowInDS = 0
        For i = 0 To DS.Tables(0).Rows.Count - 1
            If DS.Tables(0).Rows(i).Item("OS_ID") = OS_ID Then
                CurRowInDS = i
                Exit Function
            End If
        Next
    End Function

    Private Sub ClearFieldsCurES()
        cmbStatus_Check.SelectedIndex = -1
        tbD_REPLY.Text = ""
        tbReplyFile.Text = ""
        LblImageInDB.Text = ""

    End Sub

    ''' <summary>
    ''' An empty reply path passes and leaves strFULLNAME_FILE_FOR_DB as it was. A non-empty path
    ''' must exist; if it does not, the method returns False and moves focus to the browse button.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False

        If tbReplyFile.Text.Trim.Length > 0 Then
            If Not (File.Exists(tbReplyFile.Text.Trim)) Then
                Beep()
                MsgBox("Указанный файл с квитанцией из ФТС не найден.", MsgBoxStyle.Exclamation, Text)
                BtnFolderBrowser.Focus()
                Exit Function
            Else
                strFULLNAME_FILE_FOR_DB = tbReplyFile.Text.Trim
            End If
        End If

        Check = True

    End Function


    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The default "NULL" is passed when no listed combo index matches, including when nothing
        ' is selected (-1). Index 1 ("receipt received") gives "1".
        Dim c_STATUS_CHECK As String = "NULL" ' статус проверки ЭС

        Select Case cmbStatus_Check.SelectedIndex
            Case 1
                c_STATUS_CHECK = "1"
            Case 2
                c_STATUS_CHECK = "0"
        End Select

        SaveEM(c_STATUS_CHECK)

    End Sub

    Private Sub btnbtnSaveStatusERROR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveStatusERROR.Click
        If BCCAS.Message.Question("Вы действительно хотите установить всем ЭС статус НЕ ПРИНЯТО ?", Text, True) = DialogResult.Yes Then
            SetStatusForAllEM("1")
        End If
    End Sub

    Private Sub BtnFolderBrowser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim sFilters As String = ""
        Dim InitialFileName As String = ""
        Dim PatternFileName As String = ""

        ' "UV" + "nnnn"
        If GridDoc.CurrentRowIndex >= 0 Then
            ' The expected receipt name is "UV" plus the message file name. For example,
            ' OS_FILENAME "OS0001.xml" gives the pattern "UVOS0001.xml", which becomes the first
            ' filter.
            InitialFileName = GridDoc.CurrentRow.Cells("OS_FILENAME").FormattedValue.ToString
            PatternFileName = "UV" & InitialFileName

            ' Filter entries are label|pattern pairs joined by "|". The first pair is the default
            ' selection in the dialog.
            sFilters = "" + _
                "ИЭС на ЭС (" & PatternFileName & ")|" & PatternFileName & "|" + _
                "Все ИЭС на ЭС (UVOS*.*)|UVOS*.*|" + _
                "XML-файлы (*.XML)|*.XML|" + _
                "Все файлы (*.*)|*.*"
        Else
            sFilters = "" + _
                "XML файлы (*.XML)|*.XML|" + _
                "Все файлы (*.*)|*.*"
        End If

        OpenFileDialog1.Title = "Выбор файла с ИЭС о принятии (об отказе в принятии) ЭС"
        OpenFileDialog1.Filter = sFilters
        ' The configured receipt folder is used as the starting folder only when it is set and
        ' exists. Otherwise the dialog keeps its own default.
        If gPathToES4498U_IZV.ToString.Trim.Length > 0 Then
            If System.IO.Directory.Exists(gPathToES4498U_IZV.ToString) Then
                OpenFileDialog1.InitialDirectory = gPathToES4498U_IZV.ToString
            End If
        End If

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            If OpenFileDialog1.FileName.Trim.Length > 0 Then
                tbReplyFile.Text = OpenFileDialog1.FileName.Trim
                ' Picking a file also presets the status combo from the file name.
                AutoFillStatusEM()
            End If
        End If
        OpenFileDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Looks only at the first character of the file name, not the full path. "F…" and "E…" both
    ''' select "receipt received", because that one item covers acceptance and refusal. Any other
    ''' first letter clears the selection.
    ''' </summary>
    Private Sub AutoFillStatusEM()
        ' имя выбранного файла
        If tbReplyFile.Text.Trim.Length > 1 Then
            Dim sFirstSymbol As String = System.IO.Path.GetFileName(tbReplyFile.Text.Trim).Substring(0, 1)
            If sFirstSymbol = "F" Then
                ' Получена ИЭС о принятии ЭС
                cmbStatus_Check.SelectedIndex = cmbStatus_Check.FindStringExact("Получено ИЭС о принятии ( об отказе в принятии )")
            ElseIf sFirstSymbol = "E" Then
                ' Получена ИЭС об отказе в принятии ЭС
                cmbStatus_Check.SelectedIndex = cmbStatus_Check.FindStringExact("Получено ИЭС о принятии ( об отказе в принятии )")
            Else
                cmbStatus_Check.SelectedIndex = -1
            End If
        End If
    End Sub

    ''' <summary>
    ''' The view button for a chosen file is enabled only while the typed path points to an existing
    ''' file.
    ''' </summary>
    Private Sub TxtReplyFile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbReplyFile.TextChanged
        btnShowReply.Enabled = False
        If tbReplyFile.Text.Trim.Length > 0 Then
            If System.IO.File.Exists(tbReplyFile.Text.Trim) Then
                btnShowReply.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the temp copy written by FillFieldsCurES. Nothing happens until that write has
    ''' succeeded.
    ''' </summary>
    Private Sub btnShowReplyInDB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowReplyInDB.Click
        If strFULLNAME_FILE_FROM_DB_TEMP.Trim.Length > 0 Then
            VK.ShowByViewerFromReestr(strFULLNAME_FILE_FROM_DB_TEMP.Trim, Me.Handle, False)
        Else
            Exit Sub
        End If
    End Sub


    Private Sub btnSaveStatusOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveStatusOK.Click
        If BCCAS.Message.Question("Вы действительно хотите установить всем ЭС статус ПРИНЯТО ?", Text, True) = DialogResult.Yes Then
            SetStatusForAllEM("0")
        End If
    End Sub

    Private Sub btnSaveStatusNULL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveStatusNULL.Click
        If BCCAS.Message.Question("Вы действительно хотите установить всем ЭС статус ОТПРАВЛЕНО ?", Text, True) = DialogResult.Yes Then
            SetStatusForAllEM("NULL")
        End If
    End Sub

    Private Sub btnDelReplyInDB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelReplyInDB.Click
        If BCCAS.Message.Question("Вы действительно хотите удалить из базы данных файл с ИЭС?", Text, True) = DialogResult.Yes Then
            DeleteReplyFromDB()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the stored receipt of the current row. The button is enabled only while LblImageInDB
    ''' is non-empty, which requires a current row.
    ''' </summary>
    Private Sub DeleteReplyFromDB()
        Dim DS As New DataSet
        Try
            Dim sSQL As String
            sSQL = "EXECUTE U4498_ARHOS_DETAILS_DELETE_KVIT @BANK_ID" & vbTab & "= " & gBANK_ID.ToString & ", " & _
                   " @ARJ_ID   = @ARJ_ID, " & _
                   " @OS_ID    = @OS_ID, " & _
                   " @RC       = 0"
            Dim DA As New SqlClient.SqlDataAdapter(sSQL, gConString)
            DA.SelectCommand.Parameters.AddWithValue("@ARJ_ID", saveARJ_ID)
            DA.SelectCommand.Parameters.AddWithValue("@OS_ID", GridDoc.CurrentRow.Cells("OS_ID").FormattedValue.ToString)
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS)
            ' The procedure reports its outcome as column RC of the first result row.
            Dim RC As Integer = DS.Tables(0).Rows(0).Item("RC")
            Select Case RC
                ' Success reloads the grid on the same OS_ID, so the label and buttons are
                ' recomputed from the new data. It also clears the pending file path.
                Case 0
                    saveFlag_Update_OK = True
                    FillGrid(GridDoc.CurrentRow.Cells("OS_ID").FormattedValue)
                    strFULLNAME_FILE_FOR_DB = ""
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, "Удаление из базы данных файла с ИЭС")
                Case 10
                    Common.MsgError("Ошибка при удалении из базы данных файла с ИЭС.", "Удаление из базы данных файла с ИЭС")
                    Exit Sub
                Case 15
                    Common.MsgError("ЭС не найдено в базе данных. Обновите список ЭС.", "Удаление из базы данных файла с ИЭС")
                    Exit Sub
            End Select
        Catch oExcept As Exception
            Common.MsgError( _
                "Ошибка при удалении из базы данных файла с ИЭС." + Chr(13) + Chr(10) + _
                oExcept.Message.ToString, "Сообщение об ошибке")
            Exit Sub
        Finally
            gConString.Close()
        End Try

    End Sub

#Region "запись ЭС (квитанций ФТС)"

    Private Sub SaveEM(ByVal pSTATUS_CHECK As String)

    End Sub

    Private Sub SetStatusForAllEM(ByVal pSTATUS_CHECK As String)

    End Sub

    ''' <summary>
    ''' Each filter routine sets intFiltr, updates the caption and reloads the grid, passing the
    ''' current OS_ID so the same message stays selected if it is still visible.
    ''' </summary>
    Private Sub SetFiltrEM_All()
        intFiltr = 0
        Me.Text = sCaption
        If GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(GridDoc.CurrentRow.Cells("OS_ID").FormattedValue)
        Else
            FillGrid(0)
        End If
    End Sub

    ''' <summary>
    ''' Code 1 shows messages with KVIT_REZ_ES = 0.
    ''' </summary>
    Private Sub SetFiltrEM_StatusOK()
        intFiltr = 1
        Me.Text = sCaption & ": фильтр -> Получено ИЭС о принятии ЭС"
        If GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(GridDoc.CurrentRow.Cells("OS_ID").FormattedValue)
        Else
            FillGrid(0)
        End If
    End Sub

    ''' <summary>
    ''' Code 2 shows messages with KVIT_REZ_ES = 1.
    ''' </summary>
    Private Sub SetFiltrEM_StatusERROR()
        intFiltr = 2
        Me.Text = sCaption & ": фильтр -> Получено ИЭС об отказе в принятии ЭС"
        If GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(GridDoc.CurrentRow.Cells("OS_ID").FormattedValue)
        Else
            FillGrid(0)
        End If
    End Sub

    ''' <summary>
    ''' Code 3 shows messages with no receipt result yet.
    ''' </summary>
    Private Sub SetFiltrEM_StatusNULL()
        intFiltr = 3
        Me.Text = sCaption & " фильтр -> ЭС отправлено (ожидает ИЭС о принятии (об отказе в принятии) ЭС)"
        If GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(GridDoc.CurrentRow.Cells("OS_ID").FormattedValue)
        Else
            FillGrid(0)
        End If
    End Sub

#End Region


    ''' <summary>
    ''' A non-empty label means a stored receipt exists, so the view and delete buttons follow the
    ''' label text; the delete button stays off for audit users.
    ''' </summary>
    Private Sub LblImageInDB_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblImageInDB.TextChanged
        If LblImageInDB.Text.Trim.Length > 0 Then
            btnShowReplyInDB.Enabled = True
            btnDelReplyInDB.Enabled = Not Current.User.IsAUDIT
        Else
            btnShowReplyInDB.Enabled = False
            btnDelReplyInDB.Enabled = False
        End If
    End Sub


    Private Sub btnKVITOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKVITOK.Click

        ' Opens the receipt form modally. The grid reloads only after it closes, so any results it
        ' recorded are shown.
        Dim FKVIT As New Frm4498U_ES_KVIT
        FKVIT.ShowDialog()

        If GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(GridDoc.CurrentRow.Cells("OS_ID").FormattedValue)
        Else
            FillGrid(0)
        End If

    End Sub


    ''' <summary>
    ''' Enter moves straight to the status combo instead of being typed into the date box.
    ''' </summary>
    Private Sub tbD_REPLY_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY.KeyDown
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            cmbStatus_Check.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Formatting happens when the user leaves the field, and filtering happens on every change of
    ''' its text.
    ''' </summary>
    Private Sub tbD_REPLY_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY.LostFocus
        FormatInputDate(tbD_REPLY, True)
    End Sub

    Private Sub tbD_REPLY_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY.TextChanged
        FiltrInputDate(tbD_REPLY)
    End Sub


    Private Sub btnShowReply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReply.Click
        VK.ShowByViewerFromReestr(tbReplyFile.Text.Trim, Me.Handle, False)
    End Sub

    Private Sub cmbStatus_Check_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbStatus_Check.KeyDown
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            ' Enter moves to the next control in tab order, wrapping around at the end.
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Keeps the detail fields and the receipt temp file in step with the selected grid row.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        FillFieldsCurES()
    End Sub

    ''' <summary>
    ''' The status items start disabled, are enabled only when a row is current, and are then
    ''' switched off again for audit users. The filter items are not touched here.
    ''' </summary>
    Private Sub DocumentsContextMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DocumentsContextMenu.Opening

        MnuSaveStatusOK.Enabled = False
        MnuSaveStatusERROR.Enabled = False
        MnuSaveStatusNULL.Enabled = False

        If GridDoc.CurrentRowIndex >= 0 Then
            MnuSaveStatusOK.Enabled = True
            MnuSaveStatusERROR.Enabled = True
            MnuSaveStatusNULL.Enabled = True
        End If

        If Current.User.IsAUDIT Then
            MnuSaveStatusOK.Enabled = False
            MnuSaveStatusERROR.Enabled = False
            MnuSaveStatusNULL.Enabled = False
        End If

    End Sub

    Private Sub DocumentsContextMenu_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles DocumentsContextMenu.ItemClicked

        ' The menu is closed unless the clicked item opens a submenu, so submenus can still be
        ' used.
        If Not TypeOf e.ClickedItem Is ToolStripMenuItem OrElse DirectCast(e.ClickedItem, ToolStripMenuItem).HasDropDownItems = False Then
            Me.DocumentsContextMenu.Hide()
        End If

        ' Items are matched by Name, so renaming a menu item in the designer without updating this
        ' Select breaks its action.
        Select Case e.ClickedItem.Name


            Case MnuSaveStatusOK.Name
                If BCCAS.Message.Question("Вы действительно хотите установить всем ЭС статус ПРИНЯТО ?", Text, True) = DialogResult.Yes Then
                    SetStatusForAllEM("0")
                End If

            Case MnuSaveStatusERROR.Name
                If BCCAS.Message.Question("Вы действительно хотите установить всем ЭС статус НЕ ПРИНЯТО ?", Text, True) = DialogResult.Yes Then
                    SetStatusForAllEM("1")
                End If

            Case MnuSaveStatusNULL.Name
                If BCCAS.Message.Question("Вы действительно хотите установить всем ЭС статус ОТПРАВЛЕНО ?", Text, True) = DialogResult.Yes Then
                    SetStatusForAllEM("NULL")
                End If

            Case MnuKVITOK.Name
                ' Reuses the button handler, so the receipt form and the grid reload behave the
                ' same from the menu.
                btnKVITOK.PerformClick()

            Case MnuFiltrAllEM.Name
                SetFiltrEM_All()

            Case MnuFiltrEM_StatusOK.Name
                SetFiltrEM_StatusOK()

            Case MnuFiltrEM_StatusERROR.Name
                SetFiltrEM_StatusERROR()

            Case MnuFiltrEM_StatusNULL.Name
                SetFiltrEM_StatusNULL()

        End Select

    End Sub

End Class
