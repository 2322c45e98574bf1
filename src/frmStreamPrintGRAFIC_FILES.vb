''' <summary>
''' Lets the user narrow a list of stored document images by group, client, contract and PS, then
''' copy the marked ones into a folder, send them to a printer, or hand one to a viewer. The combo
''' boxes form a cascade: a group choice refills clients, a client choice refills contracts, and a
''' contract choice refills PS entries. Each list keeps a placeholder item at index 0, so a list
''' index minus one is the row in its DataSet. DefParam turns the choices into ID strings, with
''' "NULL" meaning no filter, and FillGrid runs the list procedure and builds the grid style that
''' later steps read columns through. Printing opens a protocol file first, logs each failed row,
''' and opens the protocol in Notepad only when some row failed.
''' </summary>
Public Class FrmStreamPrintGRAFIC_FILES
    ''' <summary>
    ''' Rebuilt by each FillGrid call and kept in the field, because MakeStreamPrint and
    ''' BtnView_Click pass it with tsColumnsCount and a column name to TSGrids.GetColNumberByName.
    ''' </summary>
    Private ts As New DataGridTableStyle
    ''' <summary>
    ''' Number of column styles added to ts; reset to zero before each rebuild so it matches
    ''' ts.GridColumnStyles.Count.
    ''' </summary>
    Private tsColumnsCount As Integer = 0
    ''' <summary>
    ''' Row sources behind the combo boxes; row k of each first table matches combo item k + 1
    ''' because item 0 is the placeholder.
    ''' </summary>
    Private DS_Residents As New DataSet
    Private DS_Groups As New DataSet
    Private DS_VID_KONTR As New DataSet
    Private DS_DOGOVOR As New DataSet
    Private DS_PS As New DataSet
    ''' <summary>
    ''' Filter IDs set by DefParam; the string "NULL" means no filter, and FillGrid sends DBNull for
    ''' it.
    ''' </summary>
    Private sRESIDENT_ID As String = ""
    Private sGROUP_ID As String = ""
    Private sDOG_ID As String = ""
    Private sPS_ID As String = ""
    Private sTYPE_PS As String = ""
    ''' <summary>
    ''' Row count of the last list loaded by FillGrid; every loop over grid rows runs to Count - 1,
    ''' so it must be refreshed whenever the grid's data source changes.
    ''' </summary>
    Private Count As Integer = 0
    ''' <summary>
    ''' Protocol file of the current print run, kept so btnPrint_Click can open it after the writer
    ''' is closed.
    ''' </summary>
    Private strProtokolFileName As String = ""
    ''' <summary>
    ''' Open only between StartWriteProtokol and CloseProtokol; every Write helper goes through sw
    ''' and must be called in that window.
    ''' </summary>
    Private fsw As System.IO.FileStream
    Private sw As System.IO.StreamWriter
    Public Shared FileName As String = ""
    Public Shared Path As String = ""

    Private Sub FrmStreamPrintGRAFIC_FILES_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.cmbGroups.Items.Clear()
        Me.DS_Groups.Clear()
        Me.cmbGroups.Items.Add("< все >")
        ' Item k of cmbGroups is matched to row k - 1 of DS_Groups elsewhere, so the placeholder
        ' goes in before VK.Read_Groups is called.
        VK.Read_Groups(Me.cmbGroups, Me.DS_Groups)
        ' Selecting index 0 raises cmbGroups_SelectedIndexChanged, which loads the client list
        ' through FillResidents with no group filter.
        Me.cmbGroups.SelectedIndex = 0
        Me.cmbDOGOVOR.Items.Clear()
        Me.cmbDOGOVOR.Items.Add("< все >")
        Me.cmbDOGOVOR.SelectedIndex = 0
        Me.cmbPS.Items.Clear()
        Me.cmbPS.Items.Add("< все >")
        Me.cmbPS.SelectedIndex = 0

        SetLabelsBold(Me)
        ' When this changes the state, ChkPrintToFile_CheckedChanged enables the folder box and
        ' browse button.
        Me.ChkPrintToFile.Checked = True
    End Sub

    ''' <summary>
    ''' Runs GRAFIC_FILES_LIST_PRINT with the IDs from DefParam, binds the result table "PRINT_DOC"
    ''' to the grid and rebuilds ts for it. It must follow DefParam: before the first DefParam call
    ''' the ID fields hold an empty string, which is sent as a value rather than as DBNull.
    ''' </summary>
    Private Sub FillGrid()
        Dim n As Integer
        Dim DSt As New System.Data.DataSet
        Dim DA As System.Data.SqlClient.SqlDataAdapter

        Cursor.Current = Cursors.WaitCursor
        Try
            DA = New SqlClient.SqlDataAdapter("GRAFIC_FILES_LIST_PRINT", gConString)
            DA.SelectCommand.CommandType = CommandType.StoredProcedure
            DA.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            ' Each "NULL" sentinel becomes DBNull, e.g. with only a client chosen, @RESIDENT_ID
            ' gets its ID while @GROUP_ID, @DOG_ID and @PS_ID go as DBNull.
            DA.SelectCommand.Parameters.AddWithValue("@GROUP_ID", If(Me.sGROUP_ID = "NULL", CObj(DBNull.Value), Me.sGROUP_ID))
            DA.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", If(Me.sRESIDENT_ID = "NULL", CObj(DBNull.Value), Me.sRESIDENT_ID))
            DA.SelectCommand.Parameters.AddWithValue("@DOG_ID", If(Me.sDOG_ID = "NULL", CObj(DBNull.Value), Me.sDOG_ID))
            DA.SelectCommand.Parameters.AddWithValue("@PS_ID", If(Me.sPS_ID = "NULL", CObj(DBNull.Value), Me.sPS_ID))

            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DSt, "PRINT_DOC")

            ' Old styles are removed before rebinding; ts is added back once the new column set is
            ' built.
            Me.GridPrintDoc.TableStyles.Clear()
            Me.GridPrintDoc.DataSource = DSt
            Me.GridPrintDoc.DataMember = "PRINT_DOC"

            Me.Count = DSt.Tables(0).Rows.Count

            ' ts is reused across calls, so its old column styles and the count are wiped before
            ' new ones are added.
            Me.tsColumnsCount = 0
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = True
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ' MappingName must equal the table name given to Fill, or the grid would not apply
            ' this style.
            ts.MappingName = "PRINT_DOC"
            ts.RowHeadersVisible = True
            ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = System.Drawing.Color.LightGray
            ts.BackColor = System.Drawing.Color.WhiteSmoke
            ts.PreferredRowHeight = 19

            ' One style per known column name; a column the procedure returns with no case below
            ' gets no style. Each pass builds both a text and a bool style but adds at most one of
            ' them.
            For n = 0 To DSt.Tables(0).Columns.Count - 1
                Dim TextCol As DataGridTextBoxColumn = New DataGridTextBoxColumn
                Dim BoolCol As DataGridBoolColumn = New DataGridBoolColumn

                TextCol.ReadOnly = True
                TextCol.NullText = ""
                TextCol.Alignment = HorizontalAlignment.Left

                BoolCol.ReadOnly = True
                BoolCol.NullText = ""
                BoolCol.Alignment = HorizontalAlignment.Center
                BoolCol.AllowNull = False

                Select Case DSt.Tables(0).Columns(n).ColumnName.Trim
                    ' Width 0 hides the ID and type columns while keeping their values in the
                    ' grid, where MakeStreamPrint and BtnView_Click read them.
                    Case "RESIDENT_ID"
                        TextCol.HeaderText = "RESIDENT_ID"
                        TextCol.MappingName = "RESIDENT_ID"
                        TextCol.Width = 0
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1

                    Case "FILES_ID"
                        TextCol.HeaderText = "FILES_ID"
                        TextCol.MappingName = "FILES_ID"
                        TextCol.Width = 0
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1

                    Case "TYPE_SAVE"
                        TextCol.HeaderText = "TYPE_SAVE"
                        TextCol.MappingName = "TYPE_SAVE"
                        TextCol.Width = 0
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1

                    ' MARK is the only check-box column. GridPrintDoc_Click and the select-all
                    ' buttons address it at the fixed index 3, so it must be the fourth style
                    ' added, which depends on the column order the procedure returns.
                    Case "MARK"
                        BoolCol.HeaderText = ""
                        BoolCol.MappingName = "MARK"
                        BoolCol.Width = 30
                        ts.GridColumnStyles.Add(BoolCol)
                        tsColumnsCount += 1

                    Case "NAME_DOC"
                        ' Chr(13) & Chr(10) splits the header text over two lines.
                        TextCol.HeaderText = "Наименование" & Chr(13) & Chr(10) & "документа"
                        TextCol.MappingName = "NAME_DOC"
                        TextCol.Width = 200
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1

                    Case "DOP_INFO"
                        TextCol.HeaderText = "Документ в" & Chr(13) & Chr(10) & "базе данных"
                        TextCol.MappingName = "DOP_INFO"
                        TextCol.Width = 200
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1

                    Case "TYPE_SAVE_INF"
                        TextCol.HeaderText = "Способ хранения информации" & Chr(13) & Chr(10) & "о графическом образе документа"
                        TextCol.MappingName = "TYPE_SAVE_INF"
                        TextCol.Width = 200
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1

                    Case "PATH"
                        TextCol.HeaderText = "Cсылка на файл документа" & Chr(13) & Chr(10) & "или URL-ссылка на документ"
                        TextCol.MappingName = "PATH"
                        TextCol.Width = 200
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1

                    Case "NAME_FILE"
                        TextCol.HeaderText = "Файл"
                        TextCol.MappingName = "NAME_FILE"
                        TextCol.Width = 100
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1

                    Case "PRIM"
                        TextCol.HeaderText = "Примечание"
                        TextCol.MappingName = "PRIM"
                        TextCol.Width = 200
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1

                    Case "NAMER"
                        TextCol.HeaderText = "Клиент Банка"
                        TextCol.MappingName = "NAMER"
                        TextCol.Width = 200
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1

                End Select
            Next

            Me.GridPrintDoc.TableStyles.Clear()
            Me.GridPrintDoc.TableStyles.Add(ts)

            ' Row buttons are enabled only when the list has rows, so BtnView_Click and the print
            ' loop never start on an empty grid.
            If Me.Count > 0 Then
                GridPrintDoc.Select(0)
                Me.btnSelectAll.Enabled = True
                Me.btnUnSelectAll.Enabled = True
                Me.btnPrint.Enabled = True
                Me.BtnView.Enabled = True
            Else
                Me.btnSelectAll.Enabled = False
                Me.btnUnSelectAll.Enabled = False
                Me.btnPrint.Enabled = False
                Me.BtnView.Enabled = False
            End If
        Catch ex As Exception
            ' Any failure, from the connection to a missing column, is shown with the full
            ' exception text.
            MsgError("Ошибка при выполнении хранимой процедуры GRAFIC_FILES_LIST_PRINT." + Chr(13) + Chr(10) + ex.ToString, Me.Text)
        Finally
            ' Finally closes the shared connection whether or not Fill succeeded.
            gConString.Close()
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Turns the combo choices into the four filter strings, each starting as "NULL". Row lookups
    ''' subtract 1 for the placeholder, e.g. client SelectedIndex 3 reads row 2 of DS_Residents.
    ''' </summary>
    Public Sub DefParam()
        Me.sRESIDENT_ID = "NULL"
        Me.sGROUP_ID = "NULL"
        Me.sDOG_ID = "NULL"
        Me.sPS_ID = "NULL"

        If Me.cmbResidents.Text.Trim.Length <> 0 Then
            ' A chosen client overrides the group: the group ID is set only when the client combo
            ' shows the placeholder text, so the two filters are never sent together.
            If Me.cmbResidents.Text <> "< все >" Then
                Me.sRESIDENT_ID = Me.DS_Residents.Tables(0).Rows(Me.cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim
            Else
                If Me.cmbGroups.Text <> "< все >" Then
                    Me.sGROUP_ID = Me.DS_Groups.Tables(0).Rows(Me.cmbGroups.SelectedIndex - 1).Item("GROUP_ID").ToString.Trim
                End If
            End If
        End If

        ' Contract and PS are tested by index rather than text; index 0, or -1 for an emptied
        ' list, leaves "NULL".
        If Me.cmbDOGOVOR.SelectedIndex > 0 Then
            Me.sDOG_ID = Trim(Me.DS_DOGOVOR.Tables(0).Rows(Me.cmbDOGOVOR.SelectedIndex - 1).Item("DOG_ID"))
        End If

        If Me.cmbPS.SelectedIndex > 0 Then
            Me.sPS_ID = Trim(Me.DS_PS.Tables(0).Rows(Me.cmbPS.SelectedIndex - 1).Item("PS_ID"))
        End If
    End Sub

    Private Sub BtnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFilter.Click
        ' Check runs first so DefParam never reads a blank client combo.
        If Check() Then
            DefParam()

            Call FillGrid()
        End If
    End Sub

    ''' <summary>
    ''' Returns False with a warning when the client combo text is blank, as happens after
    ''' FillResidents empties it on a failed read.
    ''' </summary>
    Private Function Check() As Boolean
        If Me.cmbResidents.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указан Клиент банка.", MsgBoxStyle.Exclamation, Me.Text)
            cmbResidents.Focus()
            Return False
        Else
            Return True
        End If

    End Function

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        ' When the client index actually changes, cmbResidents_SelectedIndexChanged resets the
        ' contract list, and that in turn resets the PS list.
        Me.cmbGroups.SelectedIndex = 0
        Me.cmbResidents.SelectedIndex = 0
        Me.cmbPS.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The protocol is opened before any row is handled and closed in Finally, so the file is
    ''' released even if MakeStreamPrint throws. PR_ShowProt comes back True when at least one
    ''' marked row failed.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim PR_ShowProt As Boolean = False

        Call StartWriteProtokol()
        ' StartWriteProtokol sets sw to Nothing after a failed open, and the run stops here
        ' because every failure is written through sw.
        If sw Is Nothing Then Exit Sub
        Try
            MakeStreamPrint(PR_ShowProt)
            System.GC.Collect()
        Finally
            CloseProtokol()
        End Try
        ' Notepad is started only after CloseProtokol, so the protocol text is already flushed to
        ' disk.
        If PR_ShowProt Then
            Shell("notepad.exe " & Me.strProtokolFileName, AppWinStyle.NormalNoFocus)
        End If

    End Sub

    ''' <summary>
    ''' Validates the output choice and folder, counts marked rows, asks for confirmation, then
    ''' handles each marked row: copy through FileSave for file output, PrintURL or PrintFile for
    ''' printer output. Each failure appends a block to the protocol and sets PR_ShowProt; the early
    ''' exits leave it False, so btnPrint_Click opens nothing.
    ''' </summary>
    Private Sub MakeStreamPrint(ByRef PR_ShowProt As Boolean)
        Dim n As Integer = 0
        Dim i As Integer = 0
        Dim result As Boolean = True
        Dim resultPrint As Boolean = True
        Dim Msg As String = ""

        Dim TypeSave As String = ""
        Dim PathToFile As String = ""
        Dim Resident_ID As String = ""
        Dim Files_ID As String = ""
        Dim NameDoc As String = ""

        ' At least one output must be checked; with both checked, each marked row is saved and
        ' also printed.
        If Not Me.ChkPrintToPrinter.Checked And Not Me.ChkPrintToFile.Checked Then
            BCCAS.Message.Information("Выберите способ печати.", Me.Text)
            ChkPrintToPrinter.Focus()
            Exit Sub
        End If

        If Me.ChkPrintToFile.Checked Then
            If Me.tbPathToFile.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Укажите путь к каталогу с файлами.", MsgBoxStyle.Exclamation, Me.Text)
                Me.tbPathToFile.Focus()
                Exit Sub
            Else
                Try
                    Dim s As String = ""

                    ' A trailing backslash is dropped before the Dir call. Dir returns an empty
                    ' string when nothing matches, so an empty result means the folder was not
                    ' found.
                    If Me.tbPathToFile.Text.Substring(Me.tbPathToFile.Text.Trim.Length - 1, 1) = "\" Then
                        s = Me.tbPathToFile.Text.Trim.Substring(0, Me.tbPathToFile.Text.Trim.Length - 1)
                    Else
                        s = Me.tbPathToFile.Text.Trim
                    End If

                    If Dir(s, FileAttribute.Directory).Trim.Length = 0 Then
                        Beep()
                        MsgBox("Неверный путь к каталогу с файлами.", MsgBoxStyle.Exclamation, Me.Text)
                        Me.tbPathToFile.Focus()
                        Exit Sub
                    End If
                Catch ex As Exception
                    Beep()
                    MsgBox("Неверный путь к каталогу с файлами.", MsgBoxStyle.Exclamation, Me.Text)
                    Me.tbPathToFile.Focus()
                    Exit Sub
                End Try
            End If
        End If

        ' This first pass only counts marked rows into i, for the empty check and the confirmation
        ' text.
        For n = 0 To Me.Count - 1
            If Convert.ToBoolean(Me.GridPrintDoc.Item(n, TSGrids.GetColNumberByName(ts, tsColumnsCount, "MARK"))) Then
                i += 1
            End If
        Next

        If Me.Count = 0 Or i = 0 Then
            BCCAS.Message.Information("Не выбраны документы для печати.", Me.Text)
            Exit Sub
        End If

        Dim mshRet As Integer = MsgBox("Выбрано " + i.ToString + " графических образов." + vbCrLf _
                                        + "Вы действительно хотите продолжить печать документов ?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, Me.Text)

        ' DefaultButton2 makes Cancel the default button, so pressing Enter does not start
        ' printing.
        If mshRet = MsgBoxResult.Ok Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Me.ProgressBar1.Minimum = 0
            ' Maximum is Count while Value runs from 0 to Count - 1, and the bar is reset to 0
            ' after the loop.
            Me.ProgressBar1.Maximum = Me.Count

            For n = 0 To Me.Count - 1

                Me.ProgressBar1.Value = n
                ' Flags and message are reset per row, so one row's failure does not carry over to
                ' the next.
                result = True
                resultPrint = True
                Msg = ""

                If Convert.ToBoolean(Me.GridPrintDoc.Item(n, TSGrids.GetColNumberByName(ts, tsColumnsCount, "MARK"))) Then

                    ' TYPE_SAVE picks the storage kind: "1" a file path, "2" stored in the
                    ' database, "3" a URL, matching the cases in FileSave and BtnView_Click.
                    TypeSave = Me.GridPrintDoc.Item(n, TSGrids.GetColNumberByName(ts, tsColumnsCount, "TYPE_SAVE")).ToString

                    ' A DBNull PATH or NAME_DOC becomes an empty string. An empty NAME_DOC makes
                    ' the protocol name the row by its 1-based list number, e.g. n = 4 gives 5.
                    If IsDBNull(Me.GridPrintDoc.Item(n, TSGrids.GetColNumberByName(ts, tsColumnsCount, "PATH"))) Then
                        PathToFile = ""
                    Else
                        PathToFile = Me.GridPrintDoc.Item(n, TSGrids.GetColNumberByName(ts, tsColumnsCount, "PATH")).ToString.Trim
                    End If

                    Resident_ID = Me.GridPrintDoc.Item(n, TSGrids.GetColNumberByName(ts, tsColumnsCount, "RESIDENT_ID")).ToString
                    Files_ID = Me.GridPrintDoc.Item(n, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FILES_ID")).ToString

                    If IsDBNull(Me.GridPrintDoc.Item(n, TSGrids.GetColNumberByName(ts, tsColumnsCount, "NAME_DOC"))) Then
                        NameDoc = ""
                    Else
                        NameDoc = Me.GridPrintDoc.Item(n, TSGrids.GetColNumberByName(ts, tsColumnsCount, "NAME_DOC")).ToString.Trim
                    End If

                    If Me.ChkPrintToFile.Checked Then

                        ' The row's PATH is the source for types "1" and "3". For type "2",
                        ' FileSave ignores it and overwrites PathToFile with the path of the file
                        ' it wrote.
                        result = FileSave(TypeSave, PathToFile, Msg, Resident_ID, Files_ID, Me.tbPathToFile.Text.Trim)

                        If Not result Then
                            Call Me.WriteEnter()
                            Call Me.WriteRow("Печать в файл графического образа " & IIf(NameDoc.Trim.Length > 0, NameDoc.Trim, " из списка № " + (n + 1).ToString) & ": " & vbCrLf & Msg)
                            WriteLine()
                        End If
                    End If

                    If Me.ChkPrintToPrinter.Checked Then

                        ' Type "3" is printed straight from the URL; every other type prints a
                        ' local file.
                        If TypeSave = "3" Then
                            ' печать по URL-ссылке
                            resultPrint = PrintURL(PathToFile, Msg)
                        Else

                            ' A type "2" row is first extracted to gPathTemp, and the path
                            ' FileSave returns through File becomes the file to print. That
                            ' extraction's outcome lands in result, which the end-of-row check
                            ' reads with resultPrint. With both outputs checked, such a row is
                            ' written twice: to the chosen folder and to gPathTemp.
                            If TypeSave = "2" Then
                                Dim File As String = ""
                                PathToFile = gPathTemp
                                result = FileSave(TypeSave, File, Msg, Resident_ID, Files_ID, PathToFile)
                                PathToFile = File
                            End If

                            ' печать файла
                            resultPrint = PrintFile(PathToFile, Msg)
                        End If

                        ' Printer failures use the same protocol block layout as file failures,
                        ' with a different lead text.
                        If Not resultPrint Then
                            WriteEnter()
                            WriteRow("Печать на принтер графического образа " & IIf(NameDoc.Trim.Length > 0, NameDoc.Trim, " из списка № " + (n + 1).ToString) & ": " & vbCrLf & Msg)
                            WriteLine()
                        End If

                    End If
                End If

                ' Any failure on the row sets PR_ShowProt, and nothing sets it back to False, so
                ' one failed row is enough to open the protocol.
                If Not resultPrint Or Not result Then
                    PR_ShowProt = True
                End If
            Next

            Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Me.ProgressBar1.Value = 0
            System.GC.Collect()
            System.GC.WaitForPendingFinalizers()

            MsgBox("Печать документов выполнена.", MsgBoxStyle.Information, Me.Text)
        End If

    End Sub

    ''' <summary>
    ''' Puts one document image into sPathToFolder according to its storage type. Returns True on
    ''' success, or False with the reason in Msg. sPath is the source for types "1" and "3"; for
    ''' type "2" it is overwritten with the path of the written file, which is how MakeStreamPrint
    ''' and BtnView_Click find the extracted file.
    ''' </summary>
    Private Function FileSave(ByVal TypeSave As String, ByRef sPath As String, ByRef Msg As String, _
                                ByVal RESIDENT_ID As String, ByVal FILE_ID As String, ByVal sPathToFolder As String) As Boolean
        Dim PathToFolder As String
        Dim DS_GRAFIC_FILE As DataSet = New Data.DataSet
        Dim Call_SELECT_Retern_Value As Int16 = 0

        Msg = ""

        ' Makes the folder end with a backslash so file names can be appended. An all-blank
        ' sPathToFolder gives Substring a start index of -1, and it throws.
        If sPathToFolder.Trim.Substring(sPathToFolder.Trim.Length - 1, 1) <> "\" Then
            PathToFolder = sPathToFolder.Trim + "\"
        Else
            PathToFolder = sPathToFolder.Trim
        End If

        Select Case TypeSave
            Case "1" ' file
                If Not System.IO.File.Exists(sPath) Then
                    Msg = "Файл документа не найден по указанному пути."
                    Return False
                Else
                    Dim FileName As String = System.IO.Path.GetFileName(sPath)
                    Try
                        ' Keeps the source file name and overwrites a file of that name already in
                        ' the folder.
                        System.IO.File.Copy(sPath, PathToFolder + FileName, True)
                    Catch ex As Exception
                        Msg = "Ошибка при копировании файла: " + ex.Message
                        Return False
                    End Try
                End If

            Case "2" ' BD

                ' GRAFIC_FILES_SELECT_BY_ID returns 8 when no row is found, 16 when the query
                ' failed, and 0 otherwise.
                Call_SELECT_Retern_Value = GRAFIC_FILES_SELECT_BY_ID(DS_GRAFIC_FILE, RESIDENT_ID, FILE_ID)

                If Call_SELECT_Retern_Value = 8 Then
                    Msg = "Файл документа не найден в базе данных."
                    Return False
                ElseIf Call_SELECT_Retern_Value = 16 Then
                    Msg = "Ошибка чтения информации из таблицы GRAFIC_FILES."
                    Return False
                End If

                ' Only the first row is read; a DBNull image or file name counts as not found.
                If IsDBNull(DS_GRAFIC_FILE.Tables(0).Rows(0)("PIC")) Then
                    Msg = "Файл документа не найден в базе данных."
                    Return False
                End If

                If IsDBNull(DS_GRAFIC_FILE.Tables(0).Rows(0)("NAME_FILE")) Then
                    Msg = "Имя файла документа не найдено в базе данных."
                    Return False
                End If

                Dim iLen As Long
                Dim fName As String = ""
                Dim pName As String = ""
                Dim fs As IO.FileStream
                Dim bt() As Byte

                bt = DS_GRAFIC_FILE.Tables(0).Rows(0)("PIC")
                ' UBound is the last index, so adding 1 gives the byte count, e.g. a 1,024-byte
                ' image has UBound 1023.
                iLen = UBound(bt) + 1

                ' Only the name part of NAME_FILE is kept, so a stored "scans\page1.tif" is
                ' written as page1.tif in the folder.
                fName = System.IO.Path.GetFileName(CStr(DS_GRAFIC_FILE.Tables(0).Rows(0)("NAME_FILE")))
                pName = PathToFolder + fName

                ' sPath is set before the file is created, so the caller sees the target path even
                ' when the write then fails.
                sPath = pName
                Try
                    ' FileMode.Create replaces an existing file of that name.
                    fs = New IO.FileStream(pName, IO.FileMode.Create, IO.FileAccess.Write)
                Catch ex As Exception
                    Msg = "Ошибка при записи файла на диск: " + ex.Message
                    Return False
                End Try

                Try
                    ' Only IOException is caught here, but Finally closes the stream for any
                    ' exception.
                    fs.Write(bt, 0, iLen)
                Catch ioex As IO.IOException
                    Msg = "Ошибка при записи файла на диск: " + ioex.Message + vbCrLf + ioex.Source.ToString
                    Return False
                Finally
                    fs.Close()
                End Try

            Case "3" ' URL
                Try
                    Dim sFilePath As String = ""
                    Using CLientWebBrowser As New System.Net.WebClient
                    CLientWebBrowser.Credentials = System.Net.CredentialCache.DefaultCredentials

                    ' The download is named after the URI's last segment, e.g. a path
                    ' /docs/scan.pdf has segments "/", "docs/" and "scan.pdf", so the file becomes
                    ' scan.pdf in the folder.
                    Dim docUri As New Uri(sPath)
                    Dim segs() As String = docUri.Segments

                    sFilePath = PathToFolder + segs(UBound(segs))

                    ' An existing file of that name is deleted first so the download replaces it.
                    If System.IO.File.Exists(sFilePath) Then
                        System.IO.File.Delete(sFilePath)
                    End If

                    CLientWebBrowser.DownloadFile(New Uri(sPath), sFilePath)
                    End Using
                Catch ex As Exception
                    ' Any failure, including a malformed URI, is returned with the full exception
                    ' text.
                    Msg = "Не удалось загрузить файл по URL-ссылке: " + vbCrLf + ex.ToString + "."
                    Return False
                End Try

            Case Else
                ' An unknown type shows a message box and returns False with Msg still empty, so
                ' that row's protocol block has no reason text.
                MsgBox("В списке отсутствует тип сохранения файла на диске - " + TypeSave, MsgBoxStyle.Exclamation, "Сообщение для программистов - FileSave")
                Return False
        End Select

        Return True
    End Function

    ''' <summary>
    ''' Fills DS with the rows for one client and file ID. Returns 8 when the first table is empty,
    ''' 16 when anything throws, and 0 otherwise. DS is cleared first so rows from an earlier fill
    ''' are not returned.
    ''' </summary>
    Private Function GRAFIC_FILES_SELECT_BY_ID(ByRef DS As DataSet, ByVal RESIDENT_ID As String, ByVal FILES_ID As String) As Integer
        Dim DA As SqlClient.SqlDataAdapter

        Try
            DA = New SqlClient.SqlDataAdapter("GRAFIC_FILES_SELECT_BY_ID", gConString)
            DA.SelectCommand.CommandType = CommandType.StoredProcedure
            DA.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            DA.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
            DA.SelectCommand.Parameters.AddWithValue("@FILES_ID", FILES_ID)

            DS.Clear()
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS)

            If DS.Tables(0).Rows.Count <= 0 Then Return 8
        Catch ex As Exception
            Return 16
        Finally
            ' Closes the shared connection on every path, including the early Return 8.
            gConString.Close()
        End Try

        Return 0
    End Function

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' Toggles MARK on the clicked row through the fixed index 3, so it depends on MARK being the
    ''' fourth column style. A click outside any row gives a negative HitTest row and changes
    ''' nothing.
    ''' </summary>
    Private Sub GridPrintDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridPrintDoc.Click
        Dim iColMark As Integer = 3
        Dim tp As Point = GridPrintDoc.PointToClient(Control.MousePosition)
        Dim hti As DataGrid.HitTestInfo = GridPrintDoc.HitTest(tp)
        If hti.Row >= 0 Then
            GridPrintDoc.Item(hti.Row, iColMark) = Not CBool(GridPrintDoc.Item(hti.Row, iColMark))
        End If
    End Sub

    Private Sub FrmStreamPrintGRAFIC_FILES_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If CStr(e.KeyChar) = vbCr Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Enter moves focus around the filters: client to contract, contract to PS, PS to group, and
    ''' group to the next control in tab order.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.cmbDOGOVOR.Focus()
        End If
    End Sub

    Private Sub cmbResidents_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbResidents.KeyPress
        If CStr(e.KeyChar) = vbCr Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Keeps the current row highlighted whenever the current cell moves; GridPrintDoc_Paint does
    ''' the same on each repaint.
    ''' </summary>
    Private Sub GridPrintDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridPrintDoc.CurrentCellChanged
        If Me.GridPrintDoc.CurrentRowIndex >= 0 Then Me.GridPrintDoc.Select(Me.GridPrintDoc.CurrentRowIndex)
    End Sub

    Private Sub ChkPrintToFile_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkPrintToFile.CheckedChanged
        ' The folder box and browse button can be used only while print-to-file is checked.
        Me.tbPathToFile.Enabled = Me.ChkPrintToFile.Checked
        Me.BtnFolderBrowser.Enabled = Me.ChkPrintToFile.Checked
    End Sub

    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        ' If the typed folder exists, the dialog starts there. Exceptions from Dir are ignored, so
        ' a malformed path leaves the dialog's starting folder unchanged.
        Dim s As String = Me.tbPathToFile.Text.Trim

        If s.Length > 0 Then
            If s.Substring(s.Length - 1, 1) = "\" Then s = s.Substring(0, s.Length - 1)
            Try
                If Dir(s, FileAttribute.Directory).Trim.Length <> 0 Then
                    Me.FolderBrowserDialog1.SelectedPath = s
                End If
            Catch ex As Exception
            End Try
        End If

        If Me.FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Me.tbPathToFile.Text = Me.FolderBrowserDialog1.SelectedPath
        End If
        Me.FolderBrowserDialog1.Dispose()
    End Sub

    Private Sub FrmStreamPrintGRAFIC_FILES_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    End Sub

    Private Sub GridPrintDoc_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GridPrintDoc.Paint
        If Me.GridPrintDoc.CurrentRowIndex >= 0 Then Me.GridPrintDoc.Select(Me.GridPrintDoc.CurrentRowIndex)
    End Sub

    ''' <summary>
    ''' Sets MARK on every row through the fixed index 3, unselects all rows, then selects row 0 so
    ''' one row stays highlighted.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Dim n As Integer
        Dim iColMark As Integer = 3

        Cursor.Current = Cursors.WaitCursor

        For n = 0 To Me.Count - 1
            GridPrintDoc.Item(n, iColMark) = True
            Me.GridPrintDoc.UnSelect(n)
        Next

        If Me.Count > 0 Then
            Me.GridPrintDoc.CurrentRowIndex = 0
            GridPrintDoc.Select(0)
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same walk as btnSelectAll_Click, clearing MARK on every row instead.
    ''' </summary>
    Private Sub btnUnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click
        Dim n As Integer
        Dim iColMark As Integer = 3

        Cursor.Current = Cursors.WaitCursor

        For n = 0 To Me.Count - 1
            GridPrintDoc.Item(n, iColMark) = False
            Me.GridPrintDoc.UnSelect(n)
        Next

        If Me.Count > 0 Then
            Me.GridPrintDoc.CurrentRowIndex = 0
            GridPrintDoc.Select(0)
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmbGroups_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbGroups.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGroups.SelectedIndexChanged
        Call FillResidents()
    End Sub

    ''' <summary>
    ''' Reloads the client combo for the chosen group, or with -1 when the group placeholder is
    ''' chosen. A non-zero result from Read_Residents empties the combo completely, leaving its text
    ''' blank so Check blocks filtering, and disables the find button.
    ''' </summary>
    Private Sub FillResidents()
        Dim iGroupID As Integer
        iGroupID = -1
        If Me.cmbGroups.SelectedIndex > 0 Then
            ' The group row is SelectedIndex - 1, e.g. item 2 reads row 1 of DS_Groups.
            iGroupID = Me.DS_Groups.Tables(0).Rows(Me.cmbGroups.SelectedIndex - 1).Item("GROUP_ID")
        End If

        Me.cmbResidents.Items.Clear()
        Me.cmbResidents.Items.Add("< все >")

        Me.DS_Residents.Clear()
        If Read_Residents(CObj(Me.cmbResidents), Me.DS_Residents, True, iGroupID) <> 0 Then
            Me.cmbResidents.Items.Clear()
            Me.btnFindResident.Enabled = False
        Else
            ' After Clear the index is -1, so selecting 0 raises
            ' cmbResidents_SelectedIndexChanged, which resets contracts and PS to their
            ' placeholders.
            Me.cmbResidents.SelectedIndex = 0
            Me.btnFindResident.Enabled = True
        End If
    End Sub

    Private Sub btnFindG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindG.Click
        Call ELSANOR.REFRESH.FindInCmb(CObj(Me.cmbGroups), False, False, "", Nothing)
    End Sub

    Private Sub cmbPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.cmbGroups.Focus()
        End If
    End Sub

    ''' <summary>
    ''' When a PS is picked while the contract is still at the placeholder, the contract of that PS
    ''' is looked up and selected in cmbDOGOVOR. That raises cmbDOGOVOR_SelectedIndexChanged, which
    ''' reloads cmbPS and resets it to index 0, so the PS text saved in s_PS_ID is put back
    ''' afterwards. If no contract row matches, nothing changes.
    ''' </summary>
    Private Sub cmbPS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPS.SelectedIndexChanged
        If Me.cmbPS.SelectedIndex > 0 And Me.cmbDOGOVOR.SelectedIndex = 0 Then
            Dim s_PS_ID As String = Me.cmbPS.Text.Trim
            Dim DOG_ID As String
            DOG_ID = Read_DOG_ID_by_PS_ID(Me.DS_PS.Tables(0).Rows(Me.cmbPS.SelectedIndex - 1).Item("RESIDENT_ID"), Me.DS_PS.Tables(0).Rows(Me.cmbPS.SelectedIndex - 1).Item("PS_ID"))
            Dim i As Integer
            For i = 0 To Me.DS_DOGOVOR.Tables(0).Rows.Count - 1
                ' Row i of DS_DOGOVOR is combo item i + 1, e.g. a match in row 0 selects item 1.
                If Me.DS_DOGOVOR.Tables(0).Rows(i).Item("DOG_ID") = DOG_ID Then
                    Me.cmbDOGOVOR.SelectedIndex = i + 1
                    Me.cmbPS.Text = s_PS_ID
                    Exit Sub
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the contract list for the chosen client; the client placeholder gives a list
    ''' holding only the placeholder. A client ID of zero or less, or a failed read, leaves the
    ''' combo with no items, so its index is -1 and DefParam sends no contract filter.
    ''' </summary>
    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged
        Dim Call_Read_Result As Integer
        If Me.cmbResidents.SelectedIndex > 0 Then

            Me.cmbDOGOVOR.Items.Clear()
            Me.cmbDOGOVOR.Items.Add("< все >")
            ' Going from -1 to 0 raises cmbDOGOVOR_SelectedIndexChanged, which reloads the PS list
            ' for the new client before the contracts are read.
            Me.cmbDOGOVOR.SelectedIndex = 0

            If CInt(Me.DS_Residents.Tables(0).Rows(Me.cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) > 0 Then
                Call_Read_Result = Read_DOGOVORS_BY_RESIDENT_ID_AND_VID_KONTR(Me.cmbDOGOVOR, Me.DS_DOGOVOR _
                                                , Me.DS_Residents.Tables(0).Rows(Me.cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID"), "")
            Else
                Me.cmbDOGOVOR.Items.Clear()
                Exit Sub
            End If

            If Call_Read_Result = 0 Then
                Me.cmbDOGOVOR.SelectedIndex = 0
            Else
                Me.cmbDOGOVOR.Items.Clear()
            End If

        Else
            Me.cmbDOGOVOR.Items.Clear()
            Me.cmbDOGOVOR.Items.Add("< все >")
            Me.cmbDOGOVOR.SelectedIndex = 0
        End If

        ' Find is enabled only when the list holds more than the placeholder.
        If Me.cmbDOGOVOR.Items.Count > 1 Then
            Me.btnFindDogovor.Enabled = True
        Else
            Me.btnFindDogovor.Enabled = False
        End If

    End Sub

    Private Sub cmbDOGOVOR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDOGOVOR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.cmbPS.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the PS list: the PS entries of the chosen contract, all PS entries of the client
    ''' when the contract is the placeholder, or only the placeholder when no client is chosen.
    ''' Non-positive IDs or a failed read leave the PS combo with no items.
    ''' </summary>
    Private Sub cmbDOGOVOR_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDOGOVOR.SelectedIndexChanged
        Dim Call_Read_Result As Integer
        If Me.cmbResidents.SelectedIndex > 0 Then

            If Me.cmbDOGOVOR.SelectedIndex > 0 Then
                Me.cmbPS.Items.Clear()
                Me.cmbPS.Items.Add("< все >")
                Me.cmbPS.SelectedIndex = 0
                ' VB's And evaluates both sides, so both DataSet rows are read even when the first
                ' test is False.
                If CInt(Me.DS_Residents.Tables(0).Rows(Me.cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) > 0 _
                     And CInt(Me.DS_DOGOVOR.Tables(0).Rows(Me.cmbDOGOVOR.SelectedIndex - 1).Item("DOG_ID")) > 0 Then

                    Call_Read_Result = Read_PS_BY_DOG_ID(Me.cmbPS, Me.DS_PS _
                                        , Me.DS_Residents.Tables(0).Rows(Me.cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID") _
                                        , Me.DS_DOGOVOR.Tables(0).Rows(Me.cmbDOGOVOR.SelectedIndex - 1).Item("DOG_ID"))
                Else
                    Me.cmbPS.Items.Clear()
                    Exit Sub
                End If
                If Call_Read_Result = 0 Then
                    Me.cmbPS.SelectedIndex = 0
                Else
                    Me.cmbPS.Items.Clear()
                End If
            Else
                Me.cmbPS.Items.Clear()
                Me.cmbPS.Items.Add("< все >")
                Me.cmbPS.SelectedIndex = 0

                If CInt(Me.DS_Residents.Tables(0).Rows(Me.cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) > 0 Then
                    Call_Read_Result = Read_PS_BY_RESIDENT_ID_AND_VID_KONTR(Me.cmbPS, Me.DS_PS _
                            , Me.DS_Residents.Tables(0).Rows(Me.cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID"), "")
                Else
                    Me.cmbPS.Items.Clear()
                    Exit Sub
                End If

                If Call_Read_Result = 0 Then
                    Me.cmbPS.SelectedIndex = 0
                Else
                    Me.cmbPS.Items.Clear()
                End If
            End If
        Else
            Me.cmbPS.Items.Clear()
            Me.cmbPS.Items.Add("< все >")
            Me.cmbPS.SelectedIndex = 0
        End If

        ' Find is enabled only when the list holds more than the placeholder.
        If Me.cmbPS.Items.Count > 1 Then
            Me.btnFindPS.Enabled = True
        Else
            Me.btnFindPS.Enabled = False
        End If
    End Sub

    Private Sub btnFindDogovor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindDogovor.Click
        Call ELSANOR.REFRESH.FindInCmb(CObj(Me.cmbDOGOVOR), False, False, "", Nothing)
    End Sub

    Private Sub btnFindPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPS.Click
        Call ELSANOR.REFRESH.FindInCmb(CObj(Me.cmbPS), False, False, "", Nothing)
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        Call ELSANOR.REFRESH.FindInCmb(CObj(Me.cmbResidents), True, True, "RESIDENT", Nothing)
    End Sub

#Region "Write Protokol"
    ''' <summary>
    ''' Creates the protocol folder if needed and a new file named by the current time to the
    ''' second. The yyyyMMdd_HHmmss stamp has eight date digits, an underscore and six time digits,
    ''' so two runs in the same second share a name, and FileMode.Create overwrites the first. On
    ''' failure it closes what was opened and sets sw to Nothing, the signal btnPrint_Click checks.
    ''' </summary>
    Private Sub StartWriteProtokol()
        Try
            If Not System.IO.Directory.Exists(gPathProtokol.Trim) Then System.IO.Directory.CreateDirectory(gPathProtokol.Trim)
            strProtokolFileName = gPathProtokol.Trim + "\" + Format(Now, "yyyyMMdd_HHmmss") + "_StreamPrintGRAFIC_FILES.txt"

            fsw = New System.IO.FileStream(strProtokolFileName, IO.FileMode.Create, IO.FileAccess.Write)
            ' Encoding.Default writes in the system's ANSI code page.
            sw = New System.IO.StreamWriter(fsw, System.Text.Encoding.Default)

            Call WriteRow(strProtokolFileName)
            Call WriteLine()
            Call WriteRow(gASVKB_FullName)
            Call WriteEnter()
            Call WriteRow("Протокол ошибок при потоковой печати графических образов документов.")
            Call WriteEnter()
            Call WriteLine()
            Call WriteRow("Дата и время печати   : " + Format(Now, "dd.MM.yyyy HH:mm:ss"))
            Call WriteLine()
        Catch ex As Exception
            MsgError("Ошибка при подготовке протокола ошибок при потоковой печати графических образов документов: " & ex.Message.ToString, "Сообщение об ошибке")
            ' CloseProtokol ignores its own exceptions, so calling it when sw or fsw was never
            ' created does not raise.
            CloseProtokol()
            sw = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Each Write helper writes through sw and assumes the protocol is open.
    ''' </summary>
    Private Sub WriteString(ByVal str As String)
        sw.Write(str)
    End Sub

    Private Sub WriteRow(ByVal str As String)
        sw.Write(str & vbCrLf)
    End Sub

    ''' <summary>
    ''' Separator row written between protocol blocks and after the header.
    ''' </summary>
    Private Sub WriteLine()
        sw.Write("------------------------------------------------------------------------------------" & vbCrLf)
    End Sub

    Private Sub WriteEnter()
        sw.Write(vbCrLf)
    End Sub

    Private Sub WriteEnter2()
        sw.Write(vbCrLf & vbCrLf)
    End Sub

    Private Sub WriteTab()
        sw.Write(Chr(9))
    End Sub

    ''' <summary>
    ''' Closes the writer before the stream it wraps, so buffered text is flushed first. All
    ''' exceptions are ignored, including those from fields that are Nothing; sw still refers to the
    ''' closed writer afterwards.
    ''' </summary>
    Private Sub CloseProtokol()
        Try
            sw.Close()
            fsw.Close()
        Catch ex As Exception
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Hands the current row's document to VK.ShowByViewerFromReestr: a type "1" path and a type
    ''' "3" URL go directly, with True passed only for the URL. A type "2" row is first extracted to
    ''' gPathTemp by FileSave and the extracted file is passed, or the reason is shown on failure.
    ''' Other types do nothing.
    ''' </summary>
    Private Sub BtnView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnView.Click
        Dim PathToFile As String = ""
        Dim TypeSave As String = ""

        Dim Resident_ID As String = ""
        Dim Files_ID As String = ""

        ' Reads from CurrentRowIndex; the button is enabled only while the grid has rows.
        TypeSave = Me.GridPrintDoc.Item(Me.GridPrintDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "TYPE_SAVE")).ToString

        If IsDBNull(Me.GridPrintDoc.Item(Me.GridPrintDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "PATH"))) Then
            PathToFile = ""
        Else
            PathToFile = Me.GridPrintDoc.Item(Me.GridPrintDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "PATH")).ToString.Trim
        End If

        Select Case TypeSave
            Case "1" ' file
                VK.ShowByViewerFromReestr(PathToFile, Me.Handle, False)

            Case "2" ' BD
                Dim File As String = ""
                Dim Msg As String = ""

                PathToFile = gPathTemp

                Resident_ID = Me.GridPrintDoc.Item(Me.GridPrintDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "RESIDENT_ID")).ToString
                Files_ID = Me.GridPrintDoc.Item(Me.GridPrintDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FILES_ID")).ToString

                If FileSave(TypeSave, File, Msg, Resident_ID, Files_ID, PathToFile) Then
                    PathToFile = File
                    VK.ShowByViewerFromReestr(PathToFile, Me.Handle, False)
                Else
                    BCCAS.Message.Error(Msg, "")
                End If

            Case "3" ' URL
                VK.ShowByViewerFromReestr(PathToFile, Me.Handle, True)

            Case Else
                Exit Sub
        End Select
    End Sub
End Class
