' Windows form that lets a user filter electronic document copies by group, bank client, contract
' and PS, tick rows in a grid, and send each ticked file's bytes and name to the stored procedure
' GRAFIC_FILES_CHANGE_TYPE_SAVE, optionally deleting the source files afterwards. Cascading combo
' handlers fill each filter list from the one above it. BtnFilter turns the selections into ID
' strings (DefParam) and reloads the grid (FillGrid). btnPrint opens a timestamped text protocol,
' runs MakeChangeTypeSave over the ticked rows, writes one formatted entry per row plus totals,
' and closes the protocol. The grid's column styles (ts and tsColumnsCount) are shared state that
' every cell read relies on to find columns by name.
Imports System.IO
Imports System.Net
Imports BCCAS
Imports BCCAS.Security

Public Class FrmChangeTypeSaveGraficFiles
    ''' <summary>
    ''' Single table style reused across reloads; FillGrid clears and rebuilds its column styles
    ''' each time, and GetColNumberByName reads column positions from it together with
    ''' tsColumnsCount.
    ''' </summary>
    Dim ts As DataGridTableStyle = New DataGridTableStyle
    ''' <summary>
    ''' Number of column styles the last FillGrid added to ts; only result columns matched by its
    ''' Select Case are counted, so it can be lower than the result set's column count.
    ''' </summary>
    Dim tsColumnsCount As Integer = 0

    'Заполнение ComboBox
    Dim DS_Residents As New DataSet
    ''' <summary>
    ''' Each of these DataSets backs a combo box whose item 0 is "&lt; все &gt;", so combo index i
    ''' (i &gt; 0) maps to row i - 1 of the DataSet's first table; every lookup below relies on that
    ''' one-item offset.
    ''' </summary>
    Dim DS_Groups As New DataSet
    Dim DS_VID_KONTR As New DataSet
    Dim DS_DOGOVOR As New DataSet
    Dim DS_PS As New DataSet


    'Для условий отбора
    Dim sRESIDENT_ID As String = ""
    ''' <summary>
    ''' Filter values handed to the listing procedure; DefParam sets each to the literal "NULL"
    ''' unless a specific item is chosen, and ParamValue turns that marker into DBNull.
    ''' </summary>
    Dim sGROUP_ID As String = ""
    Dim sDOG_ID As String = ""
    Dim sPS_ID As String = ""
    Dim sTYPE_PS As String = ""


    ''' <summary>
    ''' Row count of the last grid load; the selection loops, MakeChangeTypeSave and the progress
    ''' bar all use it, so it must be refreshed whenever the grid's data source changes.
    ''' </summary>
    Dim Count As Long = 0


    Public Shared FileName As String = ""
    Public Shared Path As String = ""
    ''' <summary>
    ''' Full path of the protocol written by the latest run, reused by BtnViewProtocol_Click and the
    ''' automatic Notepad launch in btnPrint_Click.
    ''' </summary>
    Dim strProtokolFileName As String = ""
    Dim fsw As FileStream

    'содержимое файла ЭКД
    Dim _PIC() As Byte = Nothing


    ''' <summary>
    ''' Setting cmbGroups.SelectedIndex fires cmbGroups_SelectedIndexChanged, which fills the client
    ''' list through FillResidents; the contract and PS lists hold only "&lt; все &gt;" until a
    ''' client is chosen.
    ''' </summary>
    Private Sub FrmChangeTypeSaveGraficFiles_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'заполняем groups
        cmbGroups.Items.Clear()
        DS_Groups.Clear()

        ' "< все >" is added before the groups are read, so later index lookups subtract one to
        ' reach DS_Groups rows.
        cmbGroups.Items.Add("< все >")
        Dim res As Integer = Read_Groups(cmbGroups, DS_Groups)
        cmbGroups.SelectedIndex = 0

        cmbDOGOVOR.Items.Clear()
        cmbDOGOVOR.Items.Add("< все >")
        cmbDOGOVOR.SelectedIndex = 0

        cmbPS.Items.Clear()
        cmbPS.Items.Add("< все >")
        cmbPS.SelectedIndex = 0

        SetLabelsBold(Me)

        'кнопку "Просмотр протокола" делаем неактивной
        BtnViewProtocol.Enabled = False

        ' File deletion is off whenever the form opens and must be ticked explicitly before a run.
        ChkDel_ECD.Checked = False

    End Sub


    ''' <summary>
    ''' Runs GRAFIC_FILES_LIST_CHANGE_TYPE_SAVE with the current filter fields, binds the result to
    ''' GridPrintDoc under the table name PRINT_DOC, rebuilds the column styles and enables the
    ''' action buttons only when rows came back. Reloading replaces the data source, so all MARK
    ''' ticks are lost; MakeChangeTypeSave calls this after a run to show the updated list.
    ''' </summary>
    Private Sub FillGrid()
        Dim iColums As Integer
        Dim DS As New DataSet

        Cursor.Current = Cursors.WaitCursor

        Try

            ' The procedure is called through an EXECUTE text batch with named parameters; the
            ' values travel as SQL parameters rather than being concatenated into the text.
            Dim GRID_A As New SqlClient.SqlDataAdapter("EXECUTE GRAFIC_FILES_LIST_CHANGE_TYPE_SAVE " _
            & " @BANK_ID         =  @BANK_ID" _
            & ",  @GROUP_ID        =  @GROUP_ID" _
            & ",  @RESIDENT_ID     =  @RESIDENT_ID" _
            & ",  @DOG_ID          =  @DOG_ID" _
            & ",  @PS_ID           =  @PS_ID" _
            , gConString)

            GRID_A.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            ' ParamValue maps the "NULL" marker from DefParam to DBNull, so an unselected filter
            ' reaches the procedure as SQL NULL.
            GRID_A.SelectCommand.Parameters.AddWithValue("@GROUP_ID", ParamValue(sGROUP_ID))
            GRID_A.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", ParamValue(sRESIDENT_ID))
            GRID_A.SelectCommand.Parameters.AddWithValue("@DOG_ID", ParamValue(sDOG_ID))
            GRID_A.SelectCommand.Parameters.AddWithValue("@PS_ID", ParamValue(sPS_ID))

            GRID_A.SelectCommand.CommandTimeout = gCommandTimeout
            ' The table is named PRINT_DOC so it matches both DataMember and ts.MappingName; if
            ' they differ the custom style is not applied.
            GRID_A.Fill(DS, "PRINT_DOC")

            GridPrintDoc.TableStyles.Clear()

            GridPrintDoc.DataSource = DS
            GridPrintDoc.DataMember = "PRINT_DOC"

            ' Count is taken here and reused by the select buttons, MakeChangeTypeSave and the
            ' progress bar.
            Count = DS.Tables(0).Rows.Count
            tsColumnsCount = 0

            ' Styles from the previous load are dropped so the count and the column positions
            ' restart from zero.
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = True
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ts.MappingName = "PRINT_DOC"
            ts.RowHeadersVisible = True
            ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold, GraphicsUnit.Point, 204)
            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke
            ts.PreferredRowHeight = 19

            'добавляем новый столбец
            For iColums = 0 To DS.Tables(0).Columns.Count - 1
                ' Both column objects are created for every result column, but only the one
                ' matching the name is added; result columns not listed in the Select Case get no
                ' style and are not displayed.
                Dim ColText As New DataGridTextBoxColumn
                Dim ColBool As New DataGridBoolColumn

                'настраиваем TextColumn
                ColText.ReadOnly = True
                ColText.NullText = ""
                ColText.Alignment = HorizontalAlignment.Left

                'настраиваем BoolColumn
                ColBool.ReadOnly = True
                ColBool.NullText = ""
                ColBool.Alignment = HorizontalAlignment.Center
                ColBool.AllowNull = False

                ' Style order follows the result set's column order, which is why
                ' MakeChangeTypeSave and BtnView_Click look positions up by name with
                ' GetColNumberByName.
                Select Case DS.Tables(0).Columns(iColums).ColumnName.Trim
                    Case "RESIDENT_ID"
                        ColText.HeaderText = "RESIDENT_ID"
                        ColText.MappingName = "RESIDENT_ID"
                        ' Width 0 hides the ID columns while keeping them in the style list, so
                        ' their values stay readable through the column lookup.
                        ColText.Width = 0
                        ts.GridColumnStyles.Add(ColText)
                        tsColumnsCount += 1

                    Case "FILES_ID"
                        ColText.HeaderText = "FILES_ID"
                        ColText.MappingName = "FILES_ID"
                        ColText.Width = 0
                        ts.GridColumnStyles.Add(ColText)
                        tsColumnsCount += 1

                    Case "TYPE_SAVE"
                        ColText.HeaderText = "TYPE_SAVE"
                        ColText.MappingName = "TYPE_SAVE"
                        ColText.Width = 0
                        ts.GridColumnStyles.Add(ColText)
                        tsColumnsCount += 1

                    Case "MARK"
                        ' MARK is the user's tick box; GridPrintDoc_Click, both select buttons and
                        ' MakeChangeTypeSave read or write it.
                        ColBool.HeaderText = ""
                        ColBool.MappingName = "MARK"
                        ColBool.Width = 30
                        ts.GridColumnStyles.Add(ColBool)
                        tsColumnsCount += 1

                    Case "NAME_DOC"
                        ColText.HeaderText = "Наименование" & vbNewLine & "документа"
                        ColText.MappingName = "NAME_DOC"
                        ColText.Width = 200
                        ts.GridColumnStyles.Add(ColText)
                        tsColumnsCount += 1

                    Case "DOP_INFO"
                        ColText.HeaderText = "Документ в" & vbNewLine & "базе данных"
                        ColText.MappingName = "DOP_INFO"
                        ColText.Width = 200
                        ts.GridColumnStyles.Add(ColText)
                        tsColumnsCount += 1

                    Case "TYPE_SAVE_INF"
                        ColText.HeaderText = "Способ хранения информации" & vbNewLine & "об электронной копии документа"
                        ColText.MappingName = "TYPE_SAVE_INF"
                        ColText.Width = 200
                        ts.GridColumnStyles.Add(ColText)
                        tsColumnsCount += 1

                    Case "PATH"
                        ColText.HeaderText = "Cсылка на файл документа"
                        ColText.MappingName = "PATH"
                        ColText.Width = 300
                        ts.GridColumnStyles.Add(ColText)
                        tsColumnsCount += 1

                    Case "NAMER"
                        ColText.HeaderText = "Клиент Банка"
                        ColText.MappingName = "NAMER"
                        ColText.Width = 200
                        ts.GridColumnStyles.Add(ColText)
                        tsColumnsCount += 1

                    Case "PRIM"
                        ColText.HeaderText = "Примечание"
                        ColText.MappingName = "PRIM"
                        ColText.Width = 200
                        ts.GridColumnStyles.Add(ColText)
                        tsColumnsCount += 1

                End Select
            Next

            ' Adding a style whose MappingName is already in the collection raises an error, so
            ' the collection is emptied right before ts is added again.
            GridPrintDoc.TableStyles.Clear()
            GridPrintDoc.TableStyles.Add(ts)
            'делаем строку выделенной
            If Count > 0 Then
                ' With rows, the first row is highlighted and the mark, run and view buttons are
                ' enabled; with none they are disabled, so MakeChangeTypeSave and BtnView_Click
                ' cannot be reached from the buttons on an empty grid.
                GridPrintDoc.Select(0)
                btnSelectAll.Enabled = True
                btnUnSelectAll.Enabled = True
                btnPrint.Enabled = True

                BtnView.Enabled = True

            Else
                btnSelectAll.Enabled = False
                btnUnSelectAll.Enabled = False
                btnPrint.Enabled = False

                BtnView.Enabled = False

            End If


        Catch ex As Exception
            MsgError("Ошибка при выполнении хранимой процедуры GRAFIC_FILES_LIST_PRINT." + vbNewLine + ex.ToString, Text)
        Finally
            ' The shared connection is closed here whether the fill succeeded or threw.
            gConString.Close()
            Cursor.Current = Cursors.Default
        End Try
    End Sub


    'значение параметра процедуры: "NULL" передаётся как DBNull
    Private Shared Function ParamValue(ByVal sValue As String) As Object
        If sValue = "NULL" Then
            Return DBNull.Value
        End If
        Return sValue
    End Function


    ''' <summary>
    ''' Translates the combo selections into the filter fields. All four start as "NULL"; a specific
    ''' client wins over the group, and the group is taken only when the client is "&lt; все &gt;".
    ''' For example, group at index 3 and client at index 2 send RESIDENT_ID from DS_Residents row 1
    ''' and leave GROUP_ID as NULL. Contract and PS are set independently of that choice, each from
    ''' its DataSet row at index minus one.
    ''' </summary>
    Public Sub DefParam()

        sRESIDENT_ID = "NULL"
        sGROUP_ID = "NULL"
        sDOG_ID = "NULL"
        sPS_ID = "NULL"


        'RESIDENT_ID
        If cmbResidents.Text.Trim.Length <> 0 Then
            If Not cmbResidents.Text = "< все >" Then
                sRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim
            Else
                'GROUP_ID
                If Not cmbGroups.Text = "< все >" Then
                    sGROUP_ID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID").ToString.Trim
                End If
            End If
        End If

        If cmbDOGOVOR.SelectedIndex > 0 Then
            sDOG_ID = Trim(DS_DOGOVOR.Tables(0).Rows(cmbDOGOVOR.SelectedIndex - 1).Item("DOG_ID"))
        End If


        'PS_ID 
        If cmbPS.SelectedIndex > 0 Then
            sPS_ID = Trim(DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1).Item("PS_ID"))
        End If

    End Sub


    ''' <summary>
    ''' Validation comes first, and DefParam must run before FillGrid because FillGrid reads the
    ''' fields DefParam sets.
    ''' </summary>
    Private Sub BtnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFilter.Click
        If Check() Then
            DefParam()
            FillGrid()
        End If
    End Sub


    ''' <summary>
    ''' Only the client box is required to hold text; "&lt; все &gt;" counts as valid, so choosing
    ''' all clients passes.
    ''' </summary>
    Private Function Check() As Boolean                    'Проверка условий отбора

        If cmbResidents.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указан Клиент банка.", MsgBoxStyle.Exclamation, Text)
            cmbResidents.Focus()
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Resetting cmbGroups refills the client list through its SelectedIndexChanged handler when
    ''' the index actually changes; resetting cmbResidents to "&lt; все &gt;" resets the contract
    ''' list, whose handler then resets the PS list.
    ''' </summary>
    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        cmbGroups.SelectedIndex = 0
        cmbResidents.SelectedIndex = 0
        cmbPS.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Order matters: the protocol must be open before MakeChangeTypeSave writes rows to sw, and it
    ''' is closed afterwards even when the run ended early at a prompt, in which case it holds only
    ''' the header. Notepad opens on its own only when some ticked file was not found, not read or
    ''' not updated.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim PR_ShowProt As Boolean = False

        'Открываем протокол
        StartWriteProtokol()
        ' StartWriteProtokol sets sw to Nothing when it cannot create the file; stopping here
        ' keeps the Write helpers away from a null writer.
        If sw Is Nothing Then Exit Sub

        'Запускаем изменение способа хранения выбранных ЭКД
        MakeChangeTypeSave(PR_ShowProt)

        GC.Collect()

        'Закрываем протокол
        CloseProtokol()

        'Операция выполнена, делаем кнопку "Просмотр протокола" активной
        BtnViewProtocol.Enabled = True

        If PR_ShowProt Then Shell("notepad.exe " & strProtokolFileName, AppWinStyle.NormalNoFocus)

    End Sub


    ''' <summary>
    ''' A first pass counts ticked rows and asks for confirmation, twice when deletion is ticked.
    ''' The second pass handles each ticked row: check the file exists, read all its bytes, call
    ''' GRAFIC_FILES_CHANGE_TYPE_SAVE with the bytes and bare file name, then write a protocol
    ''' entry. Any failure asks whether to continue; answering No stops after that row's entry is
    ''' written. Afterwards the recorded successful files may be deleted, totals are written and the
    ''' grid is reloaded. PR_ShowProt is set for the caller when any row failed.
    ''' </summary>
    Private Sub MakeChangeTypeSave(ByRef PR_ShowProt As Boolean)

        Dim lRowNum As Long = 0             'Начальная строка            
        Dim lNUMSTR As Long = 0             'Номер строки протокола             
        Dim lNumRows As Long = 0            'Количество строк протокола        
        Dim lCounter As Long = 0            'счетчик циклов        
        Dim lCounterTerminal As Long = 0             'счетчик выбранных ЭКД  
        Dim lCounterNotFound As Long = 0              'счетчик не найденных ЭКД   
        Dim lCounterNotRead As Long = 0              'счетчик не прочтенных ЭКД   
        Dim lCounterNotSave As Long = 0       'счетчик не обработанных ЭКД из-за ошибки          
        Dim lCounterOkSave As Long = 0       'счетчик обработанных ЭКД            


        Dim strCurrentLine As String = ""
        Dim sBANK_NAME As String = ""
        Dim sPS_STR As String = ""

        Dim sTYPE_SAVE As String = ""
        ' These locals shadow the class-level filter fields of the same names, so reading grid
        ' values here leaves the filter state set by DefParam untouched.
        Dim sRESIDENT_ID As String = ""
        Dim sFILES_ID As String = ""

        Dim sSAVE_PATH As String = ""
        Dim sNAME_DOC As String = ""

        Dim lLinesFirst() As String
        Dim lLines() As String
        Dim lLinesShort() As String

        'признак остановки 
        Dim bIsStop As Boolean = False

        'признак парметров - для проверок
        Dim bIsFileFound As Boolean = False
        Dim bIsFileRead As Boolean = False
        Dim bIsFileSave As Boolean = False
        Dim bErrorText As String = ""

        ' Starts with one empty slot; each success grows it by one and writes to the next-to-last
        ' index, so after n successes slots 0 to n-1 hold paths and the last slot stays empty. For
        ' n = 2: the first success ReDims to (1) and fills 0, the second ReDims to (2) and fills
        ' 1.
        Dim arr_Files_ID(0) As String

        lCounterTerminal = 0
        ' Columns are found by name through ts on every read, so this code does not depend on
        ' where MARK sits in the grid.
        For lRowNum = 0 To Count - 1
            If Convert.ToBoolean(GridPrintDoc.Item(CInt(lRowNum), GetColNumberByName(ts, tsColumnsCount, "MARK"))) Then
                lCounterTerminal += 1
            End If
        Next

        ' Count = 0 also covers a grid that has never been filled by a filter run.
        If Count = 0 Or lCounterTerminal = 0 Then
            Message.Information("Не выбраны электронные копии документов для изменения способа хранения.", Text)
            Exit Sub
        End If

        If Message.Question("Выбрано " + lCounterTerminal.ToString + " электронных копий документов для изменения способа хранения." _
                           , "Продолжить выполнение операции ?", Text, True) = DialogResult.No Then
            Exit Sub
        End If

        ' The extra warning appears only when ChkDel_ECD is ticked; refusing either prompt leaves
        ' the files and the database untouched.
        If ChkDel_ECD.Checked = True Then
            If Message.Question("Внимание !!!" + vbNewLine + vbNewLine _
                       + "Выбрано дополнительное действие с ЭКД :" + vbNewLine _
                       + "Удалять с файловой системы ЭКД с успешно изменённым способом хранения." _
                       + vbNewLine + vbNewLine _
                       + "При подтверждении выполнения операции, ЭКД с успешно изменённым способом хранения будут удалены с файловой системы безвозвратно." _
                       , "Продолжить выполнение операции ?", Text, True) = DialogResult.No Then
                Exit Sub
            End If
        End If


        Cursor.Current = Cursors.WaitCursor
        ProgressBar1.Minimum = 0
        ' The bar's value tracks the grid row index, ticked or not, so progress reflects position
        ' in the grid rather than the ticked count.
        ProgressBar1.Maximum = CInt(Count)

        'проходим по всем выбранным
        For lRowNum = 0 To Count - 1
            'обновляем ProgressBar
            ProgressBar1.Value = CInt(lRowNum)
            'Обрабатываем выбранные
            If Convert.ToBoolean(GridPrintDoc.Item(CInt(lRowNum), GetColNumberByName(ts, tsColumnsCount, "MARK"))) Then

                'Клиент Банка
                sBANK_NAME = GridPrintDoc.Item(CInt(lRowNum), GetColNumberByName(ts, tsColumnsCount, "NAMER")).ToString

                'Способ сохранения - 1 = обычный файл; 2 = сохранение в БД; 3 - хранение в виде ссылки на файл в терминале или на сервере.
                sTYPE_SAVE = GridPrintDoc.Item(CInt(lRowNum), GetColNumberByName(ts, tsColumnsCount, "TYPE_SAVE")).ToString

                'Ссылка на файл ЭКД
                If IsDBNull(GridPrintDoc.Item(CInt(lRowNum), GetColNumberByName(ts, tsColumnsCount, "PATH"))) Then
                    ' A null PATH becomes empty text so the later Trim and File.Exists calls
                    ' always receive a string.
                    sSAVE_PATH = ""
                Else
                    sSAVE_PATH = GridPrintDoc.Item(CInt(lRowNum), GetColNumberByName(ts, tsColumnsCount, "PATH")).ToString.Trim
                End If

                'Идентификатор клиента банка
                sRESIDENT_ID = GridPrintDoc.Item(CInt(lRowNum), GetColNumberByName(ts, tsColumnsCount, "RESIDENT_ID")).ToString

                'Идентификатор ЭКД
                sFILES_ID = GridPrintDoc.Item(CInt(lRowNum), GetColNumberByName(ts, tsColumnsCount, "FILES_ID")).ToString

                'Наименование документа
                If IsDBNull(GridPrintDoc.Item(CInt(lRowNum), GetColNumberByName(ts, tsColumnsCount, "NAME_DOC"))) Then
                    sNAME_DOC = ""
                Else
                    sNAME_DOC = GridPrintDoc.Item(CInt(lRowNum), GetColNumberByName(ts, tsColumnsCount, "NAME_DOC")).ToString.Trim
                End If


                'ставим значения по умолчанию
                bIsStop = False

                ' Flags and the result text are reset for every row; the protocol entry and the
                ' PR_ShowProt check below read them, so values left from the previous row would
                ' misreport this one.
                bIsFileFound = False
                bIsFileRead = False
                bIsFileSave = False
                bErrorText = ""

                ' Three failure kinds feed separate counters: missing file (lCounterNotFound),
                ' read error (lCounterNotRead) and procedure failure (lCounterNotSave); each sets
                ' bErrorText for the protocol and offers to stop.
                If Not System.IO.File.Exists(sSAVE_PATH.Trim) Then
                    'файл не найден
                    bIsFileRead = False
                    bErrorText = "файл не найден"
                    lCounterNotFound += 1
                    If Message.Question("Не найдена электронная копия документа :" + vbNewLine _
                                        + sSAVE_PATH.Trim _
                                        , "Продолжить выполнение операции ?", Text, True) = DialogResult.No Then
                        bIsStop = True
                    End If

                Else    'файл найден
                    bIsFileFound = True
                    'читаем файл в буфер

                    Try
                        ' The whole file is loaded into _PIC in one call and passed as @PIC, so
                        ' memory use grows with the size of each file.
                        _PIC = IO.File.ReadAllBytes(sSAVE_PATH.Trim)
                        bIsFileRead = True
                    Catch ex As Exception
                        bIsFileRead = False
                        bErrorText = "ошибка чтения"
                        lCounterNotRead += 1
                        If Message.Question("Ошибка при чтении содержимого электронной копии документа :" + vbNewLine _
                                                + sSAVE_PATH.Trim _
                                                , "Продолжить выполнение операции ?", Text, True) = DialogResult.No Then
                            bIsStop = True
                        End If
                    End Try


                    If bIsFileRead Then
                        'Производим обновление информации по изменению способа хранения электронной копии, в таблицах БД.

                        Dim sqlCmd As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("", CommandType.StoredProcedure)
                        sqlCmd.CommandText = "dbo.GRAFIC_FILES_CHANGE_TYPE_SAVE"

                        ' IDs read from the grid as text are converted with CInt; @NAME_FILE gets
                        ' only the file-name part of PATH, so a path ending in docs\a.pdf sends
                        ' a.pdf.
                        sqlCmd.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
                        sqlCmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(sRESIDENT_ID))
                        sqlCmd.Parameters.AddWithValue("@FILES_ID", CInt(sFILES_ID))                              'идентификатор ЭКД в таблице GRAFIC_FILES
                        sqlCmd.Parameters.AddWithValue("@NAME_FILE", System.IO.Path.GetFileName(sSAVE_PATH.Trim)) 'Наименование файла
                        sqlCmd.Parameters.AddWithValue("@PIC", _PIC)
                        sqlCmd.Parameters.AddWithValue("@UID", Current.User.UID)
                        ' @ERR_MSG is declared as an output of up to 1000 characters; success is
                        ' judged from result.Status, and the text shown on failure comes from
                        ' result.Error.
                        sqlCmd.Parameters.Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output

                        Dim result As ExecuteInfo = Sql.ExecuteCommand(sqlCmd)

                        If result.Status = ExecuteCommandStatus.OK Then
                            bIsFileSave = True
                            bErrorText = "выполнено"
                            lCounterOkSave += 1
                        Else
                            bIsFileSave = False
                            bErrorText = "ошибка"
                            lCounterNotSave += 1
                            If Message.Question("Ошибка при изменении способа хранения электронной копии документа: " _
                                                + vbNewLine + sSAVE_PATH.Trim + vbNewLine + vbNewLine _
                                                + result.Error.Message _
                                                , "Продолжить выполнение операции ?", Text, True) = DialogResult.No Then
                                bIsStop = True
                            End If
                        End If

                        sqlCmd.Dispose()

                    End If

                End If

                'Увеличиваем счетчик 
                lCounter += 1

                ' lCounter numbers protocol entries and counts every ticked row reached, failures
                ' included. SplitText2 is given widths 38 and 20, matching the padded client and
                ' document columns of the protocol.
                ReDim lLinesFirst(0)
                SplitText2(sBANK_NAME.Trim, 38, lLinesFirst)
                ReDim lLinesShort(0)
                SplitText2(sNAME_DOC.Trim, 20, lLinesShort)

                'Определяем максимальное число строк
                If UBound(lLinesFirst) > UBound(lLinesShort) Then
                    lNumRows = UBound(lLinesFirst)
                Else
                    lNumRows = UBound(lLinesShort)
                End If


                'Выводим строки в файл
                strCurrentLine = ""

                ' Number, result text and path appear only on the entry's first line; later lines
                ' carry blank cells of the same widths (7, 38, 20, 14) so the columns line up with
                ' the header written by StartWriteProtokol. Lines are joined with vbNewLine except
                ' after the last one, because WriteRow adds the final line break.
                For lNUMSTR = 0 To lNumRows - 1
                    'Номер по порядку
                    If lNUMSTR = 0 Then
                        strCurrentLine = strCurrentLine + "| " + lCounter.ToString.PadLeft(7) + " | "
                    Else
                        strCurrentLine = strCurrentLine + "| " + Space(7) + " | "
                    End If

                    'Клиент Банка
                    If lNUMSTR + 1 <= UBound(lLinesFirst) Then
                        strCurrentLine = strCurrentLine + lLinesFirst(CInt(lNUMSTR)).Trim.PadRight(38) + " | "
                    Else
                        strCurrentLine = strCurrentLine + Space(38) + " | "
                    End If

                    'Наименование документа
                    If lNUMSTR + 1 <= UBound(lLinesShort) Then
                        strCurrentLine = strCurrentLine + lLinesShort(CInt(lNUMSTR)).Trim.PadRight(20) + " | "
                    Else
                        strCurrentLine = strCurrentLine + Space(20) + " | "
                    End If
                    'Результат выполнения операции
                    If lNUMSTR = 0 Then
                        strCurrentLine = strCurrentLine + bErrorText.PadRight(14) + " | "
                    Else
                        strCurrentLine = strCurrentLine + Space(14) + " | "
                    End If
                    'Ссылка на файл ЭКД
                    If lNUMSTR = 0 Then
                        strCurrentLine = strCurrentLine + sSAVE_PATH
                    Else
                        strCurrentLine = strCurrentLine + " "
                    End If
                    If lNUMSTR < lNumRows - 1 Then
                        strCurrentLine = strCurrentLine + vbNewLine
                    End If
                Next

                WriteRow(strCurrentLine)

                ' Any row that was not found, not read or not updated marks the run for automatic
                ' protocol display.
                If Not bIsFileFound Or Not bIsFileRead Or Not bIsFileSave Then
                    PR_ShowProt = True
                End If
                If bIsStop Then
                    ' bIsStop is set only in failure branches, so leaving the loop here never
                    ' skips recording a successful file for deletion.
                    WriteRow("Обработки электронных копий документов прервана пользователем.")
                    Exit For
                End If

                'Запоминаем файл с успешно изменённым способом хранения ЭКД для удаления, если указана сопутствующая опция.
                If ChkDel_ECD.Checked And bIsFileSave Then
                    ' Only rows whose procedure call returned OK are queued, stored with the same
                    ' trimmed path that File.Exists checked.
                    ReDim Preserve arr_Files_ID(UBound(arr_Files_ID) + 1)
                    arr_Files_ID(UBound(arr_Files_ID) - 1) = sSAVE_PATH.Trim
                End If

            End If
        Next


        'выводим строку конца символов
        WriteRow("==============================================================================================================================")

        'Удаляем с файловой системы файлы с успешно изменённым способом хранения ЭКД, если указана сопутствующая опция.
        If ChkDel_ECD.Checked And lCounterOkSave > 0 Then
            ' Deletion runs after the whole loop, so a stop part-way still deletes files processed
            ' successfully before it; a failing Kill is ignored and that file simply stays on
            ' disk.
            For lRowNum = 0 To UBound(arr_Files_ID) - 1
                Try
                    Kill(arr_Files_ID(CInt(lRowNum)))
                Catch ex As Exception
                End Try
            Next
        End If

        'Выводим дополнительную информацию по итогам обработки списка.
        strCurrentLine = "Всего обработано ЭКД: " + lCounterTerminal.ToString.Trim.PadLeft(8) + vbNewLine + vbNewLine _
                                + "Из них: " + vbNewLine _
                                + lCounterNotFound.ToString.Trim.PadLeft(8) + " - не найдено" + vbNewLine _
                                + lCounterNotRead.ToString.Trim.PadLeft(8) + " - не прочитано" + vbNewLine _
                                + lCounterNotSave.ToString.Trim.PadLeft(8) + " - не изменён способ хранения из-за ошибки" + vbNewLine _
                                + lCounterOkSave.ToString.Trim.PadLeft(8) + " - успешно изменён способ хранения"
        ' The summary goes to the protocol and is reused in the closing message box; its total is
        ' lCounterTerminal from the first pass, so after a stop it exceeds the sum of the four
        ' counters listed under it.
        WriteRow(strCurrentLine)

        'ставим курсор
        Cursor.Current = Cursors.Default
        'обнуляем ProgressBar
        ProgressBar1.Value = 0
        'принудительная очистка памяти
        GC.Collect()
        GC.WaitForPendingFinalizers()
        'перезагружаем GridPrintDoc
        FillGrid()

        'сообщение об окончании операции
        MsgBox("Операция выполнена." + vbNewLine + strCurrentLine _
                , MsgBoxStyle.Information, Text)

    End Sub


    ''' <summary>
    ''' Writes a copy of one document into sPathToFolder according to its storage type: 1 copies the
    ''' file at sPath, 2 takes the PIC bytes and NAME_FILE from the database, 3 downloads sPath as a
    ''' URL. Returns True on success; on failure Msg explains why. For type 2, sPath is overwritten
    ''' with the written file's full path, which is how BtnView_Click learns what to open. In this
    ''' form it is called only from BtnView_Click, with type "2".
    ''' </summary>
    Private Function FileSave(ByVal TypeSave As String, ByRef sPath As String, ByRef Msg As String, ByVal RESIDENT_ID As String, ByVal FILE_ID As String, ByVal sPathToFolder As String) As Boolean
        Dim DS As New DataSet
        Dim res As Short = 0
        Dim sPathToSave As String

        Msg = ""

        ' Ensures a trailing backslash so file names can be appended: "C:\Temp" becomes
        ' "C:\Temp\", while "C:\Temp\" is kept as is.
        If sPathToFolder.Trim.Substring(sPathToFolder.Trim.Length - 1, 1) <> "\" Then
            sPathToSave = sPathToFolder.Trim + "\"
        Else
            sPathToSave = sPathToFolder.Trim
        End If


        Select Case TypeSave
            ' File.Copy is called with overwrite set, so a file of the same name already in the
            ' target folder is replaced.
            Case "1"    'если сохраняется как файл
                'проверяем наличие
                If Not System.IO.File.Exists(sPath) Then
                    Msg = "Файл документа не найден по указанному пути."
                    FileSave = False
                    Exit Function
                End If
                'Сохраняем в указанную папку
                System.IO.File.Copy(sPath, sPathToSave + System.IO.Path.GetFileName(sPath), True)

            Case "2"    'если сохраняется в БД

                'проверяем наличие в БД
                res = GRAFIC_FILES_SELECT_BY_ID(DS, RESIDENT_ID, FILE_ID)
                ' GRAFIC_FILES_SELECT_BY_ID returns 8 when no row matched and 16 when the query
                ' threw; only 0 gets past these checks.
                If res = 8 Then
                    Msg = "Файл документа не найден в базе данных."
                    FileSave = False
                    Exit Function
                End If
                If res = 16 Then
                    Msg = "Ошибка чтения информации из таблицы GRAFIC_FILES."
                    FileSave = False
                    Exit Function
                End If

                ' A matched row can still lack content or a name; both are checked before they are
                ' assigned to the Byte() and String variables below.
                If IsDBNull(DS.Tables(0).Rows(0).Item("PIC")) Then
                    Msg = "Файл документа не найден в базе данных."
                    Return False
                End If
                If IsDBNull(DS.Tables(0).Rows(0).Item("NAME_FILE")) Then
                    Msg = "Имя файла документа не найдено в базе данных."
                    Return False
                End If

                Dim FileName As String = ""
                Dim FileFullName As String = ""
                Dim tmp() As Byte
                Dim FileLength As Long

                tmp = DS.Tables(0).Rows(0).Item("PIC")
                FileLength = tmp.Length
                FileName = DS.Tables(0).Rows(0).Item("NAME_FILE")
                FileFullName = sPathToSave + FileName
                sPath = FileFullName
                ' FileMode.Create truncates an existing file of the same name; the stream is
                ' closed in Finally even when Write fails.
                Dim fsw As New FileStream(FileFullName, FileMode.Create, FileAccess.Write)

                Try
                    fsw.Write(tmp, 0, FileLength)
                Catch ex As IOException
                    Msg = "Ошибка при записи файла на диск: " + ex.Message + vbNewLine + ex.Source.ToString
                    Return False
                Finally
                    fsw.Close()
                End Try

            Case "3"
                'Пытаемся загрузить файл
                Try
                    Dim strFileName() As String
                    Dim strFullNameFileOut As String = ""
                    Using objDownloadFile As New WebClient
                    ' DefaultCredentials sends the current Windows user's credentials to servers
                    ' that ask for authentication.
                    objDownloadFile.Credentials = CredentialCache.DefaultCredentials
                    Dim uriFile As New Uri(sPath)

                    strFileName = uriFile.Segments()
                    ' The local name is the URI's last path segment, so a URL ending in
                    ' /docs/a.pdf is saved as a.pdf in the target folder.
                    strFullNameFileOut = sPathToSave + strFileName(UBound(strFileName))

                    'Проверяем наличие файла на диске
                    If System.IO.File.Exists(strFullNameFileOut) Then System.IO.File.Delete(strFullNameFileOut)

                    objDownloadFile.DownloadFile(New Uri(sPath), strFullNameFileOut)
                    End Using


                Catch ex As Exception
                    Msg = "Не удалось загрузить файл по URL-ссылке: " + vbNewLine + ex.ToString + "."
                    Return False
                End Try

            Case Else
                MsgBox("В списке отсутствует тип сохранения файла на диске - " & TypeSave _
                       , CInt("Сообщение для программистов"), "FileSave")
                Return False
        End Select

        FileSave = True
    End Function

    ''' <summary>
    ''' Loads the GRAFIC_FILES row for one client and document into DS. Returns 0 when a row was
    ''' found, 8 when the result table is empty and 16 on any exception; FileSave turns these codes
    ''' into user messages. DS is cleared first so rows from an earlier call cannot be mistaken for
    ''' this one's.
    ''' </summary>
    Private Function GRAFIC_FILES_SELECT_BY_ID(ByRef DS As DataSet _
                                               , ByVal RESIDENT_ID As String _
                                               , ByVal FILES_ID As String _
                                               ) As Integer
        Try
            Dim GRID_A As New SqlClient.SqlDataAdapter("EXECUTE GRAFIC_FILES_SELECT_BY_ID " _
                    & " @BANK_ID     = @BANK_ID" _
                    & ", @RESIDENT_ID = @RESIDENT_ID" _
                    & ", @FILES_ID    = @FILES_ID" _
                    , gConString)
            GRID_A.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            GRID_A.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID.ToString)
            GRID_A.SelectCommand.Parameters.AddWithValue("@FILES_ID", FILES_ID.ToString)
            DS.Clear()

            GRID_A.SelectCommand.CommandTimeout = gCommandTimeout
            GRID_A.Fill(DS)

            If DS.Tables(0).Rows.Count <= 0 Then
                Return 8
            End If

            Return 0
        Catch ex As Exception
            Return 16
        Finally
            gConString.Close()
        End Try

    End Function

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Any click landing on a data row toggles the mark, whatever column was clicked. Index 3 is
    ''' the fourth column style; styles are added in the result set's column order, so this reaches
    ''' MARK only while three styled columns come before it. Both select buttons use the same fixed
    ''' index.
    ''' </summary>
    Private Sub GridPrintDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridPrintDoc.Click

        Dim nIndex As Integer = 3      'номер столбца с признаком выбора
        Dim p As Point = GridPrintDoc.PointToClient(Control.MousePosition)
        Dim hti As DataGrid.HitTestInfo = GridPrintDoc.HitTest(p)

        If hti.Row >= 0 Then
            GridPrintDoc(hti.Row, nIndex) = Not CBool(GridPrintDoc(hti.Row, nIndex))
        End If

    End Sub

    Private Sub FrmChangeTypeSaveGraficFiles_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If CStr(e.KeyChar) = Chr(13) Then
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Enter moves focus through the filters in a cycle: client, contract, PS, then groups, and
    ''' from groups to the next control in tab order.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbDOGOVOR.Focus()
        End If
    End Sub

    Private Sub cmbResidents_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbResidents.KeyPress
        If CStr(e.KeyChar) = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Keeps the whole current row highlighted; the Paint handler repeats this so the highlight
    ''' survives redraws.
    ''' </summary>
    Private Sub GridPrintDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridPrintDoc.CurrentCellChanged
        If GridPrintDoc.CurrentRowIndex >= 0 Then
            GridPrintDoc.Select(GridPrintDoc.CurrentRowIndex)
        End If
    End Sub

    Private Sub FrmChangeTypeSaveGraficFiles_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

    End Sub

    Private Sub GridPrintDoc_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GridPrintDoc.Paint
        If GridPrintDoc.CurrentRowIndex >= 0 Then
            GridPrintDoc.Select(GridPrintDoc.CurrentRowIndex)
        End If
    End Sub

    ''' <summary>
    ''' Sets MARK on every row, removing row highlights as it goes, then makes the first row current
    ''' and highlighted again. The loop bound comes from Count of the last FillGrid.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Dim nIndex As Integer = 3      'номер столбца с признаком выбора
        Dim i As Integer

        Cursor.Current = Cursors.WaitCursor

        'проходим по всем строкам GridPrintDoc
        For i = 0 To CInt(Count - 1)
            'делаем их помеченными
            GridPrintDoc.Item(i, nIndex) = True
            GridPrintDoc.UnSelect(i)
        Next

        If Count > 0 Then
            GridPrintDoc.CurrentRowIndex = 0
            GridPrintDoc.Select(0)
        End If

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Mirror of btnSelectAll_Click that clears MARK instead of setting it.
    ''' </summary>
    Private Sub btnUnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click
        Dim nIndex As Integer = 3      'номер столбца с признаком выбора
        Dim i As Integer

        Cursor.Current = Cursors.WaitCursor

        'проходим по всем строкам GridPrintDoc
        For i = 0 To CInt(Count - 1)
            'снимаем с них пометку
            GridPrintDoc.Item(i, nIndex) = False
            GridPrintDoc.UnSelect(i)
        Next

        If Count > 0 Then
            GridPrintDoc.CurrentRowIndex = 0
            GridPrintDoc.Select(0)
        End If

        Cursor.Current = Cursors.Default
    End Sub


    Private Sub cmbGroups_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbGroups.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGroups.SelectedIndexChanged
        FillResidents()
    End Sub

    ''' <summary>
    ''' Reloads the client list for the chosen group, passing -1 when "&lt; все &gt;" is selected.
    ''' If Read_Residents returns non-zero the list is emptied, "&lt; все &gt;" included, which
    ''' leaves the text blank so Check refuses the filter; otherwise item 0 is selected, which fires
    ''' cmbResidents_SelectedIndexChanged and resets the contracts.
    ''' </summary>
    Private Sub FillResidents()

        Dim GROUP_ID As Integer = -1

        'читаем клиентов для данной группы
        If cmbGroups.SelectedIndex > 0 Then
            GROUP_ID = CInt(DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID"))
        End If


        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()

        If Read_Residents(cmbResidents, DS_Residents, True, GROUP_ID) <> 0 Then
            cmbResidents.Items.Clear()
            btnFindResident.Enabled = False
            Exit Sub
        Else
            cmbResidents.SelectedIndex = 0
            btnFindResident.Enabled = True
        End If

    End Sub


    Private Sub btnFindG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindG.Click
        FindInCmb(cmbGroups, False, False, "", Nothing)
    End Sub


    Private Sub cmbPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbGroups.Focus()
        End If
    End Sub

    ''' <summary>
    ''' When a PS is picked while the contract is still "&lt; все &gt;", the owning contract is
    ''' looked up and selected. Selecting it fires cmbDOGOVOR_SelectedIndexChanged, which rebuilds
    ''' cmbPS for that contract and resets it to item 0, so the saved text is written back to
    ''' restore the user's choice; the contract is no longer at index 0 then, so this handler does
    ''' not repeat. If no contract row matches, nothing changes.
    ''' </summary>
    Private Sub cmbPS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPS.SelectedIndexChanged
        If cmbPS.SelectedIndex > 0 And cmbDOGOVOR.SelectedIndex = 0 Then
            Dim old_text As String = cmbPS.Text.Trim
            Dim DOG_ID As String = Read_DOG_ID_by_PS_ID(CInt(DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1).Item("RESIDENT_ID")), CInt(DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1).Item("PS_ID")))
            For j As Integer = 0 To DS_DOGOVOR.Tables(0).Rows.Count - 1
                If DS_DOGOVOR.Tables(0).Rows(j).Item("DOG_ID") = DOG_ID Then
                    'выделяем данный договор
                    cmbDOGOVOR.SelectedIndex = j + 1
                    'восстанавливаем PS_ID
                    cmbPS.Text = old_text
                    Exit Sub
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Reloads contracts for the chosen client; a non-positive RESIDENT_ID or a non-zero read
    ''' result empties the list. Setting the contract index to 0 fires
    ''' cmbDOGOVOR_SelectedIndexChanged, which rebuilds the PS list. The contract search button is
    ''' enabled only when the list holds more than the "&lt; все &gt;" item.
    ''' </summary>
    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged
        If cmbResidents.SelectedIndex > 0 Then

            cmbDOGOVOR.Items.Clear()
            cmbDOGOVOR.Items.Add("< все >")
            cmbDOGOVOR.SelectedIndex = 0

            Dim res As Integer
            If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) > 0 Then
                res = Read_DOGOVORS_BY_RESIDENT_ID_AND_VID_KONTR(cmbDOGOVOR, DS_DOGOVOR, CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")), "")
            Else
                cmbDOGOVOR.Items.Clear()
                Exit Sub
            End If

            If res = 0 Then
                cmbDOGOVOR.SelectedIndex = 0
            Else
                cmbDOGOVOR.Items.Clear()
            End If
        Else
            cmbDOGOVOR.Items.Clear()
            cmbDOGOVOR.Items.Add("< все >")
            cmbDOGOVOR.SelectedIndex = 0
        End If

        If cmbDOGOVOR.Items.Count > 1 Then
            btnFindDogovor.Enabled = True
        Else
            btnFindDogovor.Enabled = False
        End If
    End Sub


    Private Sub cmbDOGOVOR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDOGOVOR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbPS.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds the PS list: by contract when one is chosen, otherwise by client with an empty
    ''' filter argument; with client "&lt; все &gt;" only the "&lt; все &gt;" item remains.
    ''' Non-positive IDs or a non-zero read result empty the list. The PS search button follows the
    ''' same more-than-one-item rule as the contract button.
    ''' </summary>
    Private Sub cmbDOGOVOR_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDOGOVOR.SelectedIndexChanged
        If cmbResidents.SelectedIndex > 0 Then
            Dim res As Integer

            If cmbDOGOVOR.SelectedIndex > 0 Then
                cmbPS.Items.Clear()
                cmbPS.Items.Add("< все >")
                cmbPS.SelectedIndex = 0


                If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) > 0 And CInt(DS_DOGOVOR.Tables(0).Rows(cmbDOGOVOR.SelectedIndex - 1).Item("DOG_ID")) > 0 Then
                    res = Read_PS_BY_DOG_ID(cmbPS, DS_PS, CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")), CInt(DS_DOGOVOR.Tables(0).Rows(cmbDOGOVOR.SelectedIndex - 1).Item("DOG_ID")))
                Else
                    cmbPS.Items.Clear()
                    Exit Sub
                End If

                If res = 0 Then
                    cmbPS.SelectedIndex = 0
                Else
                    cmbPS.Items.Clear()
                End If
            Else
                cmbPS.Items.Clear()
                cmbPS.Items.Add("< все >")
                cmbPS.SelectedIndex = 0


                If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) > 0 Then
                    res = Read_PS_BY_RESIDENT_ID_AND_VID_KONTR(cmbPS, DS_PS, CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")), "")
                Else
                    cmbPS.Items.Clear()
                    Exit Sub
                End If

                If res = 0 Then
                    cmbPS.SelectedIndex = 0
                Else
                    cmbPS.Items.Clear()
                End If

            End If
        Else    'все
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

    Private Sub btnFindDogovor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindDogovor.Click
        FindInCmb(cmbDOGOVOR, False, False, "", Nothing)
    End Sub

    Private Sub btnFindPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPS.Click
        FindInCmb(cmbPS, False, False, "", Nothing)
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        ' Only the client search passes True flags and the "RESIDENT" key; the group, contract and
        ' PS searches pass False flags and an empty key.
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub


    ''' <summary>
    ''' Creates the protocol folder if needed and opens a new file whose name holds the current date
    ''' and time to the second, so runs started in different seconds get separate files. AutoFlush
    ''' pushes every write to disk at once, so the file is complete up to the last written row even
    ''' if the run fails later. The header's column widths match the row layout built in
    ''' MakeChangeTypeSave.
    ''' </summary>
    Private Sub StartWriteProtokol()                 'создает файл протокола
        Try
            If Not System.IO.Directory.Exists(gPathProtokol.Trim) Then
                System.IO.Directory.CreateDirectory(gPathProtokol.Trim)
            End If

            strProtokolFileName = gPathProtokol.Trim + "\" _
                + "Протокол_изменения_способа_хранения_ЭКД_" + Format(Now, "yyyyMMdd_HHmmss") + ".txt"

            ' Encoding.Default uses the system's current ANSI code page for the Cyrillic text.
            sw = New StreamWriter(strProtokolFileName, False, System.Text.Encoding.Default)
            sw.AutoFlush = True

            WriteRow("==============================================================================================================================")
            WriteRow("Протокол массового изменения способа хранения электронных копий документов")
            WriteRow("==============================================================================================================================")
            WriteEnter()
            WriteRow("Файл протокола        : " + strProtokolFileName)
            WriteRow("Дата и время операции : " + Format(Date.Now, "dd.MM.yyyy HH:mm:ss"))
            WriteEnter()
            WriteRow("==============================================================================================================================")
            WriteRow("|  Номер  |              Клиент Банка              |     Наименование     |    Результат   | Ссылка на файл документа")
            WriteRow("|   п/п   |                                        |      документа       |    операции    |")
            WriteRow("==============================================================================================================================")
        Catch ex As Exception
            MsgError("Ошибка при формировании протокола массового изменения способа хранения электронных копий документов: " + ex.Message.ToString, "Сообщение об ошибке")
            ' On failure the writer is closed if it exists and set to Nothing, which is the signal
            ' btnPrint_Click checks before starting the run.
            CloseProtokol()
            sw = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Protocol writer shared by the helpers below; it is Nothing before the first run and after a
    ''' failed open, and the helpers expect it to be open.
    ''' </summary>
    Dim sw As StreamWriter

    Private Sub WriteString(ByVal str As String)
        sw.Write(str)
    End Sub

    Private Sub WriteRow(ByVal str As String)
        sw.Write(str + vbNewLine)
    End Sub

    Private Sub WriteLine()
        sw.Write("------------------------------------------------------------------------------------" + vbNewLine)
    End Sub

    Private Sub WriteEnter()
        sw.Write(vbNewLine)
    End Sub

    Private Sub WriteEnter2()
        sw.Write(vbNewLine + vbNewLine)
    End Sub


    Private Sub WriteTab()
        sw.Write(ControlChars.Tab)
    End Sub

    ''' <summary>
    ''' Exceptions are swallowed, so closing also works when sw was never created.
    ''' </summary>
    Private Sub CloseProtokol()
        Try
            sw.Close()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Opens the current row's document with ShowByViewerFromReestr. Types 1 and 3 pass PATH
    ''' directly, with the last argument False and True respectively; type 2 first writes the
    ''' database copy into gPathTemp through FileSave and opens that file, showing FileSave's
    ''' message on failure. Any other type does nothing.
    ''' </summary>
    Private Sub BtnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnView.Click

        Dim sSAVE_PATH As String = ""
        Dim sTYPE_SAVE As String = ""
        Dim sRESIDENT_ID As String = ""
        Dim sFILES_ID As String = ""

        sTYPE_SAVE = GridPrintDoc.Item(GridPrintDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "TYPE_SAVE")).ToString

        'Ссылка на файл ЭКД
        If IsDBNull(GridPrintDoc.Item(GridPrintDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PATH"))) Then
            sSAVE_PATH = ""
        Else
            sSAVE_PATH = GridPrintDoc.Item(GridPrintDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PATH")).ToString.Trim
        End If

        Select Case sTYPE_SAVE
            Case "1"            'если файл хранится в виде обычного файла
                ShowByViewerFromReestr(sSAVE_PATH, Me.Handle, False)

            Case "2"            'если файл хранится в БД
                'загружаем в папку TEMP и читаем
                Dim sFileNameOut As String = ""
                Dim sMsg As String = ""
                sSAVE_PATH = gPathTemp
                sRESIDENT_ID = GridPrintDoc.Item(GridPrintDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "RESIDENT_ID")).ToString
                sFILES_ID = GridPrintDoc.Item(GridPrintDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILES_ID")).ToString

                'в папку TEMP сохраняем файл
                If FileSave(sTYPE_SAVE, sFileNameOut, sMsg _
                            , sRESIDENT_ID _
                            , sFILES_ID _
                            , sSAVE_PATH) Then
                    sSAVE_PATH = sFileNameOut
                    ShowByViewerFromReestr(sSAVE_PATH, Me.Handle, False)

                Else
                    Message.Error(sMsg, "")
                    Exit Sub
                End If

            Case "3"            'если файл хранится в виде ссылки
                ShowByViewerFromReestr(sSAVE_PATH, Me.Handle, True)

            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' Opens the protocol of the latest run; the button is enabled only after btnPrint_Click has
    ''' completed once.
    ''' </summary>
    Private Sub BtnViewProtocol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnViewProtocol.Click
        Shell("notepad.exe " & strProtokolFileName, AppWinStyle.NormalNoFocus)
    End Sub
End Class
