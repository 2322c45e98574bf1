' Lets the user review and edit the per-message records of one archive file, whose id arrives in
' the shared saveFILE_ID before the form loads. Load reads the archive header first, then FillGrid
' loads the messages into the form-level DataSet, applies the status filter and rebuilds the grid
' style. Each change of the current cell calls FillFieldsCurEM, which fills the edit fields and
' writes any stored receipt to a temp file. SaveEM, SetStatusForAllEM and DeleteReplyFromDB call
' stored procedures and check the returned code; on success they reload the grid on the same
' NPP_ID. Column lookups go through GetColNumberByName, so the styles built in FillGrid and
' tsColumnsCount must stay in step.
#Region "Imports"
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports Microsoft.VisualBasic
Imports BCCAS
Imports System.IO
#End Region

Public Class Frm4512U_ECKR_JOURNAL_DETAILS
    Inherits System.Windows.Forms.Form
    Public Shared saveFILE_ID As String
    ''' <summary>
    ''' Set to True after any successful save, status change or receipt deletion. It is never reset
    ''' in this form, so once the form closes it tells the reader that the database was changed at
    ''' least once.
    ''' </summary>
    Public Shared saveFlag_Update_OK As Boolean

    ''' <summary>
    ''' Grid table style reused across reloads; FillGrid clears and refills its column styles each
    ''' time.
    ''' </summary>
    Dim ts As New DataGridTableStyle
    ''' <summary>
    ''' Number of column styles in ts. GetColNumberByName takes it together with ts to turn a column
    ''' name into a grid column index, so it is reset and counted in the same pass that adds the
    ''' styles.
    ''' </summary>
    Dim tsColumnsCount As Integer = 0

    ''' <summary>
    ''' Rows visible through the current filter (DV.Count), not rows in the DataSet. It drives the
    ''' "n / total" label and decides whether the row-level buttons are enabled.
    ''' </summary>
    Dim GridDocCount As Integer = 0
    ''' <summary>
    ''' Passed to every column style when it is created. MnuColorOff toggles it and rebuilds the
    ''' grid.
    ''' </summary>
    Dim Priz_Color As Boolean = True

    ''' <summary>
    ''' Status filter: 0 shows all, 1 keeps STATUS_CHECK = 0, 2 keeps STATUS_CHECK = 1, 3 keeps a
    ''' null status. The SetFiltrEM_* methods set it and FillGrid applies it as the DataView
    ''' RowFilter.
    ''' </summary>
    Private intFiltr As Integer = 0
    ''' <summary>
    ''' Temp-file copy of the receipt stored for the current row, opened by btnShowReplyInDB; empty
    ''' when the row has none.
    ''' </summary>
    Private strFULLNAME_FILE_FROM_DB_TEMP As String = ""
    ''' <summary>
    ''' File whose bytes and name SaveEM sends as the receipt. FillFieldsCurEM points it at the temp
    ''' copy of the stored receipt, and Check replaces it with the file in tbReplyFile when one is
    ''' given.
    ''' </summary>
    Private strFULLNAME_FILE_FOR_DB As String = ""
    ''' <summary>
    ''' Holds the file's messages, including the REPLY bytes that have no grid column. FillGrid
    ''' refills it; FillFieldsCurEM and CurRowInDS read it. Methods that only run a command declare
    ''' their own local DS, which leaves this one untouched.
    ''' </summary>
    Dim DS As New DataSet


    ''' <summary>
    ''' Set when the mouse is released over a column header; the next Paint consumes it and clears
    ''' it.
    ''' </summary>
    Private FlagForPaint As Boolean = False
    ''' <summary>
    ''' Column index of the clicked header, restored as the current column after the header click.
    ''' </summary>
    Private CurrentColumn As Integer
    ''' <summary>
    ''' NPP_ID of the row shown in the edit fields, or 0 when there is none. It is used to find that
    ''' row again after a header click and after toggling colour.
    ''' </summary>
    Private CurrentNPP_ID As Integer

    ''' <summary>
    ''' The order of steps matters. The header is read first because a missing archive record closes
    ''' and disposes the form. The grid is loaded next, and it fills the edit fields through
    ''' FillFieldsCurEM.
    ''' </summary>
    Private Sub Frm4512_JOURNALD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Removing the empty first page leaves only the message tab and the search tab. The
        ' designer selects that empty page, so the message tab is selected before it goes.
        TabFilter.SelectedTab = TabCurEM
        TabNotVisible.Dispose()

        ' Other code relies on this item order: index 0 is sent/awaiting (null status), 1 is
        ' rejected (status 1) and 2 is accepted (status 0). FillFieldsCurEM, btnSave_Click and the
        ' filters translate between index and status by this order.
        cmbStatus_Check.Items.Clear()
        cmbStatus_Check.Items.Add("Отправлено (ожидает квитанции о принятии/непринятии)")
        cmbStatus_Check.Items.Add("Получена квитанция о непринятии")
        cmbStatus_Check.Items.Add("Получена квитанция о принятии")
        ' No item is selected until a row is shown. btnSave_Click treats -1 like index 0 and saves
        ' a null status.
        cmbStatus_Check.SelectedIndex = -1

        ' The reply buttons start off. TxtReplyFile_TextChanged and LblImageInDB_TextChanged turn
        ' them on when a receipt file exists on disk or in the database.
        btnShowReply.Enabled = False
        btnDelReplyInDB.Enabled = False
        btnShowReplyInDB.Enabled = False

        FillFieldsARJFile()
        ' FillFieldsARJFile disposes the form when the archive record is missing; stopping here
        ' keeps FillGrid from touching disposed controls.
        If Me.IsDisposed Then Exit Sub
        FillGrid(0)
        ' Audit users can still view, search and filter, but cannot save, change statuses or
        ' delete the stored receipt.
        If Current.User.IsAUDIT Then
            btnDelReplyInDB.Enabled = False

            btnSave.Enabled = False

            btnSaveStatusOK.Enabled = False
            btnSaveStatusERROR.Enabled = False
            btnSaveStatusNULL.Enabled = False
        End If
        cmbStatus_Check.Focus()

    End Sub

    ''' <summary>
    ''' Fills the header boxes (number, date, archive name and path) from the first row returned for
    ''' saveFILE_ID. With no row it reports the file as missing, then closes and disposes the form,
    ''' and Load detects this through IsDisposed. It uses a local DataSet, so the grid's data is not
    ''' affected.
    ''' </summary>
    Private Sub FillFieldsARJFile()
        Dim DS As New DataSet
        Dim strREQUEST As String


        Try
            ' ***************************************************************************
            ' ***************************************************************************
            DS.Clear()
            strREQUEST = "EXECUTE U4512_ECKR_SELECT_BY_FILE_ID  " & _
                            "@BANK_ID   = " & gBANK_ID.ToString & ", " & _
                            " @FILE      = @FILE_ID"
            Dim da As New SqlDataAdapter(strREQUEST, gConString)
            ' @FILE_ID in the command text is bound here from saveFILE_ID.
            da.SelectCommand.Parameters.Add(New SqlParameter("@FILE_ID", saveFILE_ID))
            da.SelectCommand.CommandTimeout = gCommandTimeout
            ' Fill opens a closed connection itself and closes it again afterwards, so the Close
            ' in Finally normally finds it already closed.
            da.Fill(DS)
            ' ***************************************************************************

            If DS.Tables(0).Rows.Count > 0 Then

                If IsDBNull(DS.Tables(0).Rows(0).Item("NUM_F")) Then
                    tbNUM_F.Text = ""
                Else
                    tbNUM_F.Text = DS.Tables(0).Rows(0).Item("NUM_F").ToString
                End If

                If IsDBNull(DS.Tables(0).Rows(0).Item("DATE_F")) Then
                    tbDATE_F.Text = ""
                Else
                    ' DATE_F is shown as a two-digit day, two-digit month and four-digit year,
                    ' separated by dots.
                    tbDATE_F.Text = Format(DS.Tables(0).Rows(0).Item("DATE_F"), "dd.MM.yyyy")
                End If

                If IsDBNull(DS.Tables(0).Rows(0).Item("ARJFILENAME")) Then
                    tbFileName.Text = ""
                Else
                    tbFileName.Text = Trim(DS.Tables(0).Rows(0).Item("ARJFILENAME"))
                End If

                If IsDBNull(DS.Tables(0).Rows(0).Item("ARJFILEPATH")) Then
                    tbFilePath.Text = ""
                Else
                    tbFilePath.Text = Trim(DS.Tables(0).Rows(0).Item("ARJFILEPATH"))
                End If

            Else
                MsgError("Архивный файл не найден. Обновите список архивных файлов.", Text)
                Me.Close()
                ' Dispose follows Close so that IsDisposed is True when control returns to Load.
                Me.Dispose(True)
                Exit Sub
            End If


        Catch ex As Exception
            ' A read error is only reported. The form stays open with empty header fields, and
            ' Load goes on to FillGrid.
            MsgError("Ошибка чтения информации из таблицы U4512_ECKR." & vbNewLine & _
                     ex.Message.ToString, Text)
        Finally
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the archive file's messages, rebuilds the grid style and moves the cursor to the row
    ''' whose NPP_ID is pID. Saves, status changes, deletions, filter changes and the colour toggle
    ''' all come through here with the current NPP_ID, so the user stays on the same message. Errors
    ''' are shown with the full exception text.
    ''' </summary>
    Private Sub FillGrid(ByVal pID As Integer)
        Dim DVTab, DV As DataView

        DV = New DataView
        Dim DT As DataTable

        Try
            ' Fields and labels are cleared first, so a failed load leaves no values from the
            ' previous row on screen.
            ClearFieldsCurEM()
            LbCount.Text = ""
            LbNAMER.Text = ""

            GridDocCount = 0
            GridDoc.DataSource = Nothing
            GridDoc.TableStyles.Clear()

            ' *** Выборка 
            Dim da As New SqlDataAdapter("EXECUTE U4512_ECKR_DETAILS_SELECT_BY_FILE_ID " & _
                                    " @BANK_ID = " & CType(Current.Bank.ID, String) & ", " & _
                                    " @FILE_ID = @FILE_ID" _
                                    , gConString)
            da.SelectCommand.Parameters.Add(New SqlParameter("@FILE_ID", saveFILE_ID))

            ' DS.Clear empties the rows but keeps the table, so later fills go into the same
            ' "4512U" table that ts maps to.
            DS.Clear()
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS, "4512U")

            ' The table's DefaultView is reused, so the filter set here stays on it until the next
            ' reload. For example, intFiltr 2 gives "STATUS_CHECK = 1": only rejected messages are
            ' listed, and DV.Count counts only those.
            DVTab = DS.Tables(0).DefaultView
            DV = DVTab
            Select Case intFiltr
                Case 0
                    DV.RowFilter = ""
                Case 1
                    DV.RowFilter = "STATUS_CHECK = 0"
                Case 2
                    DV.RowFilter = "STATUS_CHECK = 1"
                Case 3
                    DV.RowFilter = "STATUS_CHECK Is Null"
            End Select
            GridDoc.Enabled = True

            GridDoc.DataSource = DV
            GridDoc.Refresh()

            tsColumnsCount = 0
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = True
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ' The DataGrid applies a style only when MappingName equals the bound table's name, so
            ' the name is read back from the table rather than typed in.
            ts.MappingName = DV.Table.DataSet.Tables(0).TableName
            ts.RowHeadersVisible = True
            ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke
            ts.PreferredRowHeight = 19

            Dim k As Integer

            ' One style is built per result column that has a case below. Columns without a case,
            ' REPLY among them, get no style and are not shown. Each style receives the
            ' STATUS_CHECK column name, the grid and the colour switch.
            For k = 0 To DS.Tables(0).Columns.Count - 1
                Dim tb = New ClsStyle4512U_JOURNALD
                tb.Style4512U_JOURNALD("STATUS_CHECK", GridDoc, Priz_Color)

                tb.ReadOnly = True
                tb.NullText = ""
                tb.Alignment = HorizontalAlignment.Left

                Select Case DS.Tables(0).Columns(k).ColumnName.Trim
                    ' Zero-width columns stay in the style so that GetColNumberByName can find
                    ' them and GridDoc.Item can read their values, while the user does not see
                    ' them.
                    Case "BANK_ID"
                        tb.HeaderText = ""
                        tb.MappingName = "BANK_ID"
                        tb.Width = 0
                        ts.GridColumnStyles.Add(tb)
                        tsColumnsCount += 1

                    Case "NPP_ID"
                        tb.HeaderText = ""
                        tb.MappingName = "NPP_ID"
                        tb.Width = 0
                        ts.GridColumnStyles.Add(tb)
                        tsColumnsCount += 1

                    Case "RESIDENT_ID"
                        tb.HeaderText = ""
                        tb.MappingName = "RESIDENT_ID"
                        tb.Width = 0
                        ts.GridColumnStyles.Add(tb)
                        tsColumnsCount += 1

                    Case "PS_ID"
                        tb.HeaderText = ""
                        tb.MappingName = "PS_ID"
                        tb.Width = 0
                        ts.GridColumnStyles.Add(tb)
                        tsColumnsCount += 1

                    Case "N_PC"
                        tb.HeaderText = "Номер" & vbNewLine & "УК"
                        tb.MappingName = "N_PC"
                        tb.Width = 140
                        tb.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(tb)
                        tsColumnsCount += 1

                    Case "NAMER"
                        tb.HeaderText = "Наименование" & vbNewLine & "Клиента Банка"
                        tb.MappingName = "NAMER"
                        tb.Width = 320
                        tb.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(tb)
                        tsColumnsCount += 1

                    Case "ND"
                        tb.HeaderText = "Имя" & vbNewLine & _
                                        "файла" & vbNewLine & _
                                        "ЭККР"
                        tb.MappingName = "ND"
                        tb.Width = 370
                        tb.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(tb)
                        tsColumnsCount += 1

                    ' The raw status stays hidden; the user sees STATUS_CHECK_DESCR, while the
                    ' code reads STATUS_CHECK itself.
                    Case "STATUS_CHECK"
                        tb.HeaderText = ""
                        tb.MappingName = "STATUS_CHECK"
                        tb.Width = 0
                        tb.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(tb)
                        tsColumnsCount += 1

                    Case "STATUS_CHECK_DESCR"
                        tb.HeaderText = "Статус" & vbNewLine & _
                                        "ЭККР"
                        tb.MappingName = "STATUS_CHECK_DESCR"
                        tb.Width = 300
                        ts.GridColumnStyles.Add(tb)
                        tsColumnsCount += 1

                    Case "PRIM"
                        tb.HeaderText = "Примечание"
                        tb.MappingName = "PRIM"
                        tb.Width = 100
                        ts.GridColumnStyles.Add(tb)
                        tsColumnsCount += 1

                    Case "DKOR"
                        tb.HeaderText = "Дата" & vbNewLine & _
                                        "корректировки"
                        tb.MappingName = "DKOR"
                        tb.Width = 100
                        tb.Alignment = HorizontalAlignment.Center
                        tb.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(tb)
                        tsColumnsCount += 1

                    Case "UID_NAME"
                        tb.HeaderText = "Пользователь," & vbNewLine & _
                                        "выполнявший" & vbNewLine & _
                                        "корректировку"
                        tb.MappingName = "UID_NAME"
                        tb.Width = 120
                        tb.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(tb)
                        tsColumnsCount += 1
                    Case "REPLY_FILENAME"
                        tb.HeaderText = "Имя" & vbNewLine & _
                                        "файла" & vbNewLine & _
                                        "квитанции"
                        tb.MappingName = "REPLY_FILENAME"
                        tb.Width = 370
                        tb.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(tb)
                        tsColumnsCount += 1
                    Case "D_REPLY"
                        tb.HeaderText = "Дата" & vbNewLine & _
                                        "формирования" & vbNewLine & _
                                        "квитанции"
                        tb.MappingName = "D_REPLY"
                        tb.Width = 110
                        tb.Alignment = HorizontalAlignment.Center
                        tb.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(tb)
                        tsColumnsCount += 1

                    Case "D_EC"
                        tb.HeaderText = "Дата" & vbNewLine & _
                                        "и время" & vbNewLine & _
                                        "формирования ЭККР"
                        tb.MappingName = "D_EC"
                        tb.Width = 110
                        tb.Alignment = HorizontalAlignment.Center
                        ' Only D_EC shows the time as well; the other date columns show the date
                        ' alone.
                        tb.Format = "dd.MM.yyyy HH:mm:ss"
                        ts.GridColumnStyles.Add(tb)
                        tsColumnsCount += 1
                    Case "SIZE_EC"
                        tb.HeaderText = "Размер" & vbNewLine & _
                                        "в байтах" & vbNewLine & _
                                        "ЭККР"
                        tb.MappingName = "SIZE_EC"
                        tb.Width = 150
                        tb.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(tb)
                        tsColumnsCount += 1

                    Case "OPER"
                        tb.HeaderText = "Идентификатор" & vbNewLine & _
                                        "оператора"
                        tb.MappingName = "OPER"
                        tb.Width = 150
                        tb.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(tb)
                        tsColumnsCount += 1

                    Case "TEL_OPER"
                        tb.HeaderText = "Телефон" & vbNewLine & _
                                        "оператора"
                        tb.MappingName = "TEL_OPER"
                        tb.Width = 150
                        tb.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(tb)
                        tsColumnsCount += 1

                End Select

            Next

            GridDoc.TableStyles.Clear()
            ' The style is attached only after all its columns are in place.
            GridDoc.TableStyles.Add(ts)
            GridDoc.Refresh()

            ' Counted after filtering: with 40 messages and filter 1 matching 12 of them,
            ' GridDocCount is 12.
            GridDocCount = DV.Count

            ' Shows position over total. With CurrentRowIndex 2 and 12 rows this gives "3 / 12";
            ' an empty view gives "0 / 0".
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " _
                           & GridDocCount.ToString

            LbNAMER.Text = ""
            ' The NAMER index is looked up by name because hidden columns come before it in the
            ' style.
            If GridDocCount > 0 Then LbNAMER.Text = IIf(GridDocCount = 0, "", _
                                        GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NAMER")).ToString.Trim)

            ' The cursor is placed before the edit fields are filled, so the fields match the
            ' final row.
            PositionInGrid(Me.Name, 0, GridDoc, GridDocCount, ts, tsColumnsCount, "NPP_ID", pID)

            FillFieldsCurEM()

            ' Row-level commands are enabled only when the filtered view has rows; the audit check
            ' below then overrides this for audit users.
            If GridDocCount > 0 Then
                btnSave.Enabled = True
                btnFindUp.Enabled = True
                btnFindDown.Enabled = True

                btnSaveStatusOK.Enabled = True
                btnSaveStatusERROR.Enabled = True
                btnSaveStatusNULL.Enabled = True

            Else

                btnSave.Enabled = False
                btnFindUp.Enabled = False
                btnFindDown.Enabled = False

                btnSaveStatusOK.Enabled = False
                btnSaveStatusERROR.Enabled = False
                btnSaveStatusNULL.Enabled = False
            End If

            If Current.User.IsAUDIT Then
                btnDelReplyInDB.Enabled = False
                btnSave.Enabled = False

                btnSaveStatusOK.Enabled = False
                btnSaveStatusERROR.Enabled = False
                btnSaveStatusNULL.Enabled = False
            End If

        Catch ex As Exception
            MsgError("Ошибка при отборе ЭККР, включённых в запрос в ФТС России." & vbNewLine _
                      & ex.ToString, Text)
        Finally
            gConString.Close()
        End Try
    End Sub     ' *** FillGrid 

    ''' <summary>
    ''' Runs once after a header click and then clears FlagForPaint, so later repaints leave the
    ''' cursor alone. It moves the cursor to the row whose NPP_ID is CurrentNPP_ID and restores the
    ''' clicked column. For example, with NPP_ID 42 remembered and header 5 clicked, the cursor ends
    ''' on NPP_ID 42 in column 5.
    ''' </summary>
    Private Sub GridDoc_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GridDoc.Paint
        If FlagForPaint Then
            ' A CurrentNPP_ID of 0 means no row was shown, so only the column is restored.
            If CurrentNPP_ID > 0 Then
                PositionInGrid(Me.Name, 0, GridDoc, GridDocCount, ts, tsColumnsCount, "NPP_ID", CurrentNPP_ID)
            End If
            GridDoc.CurrentCell = New DataGridCell(GridDoc.CurrentRowIndex, CurrentColumn)
            FlagForPaint = False
        End If
    End Sub

    ''' <summary>
    ''' Runs on every cursor move. It updates the counter and the client name, then refills the edit
    ''' fields for the new row.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " _
                     & GridDocCount.ToString

        LbNAMER.Text = ""
        If GridDocCount > 0 Then LbNAMER.Text = IIf(GridDocCount = 0, "", _
                            GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NAMER")).ToString.Trim)

        FillFieldsCurEM()
    End Sub

    ''' <summary>
    ''' Loads the edit fields from the current grid row. If the row has stored receipt bytes, it
    ''' writes them to a temp file whose path becomes both the viewer path and the upload path. The
    ''' label text set here turns the stored-receipt buttons on or off through
    ''' LblImageInDB_TextChanged. With no current row it only clears the fields.
    ''' </summary>
    Private Sub FillFieldsCurEM()
        ' *** Заполнение полей текущего ЭККР
        CurrentNPP_ID = 0
        strFULLNAME_FILE_FROM_DB_TEMP = ""
        ' The upload path is cleared for each row shown, so a row with no stored receipt sends
        ' none instead of the receipt of the row shown before it.
        strFULLNAME_FILE_FOR_DB = ""


        If GridDoc.CurrentRowIndex >= 0 And GridDocCount > 0 Then


            ' Values come through the grid by column name, so they belong to the row as the user
            ' sees it after sorting and filtering.
            CurrentNPP_ID = CType(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")), Integer)

            ' Status is mapped to a combo index: null gives 0, "0" gives 2 and "1" gives 1. Any
            ' other value keeps the previous selection.
            If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK"))) Then
                cmbStatus_Check.SelectedIndex = 0
            Else
                Select Case GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString
                    Case "0"
                        cmbStatus_Check.SelectedIndex = 2
                    Case "1"
                        cmbStatus_Check.SelectedIndex = 1
                End Select
            End If


            tbPrim.Text = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PRIM")).ToString


            If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "D_REPLY"))) Then
                tbD_REPLY.Text = ""
            Else
                ' The date goes into the box in day.month.year form; SaveEM parses that text back
                ' with Convert_DDdotMMdotYYYY_To_Date.
                tbD_REPLY.Text = Format(CDate(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "D_REPLY"))), "dd.MM.yyyy")
            End If


            If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PRIM"))) Then
                tbPrim.Text = ""
            Else
                tbPrim.Text = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PRIM")).ToString
            End If


            ' *** проверка наличия файла квитанции из ФНС в БД 
            If IsDBNull(DS.Tables(0).Rows(CurRowInDS(CType(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")), Integer)))("REPLY")) Then
                LblImageInDB.Text = ""
            Else
                LblImageInDB.Text = "В базе данных есть файл с квитанцией из ФНС: "
                If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME"))) Then
                    LblImageInDB.Text += "<без имени>.txt"
                Else
                    LblImageInDB.Text += GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME")).ToString
                End If
            End If

            ' REPLY has no grid column, so its row is found in DS by NPP_ID through CurRowInDS.
            ' Sorting and filtering in the DataView mean a grid row number cannot be used as a
            ' DataSet row number.
            If Not IsDBNull(DS.Tables(0).Rows(CurRowInDS(CType(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")), Integer)))("REPLY")) Then
                Dim lInteger As Long
                Dim lPtek As String = ""
                Dim bb() As Byte
                bb = DS.Tables(0).Rows(CurRowInDS(CType(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")), Integer)))("REPLY")
                ' Length gives the byte count, so a 100-byte array gives 100.
                lInteger = bb.Length ' ' ' количество элементов массива 
                ' The temp file is created from the stored receipt name, and the returned path is
                ' where the bytes are written.
                lPtek = SpecialDirectory.CreateTempFile(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME")).ToString)
                ' An empty path from CreateTempFile skips the write and leaves the upload path
                ' empty.
                If lPtek.Length <> 0 Then

                    Dim ff As New FileStream(lPtek, FileMode.OpenOrCreate, FileAccess.Write)
                    Try
                        ' All bytes are written in one call. On an IOException the error is shown
                        ' and the method leaves with both paths still empty, so this row offers
                        ' neither viewing nor re-upload.
                        ff.Write(bb, 0, lInteger)
                    Catch ee As IOException
                        MsgError("Ошибка при записи файла на диск. " & vbNewLine & _
                                 ee.Message & vbNewLine & ee.Source.ToString(), "Сообщение об ошибке")
                        Exit Sub
                    Finally
                        ff.Close()
                    End Try

                    ' From here on, saving this row without choosing a new file sends the stored
                    ' receipt back unchanged.
                    strFULLNAME_FILE_FROM_DB_TEMP = lPtek
                    strFULLNAME_FILE_FOR_DB = lPtek


                End If

            End If

        Else

            ClearFieldsCurEM()

        End If

    End Sub

    ''' <summary>
    ''' Linear search of DS for the row with the given NPP_ID, returning its index; NPP_ID 17 in the
    ''' fourth row gives 3. When nothing matches, the function returns its default value 0.
    ''' </summary>
    Private Function CurRowInDS(ByVal NPP_ID As Integer) As Integer
        ' по NPP_ID найти номер строки в DataSet DS, а не в гриде
        Dim i As Integer

        For i = 0 To DS.Tables(0).Rows.Count - 1
            If DS.Tables(0).Rows(i).Item("NPP_ID") = NPP_ID Then
                CurRowInDS = i
                Exit For
            End If
        Next

    End Function

    ''' <summary>
    ''' Blanks the edit fields. Clearing LblImageInDB also turns off the stored-receipt buttons
    ''' through its TextChanged handler.
    ''' </summary>
    Private Sub ClearFieldsCurEM()
        ' *** Очистка полей текущего ЭККР
        cmbStatus_Check.SelectedIndex = -1
        tbPrim.Text = ""
        tbD_REPLY.Text = ""
        tbReplyFile.Text = ""
        LblImageInDB.Text = ""

    End Sub

    ''' <summary>
    ''' Pre-save check of the receipt file. An empty box passes and keeps the upload path set by
    ''' FillFieldsCurEM. A path that exists becomes the upload path. A missing file fails with a
    ''' message and puts focus on the browse button.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False

        ' *** 
        If tbReplyFile.Text.Trim.Length > 0 Then
            If Not File.Exists(tbReplyFile.Text.Trim) Then
                Beep()
                MsgBox("Указанный файл с квитанцией из ФНС не найден.", MsgBoxStyle.Exclamation, Text)
                BtnFolderBrowser.Focus()
                Exit Function
            End If
            strFULLNAME_FILE_FOR_DB = tbReplyFile.Text.Trim

        End If


        Check = True
    End Function

    ''' <summary>
    ''' Turns the combo choice into the status text SaveEM expects: index 1 gives "1", index 2 gives
    ''' "0", and index 0 or no choice gives "NULL".
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim pSTATUS_CHECK As String = "NULL"
        Select Case cmbStatus_Check.SelectedIndex
            Case 1
                pSTATUS_CHECK = "1"
            Case 2
                pSTATUS_CHECK = "0"
        End Select

        SaveEM(pSTATUS_CHECK)
    End Sub

    ''' <summary>
    ''' Asks for confirmation first because the status is set on every message of the file, not just
    ''' the current one; "1" marks all of them rejected.
    ''' </summary>
    Private Sub btnbtnSaveStatusERROR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveStatusERROR.Click

        If Message.Question("Вы действительно хотите установить всем ЭККР статус НЕ ПРИНЯТО ?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            SetStatusForAllEM("1")
        End If

    End Sub

    ''' <summary>
    ''' Opens a file dialog filtered on the current message's ND value, minus its first character
    ''' and extension, in TXT, RTF or XML form. For example, ND "ABC123.xml" gives "*BC123", which
    ''' matches both "FBC123.xml" and "EBC123.xml". A chosen file goes into tbReplyFile, and its
    ''' first letter sets the status.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim pSTR_FILTER As String = ""
        Dim t As String
        Dim PATTERN1 As String = ""
        Dim PATTERN2 As String = ""


        If GridDoc.CurrentRowIndex >= 0 Then
            t = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "ND")).ToString
            ' Takes the characters from index 1 up to just before the first dot, so ND needs a dot
            ' after its first character.
            PATTERN1 = "*" & t.Substring(1, t.IndexOf(".") - 1)
            PATTERN2 = "*" & t.Substring(1, t.IndexOf(".") - 1)
            ' In each filter pair, the text before "|" is the shown description and the text after
            ' it holds the patterns; "All files" is offered as the second choice.
            pSTR_FILTER = "Text Format (" & PATTERN1 & ".TXT;" & PATTERN1 & ".RTF;" & PATTERN1 & ".XML;" & _
                                            PATTERN2 & ".TXT;" & PATTERN2 & ".RTF;" & PATTERN2 & ".XML)|" & _
                                            PATTERN1 & ".TXT;" & PATTERN1 & ".RTF;" & PATTERN1 & ".XML;" & _
                                            PATTERN2 & ".TXT;" & PATTERN2 & ".RTF;" & PATTERN2 & ".XML|All files (*.*)|*.*"
        Else
            pSTR_FILTER = "Text Format (*.TXT;*.RTF;*.XML)|*.TXT;*.RTF;*.XML|All files (*.*)|*.*"
        End If

        OpenFileDialog1.Title = "Выбор файла с квитанцией из ФНС России "
        OpenFileDialog1.Filter = pSTR_FILTER

        ' *** настройка каталога
        If gPathToECK4512U_KVIT.ToString.Trim.Length > 0 AndAlso Directory.Exists(gPathToECK4512U_KVIT.ToString) Then
            OpenFileDialog1.InitialDirectory = gPathToECK4512U_KVIT.ToString
        End If

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If OpenFileDialog1.FileName.Trim.Length > 0 Then
                tbReplyFile.Text = OpenFileDialog1.FileName.Trim
                AutoFillStatusEM()
            End If
        End If

        OpenFileDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Sets the status from the first letter of the chosen file name: "F" selects accepted, "E"
    ''' selects rejected, and any other letter clears the choice. For example, "C:\in\FBC123.xml"
    ''' gives "F", which selects index 2. The path must be at least two characters long. Items are
    ''' found by exact text, so these strings must match the ones added in Load.
    ''' </summary>
    Private Sub AutoFillStatusEM()
        If tbReplyFile.Text.Trim.Length > 1 Then

            Select Case Path.GetFileName(tbReplyFile.Text.Trim).Substring(0, 1)
                Case "F"
                    cmbStatus_Check.SelectedIndex = cmbStatus_Check.FindStringExact("Получена квитанция о принятии")
                Case "E"
                    cmbStatus_Check.SelectedIndex = cmbStatus_Check.FindStringExact("Получена квитанция о непринятии")
                Case Else
                    cmbStatus_Check.SelectedIndex = -1
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The show-file button follows the box, staying on only while the text names an existing file;
    ''' this is checked on every change.
    ''' </summary>
    Private Sub TxtReplyFile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbReplyFile.TextChanged

        btnShowReply.Enabled = False
        If tbReplyFile.Text.Trim.Length > 0 Then
            If File.Exists(tbReplyFile.Text.Trim) Then
                btnShowReply.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the temp copy of the stored receipt. Nothing happens when the row has no stored
    ''' receipt or writing the copy failed.
    ''' </summary>
    Private Sub btnShowReplyInDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReplyInDB.Click

        ' *** проверим наличие файла с квитанцией на диске ПК
        If strFULLNAME_FILE_FROM_DB_TEMP.Trim.Length > 0 Then
            ShowByViewerFromReestr(strFULLNAME_FILE_FROM_DB_TEMP.Trim, Me.Handle, False)
        End If

    End Sub

    Private Sub btnSaveStatusOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveStatusOK.Click

        If Message.Question("Вы действительно хотите установить всем ЭККР статус ПРИНЯТО ?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            SetStatusForAllEM("0")
        End If

    End Sub

    ''' <summary>
    ''' "NULL" returns every message of the file to sent/awaiting after confirmation.
    ''' </summary>
    Private Sub btnSaveStatusNULL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveStatusNULL.Click

        If Message.Question("Вы действительно хотите установить всем ЭККР статус ОТПРАВЛЕНО ?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            SetStatusForAllEM("NULL")
        End If

    End Sub

    ''' <summary>
    ''' Searching needs a current row and non-empty text; True searches downward, and btnFindUp
    ''' passes False for upward.
    ''' </summary>
    Private Sub btnFindDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindDown.Click
        If GridDoc.CurrentRowIndex >= 0 Then
            If tbFindText.Text.Trim.Length = 0 Then
                MsgBox("Контекст поиска не указан.", MsgBoxStyle.Information, "Поиск УК в списке")
                tbFindText.Focus()
                Exit Sub
            End If
            MakeFind(True)
        End If
    End Sub

    Private Sub btnFindUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindUp.Click
        If GridDoc.CurrentRowIndex >= 0 Then
            If tbFindText.Text.Trim.Length = 0 Then
                MsgBox("Контекст поиска не указан.", MsgBoxStyle.Information, "Поиск УК в списке")
                tbFindText.Focus()
                Exit Sub
            End If
            MakeFind(False)
        End If
    End Sub

    ''' <summary>
    ''' Searches the N_PC column from the current row in the given direction. The cursor is first
    ''' moved to N_PC in the same row, because FindInColNew receives the current column number.
    ''' </summary>
    Private Sub MakeFind(ByVal dirDown As Boolean)
        Dim colstart As Integer = 0

        colstart = GetColNumberByName(ts, tsColumnsCount, "N_PC")

        ' текущий столбец
        If GridDoc.CurrentCell.ColumnNumber <> colstart Then
            GridDoc.CurrentCell = New DataGridCell(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "N_PC"))
        End If

        Dim colnum As Integer = GridDoc.CurrentCell.ColumnNumber

        If Not FindInColNew(colnum, GridDoc, GridDocCount, tbFindText.Text, dirDown, False) Then
            MsgBox("Информация не найдена." & vbNewLine & _
                   "Проверьте контекст поиска.", MsgBoxStyle.Information, "Поиск УК в списке")
            Exit Sub
        End If

    End Sub

    ' *******************************************************************
    Private Sub btnDelReplyInDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelReplyInDB.Click
        If Message.Question("Вы действительно хотите удалить из базы данных файл с квитанцией из ФНС России?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            DeleteReplyFromDB()
        End If

    End Sub

    ''' <summary>
    ''' Calls the procedure that removes the current message's stored receipt. Its result set
    ''' carries RC: 0 success, 10 failure, 15 archive file not found. On success the grid reloads on
    ''' the same message, so the label and the stored-receipt buttons reflect the new state.
    ''' </summary>
    Private Sub DeleteReplyFromDB()
        Dim DS As New DataSet
        Dim strREQUEST As String

        Try

            ' *** Коррекция 
            Dim da As New SqlDataAdapter("EXECUTE U4512_ECKR_DETAILS_DELETE_REPLY @BANK_ID	      = " & CType(Current.Bank.ID, String) & "," & _
                                         " @FILE_ID          = @FILE_ID," & _
                                         " @NPP_ID           = " & GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")).ToString & "," & _
                                         " @UID              = " & Current.User.UID & "," & _
                                         " @RC               = 0" _
                                         , gConString)
            da.SelectCommand.Parameters.Add(New SqlParameter("@FILE_ID", saveFILE_ID))

            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS)
            ' RC is read from the first row of the returned result set.
            Select Case CType((DS.Tables(0).Rows(0).Item("RC")), Integer)
                Case 0
                    saveFlag_Update_OK = True
                    ' The grid is reloaded before the path is cleared. Clearing it stops the next
                    ' save from uploading the deleted file again.
                    FillGrid((GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))))
                    strFULLNAME_FILE_FOR_DB = ""
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, "Удаление из базы данных файла с квитанцией из ФНС России")
                Case 10
                    MsgError("Ошибка при удалении из базы данных файла с квитанцией из ФНС России.", "Удаление из базы данных файла с квитанцией из ФНС России")
                Case 15
                    MsgError("Архивный файл не найден. Обновите список архивных файлов.", "Удаление из базы данных файла с квитанцией из ФНС России")

            End Select

        Catch ex As Exception
            MsgError("Ошибка при удалении из базы данных файла с квитанцией из ФНС России." & vbNewLine & _
                     ex.Message.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try

    End Sub

    Private Sub SaveEM(ByVal pSTATUS_CHECK As String)
        Dim DS As New DataSet
        Dim strREQUEST As String
        Dim RC As Integer

        ' Starts as a one-element array. It is sent only when an upload path is set, and by then
        ' it holds the file's bytes.
        Dim ss() As Byte = New Byte(0) {}
        ' *** Проверки

        If Check() Then

            If strFULLNAME_FILE_FOR_DB.Trim.Length > 0 Then
                Dim ff As New FileStream(strFULLNAME_FILE_FOR_DB.Trim, FileMode.OpenOrCreate, FileAccess.Read)

                ' The array is sized to the file length, so a 2,048-byte file gives indexes 0 to
                ' 2047.
                ss = New Byte(CInt(ff.Length) - 1) {}
                Try
                    ff.Read(ss, 0, CInt(ff.Length))
                Catch ee As IOException
                    ss = Nothing
                    MsgError("Ошибка при чтении файла с квитанцией из ФНС:" & vbNewLine & _
                     strFULLNAME_FILE_FOR_DB.Trim & vbNewLine & _
                     ee.Message & vbNewLine & ee.Source.ToString(), "Чтение файла с квитанцией из ФНС.")
                    ' On a read error nothing is sent and the grid is not reloaded.
                    Exit Sub


                Finally
                    ff.Close()
                End Try
                ' *** 
            End If

            Try

                ' *** Коррекция статуса ЭККР 
                gConString.Open()
                ' A SqlCommand, unlike the adapters' Fill, needs an open connection, so the
                ' connection is opened above and closed in Finally.
                Dim command As New SqlCommand
                command.CommandType = CommandType.StoredProcedure
                command.CommandText = "U4512_ECKR_DETAILS_UPDATE"
                command.Connection = gConString

                ' Output-only Int parameter, read back after ExecuteNonQuery to choose the
                ' outcome.
                command.Parameters.Add(New SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, (CType(10, Byte)), (CType(0, Byte)), "", DataRowVersion.Current, Nothing))
                command.Parameters.Add(New SqlParameter("@BANK_ID", Current.Bank.ID))
                command.Parameters.Add(New SqlParameter("@UID", Current.User.UID))
                command.Parameters.Add(New SqlParameter("@FILE_ID", CType(saveFILE_ID, Integer)))
                command.Parameters.Add(New SqlParameter("@NPP_ID", CType(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")), Integer)))

                ' "NULL" becomes DBNull so the procedure receives a real null; other values are
                ' converted to Integer.
                If pSTATUS_CHECK.Trim = "NULL" Then
                    command.Parameters.Add(New SqlParameter("@STATUS_CHECK", DBNull.Value))
                Else
                    command.Parameters.Add(New SqlParameter("@STATUS_CHECK", CType(pSTATUS_CHECK, Integer)))
                End If
                command.Parameters.Add(New SqlParameter("@PRIM", IIf(tbPrim.Text.Trim.Length = 0, DBNull.Value, tbPrim.Text.Trim)))

                ' The date and the receipt parameters are added only when present; when absent
                ' they are not passed at all.
                If tbD_REPLY.Text.Trim.Length > 0 Then
                    ' если д.б. квитанция из ФНС с датой формирования, то заполним дату и сохраним файл
                    command.Parameters.Add(New SqlParameter("@D_REPLY", Convert_DDdotMMdotYYYY_To_Date(tbD_REPLY.Text.Trim))) '
                End If

                If strFULLNAME_FILE_FOR_DB.Trim.Length > 0 Then
                    ' если д.б. квитанция из ФНС , т.е. файл, то сохраним название файла и его содержимое
                    command.Parameters.Add(New SqlParameter("@REPLY_FILENAME", System.IO.Path.GetFileName(strFULLNAME_FILE_FOR_DB.Trim))) 'имя файла
                    command.Parameters.Add(New SqlParameter("@REPLY", ss)) 'содержимое файла

                End If

                command.ExecuteNonQuery()
                RC = CType(command.Parameters("@RC").Value, Integer)
                Select Case RC
                    Case 10
                        MsgError("Ошибка при обновлении ЭККР.", Me.Text)
                    Case 15
                        MsgError("ЭККР не найдено. Обновите список.", Me.Text)
                    Case 0
                        saveFlag_Update_OK = True
                        ' FillGrid's argument is read from the grid before the reload starts, so
                        ' the cursor returns to the saved message.
                        FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
                        MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)

                End Select

            Catch ex As Exception
                MsgError("Ошибка при коррекции информации в таблице U4512_ECKR_DETAILS." & vbNewLine & _
                         ex.ToString, Me.Text)
            Finally
                gConString.Close()
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Sets one status on all messages of the file with a single procedure call. pSTATUS_CHECK is
    ''' written into the command text, so "NULL" reaches the server as the SQL literal NULL, and "0"
    ''' or "1" as numbers. RC comes from the first result row: 0 reloads, 10 is a failure, 15 means
    ''' the archive file is missing.
    ''' </summary>
    Private Sub SetStatusForAllEM(ByVal pSTATUS_CHECK As String)

        Dim DS As New DataSet
        Dim strREQUEST As String

        Try

            ' *** Коррекция 
            Dim da As New SqlDataAdapter("EXECUTE U4512_ECKR_DETAILS_UPDATE_STATUS @BANK_ID	      = " & CType(Current.Bank.ID, String) & "," & _
                                         " @FILE_ID          = @FILE_ID," & _
                                         " @STATUS_CHECK     = " & pSTATUS_CHECK & "," & _
                                         " @UID              = " & Current.User.UID & "," & _
                                         " @RC               = 0" _
                                         , gConString)
            da.SelectCommand.Parameters.Add(New SqlParameter("@FILE_ID", saveFILE_ID))

            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS)
            Select Case CType((DS.Tables(0).Rows(0).Item("RC")), Integer)
                Case 0
                    saveFlag_Update_OK = True
                    FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
                Case 10
                    MsgError("Ошибка при установке статуса всем ЭККР.", Me.Text)
                Case 15
                    MsgError("Архивный файл не найден в базе данных.", Me.Text)
            End Select

        Catch ex As Exception
            MsgError("Ошибка при коррекции информации в таблице U4512_ECKR_DETAILS." & vbNewLine & _
                     ex.Message.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The status items are enabled only when there is a current row and the user is not an audit
    ''' user. The colour item's text offers the opposite of the present state.
    ''' </summary>
    Private Sub CntMnu4512U_JOURNALD_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CntMnu4512U_JOURNALD.Popup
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


        MnuColor.Enabled = True
        If Priz_Color = False Then
            MnuColorOff.Text = "Включить"
        Else
            MnuColorOff.Text = "Отключить"
        End If

    End Sub

    Private Sub MnuShowLeg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuShowLeg.Click
        Dim ff As New FrmLegenda4512U_JOURNAL_DETAILS("ЭККР")
        ff.ShowDialog()
    End Sub

    Private Sub MnuColorOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuColorOff.Click
        ' The column styles take the switch at creation in FillGrid, so the grid is rebuilt on the
        ' current message.
        Priz_Color = Not Priz_Color
        FillGrid(CurrentNPP_ID)
    End Sub

    ''' <summary>
    ''' The menu items repeat the status buttons, with the same confirmation and the same status
    ''' codes.
    ''' </summary>
    Private Sub MnuSaveStatusOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveStatusOK.Click
        If Message.Question("Вы действительно хотите установить всем ЭККР статус ПРИНЯТО ?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            SetStatusForAllEM("0")
        End If
    End Sub

    Private Sub MnuSaveStatusERROR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveStatusERROR.Click
        If Message.Question("Вы действительно хотите установить всем ЭККР статус НЕ ПРИНЯТО ?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            SetStatusForAllEM("1")
        End If
    End Sub

    Private Sub MnuSaveStatusNULL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveStatusNULL.Click
        If Message.Question("Вы действительно хотите установить всем ЭККР статус ОТПРАВЛЕНО ?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            SetStatusForAllEM("NULL")
        End If
    End Sub

    Private Sub MnuFiltrAllEM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuFiltrAllEM.Click
        SetFiltrEM_All()
    End Sub

    ''' <summary>
    ''' Each filter setter stores its code, shows or hides a caption naming the filter, and reloads
    ''' on the current message, or with 0 when the grid has no row.
    ''' </summary>
    Private Sub SetFiltrEM_All()
        intFiltr = 0
        GridDoc.CaptionVisible = False
        GridDoc.CaptionText = ""
        If GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
        Else
            FillGrid(0)
        End If
    End Sub

    ''' <summary>
    ''' Filter 1 keeps STATUS_CHECK = 0, which the combo order maps to accepted.
    ''' </summary>
    Private Sub SetFiltrEM_StatusOK()
        intFiltr = 1
        GridDoc.CaptionVisible = True
        GridDoc.CaptionText = " фильтр -> Получена квитанция о принятии ЭККР"
        If GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
        Else
            FillGrid(0)
        End If
    End Sub

    Private Sub MnuFiltrGTD_StatusOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuFiltrEM_StatusOK.Click
        SetFiltrEM_StatusOK()
    End Sub

    ''' <summary>
    ''' Filter 2 keeps STATUS_CHECK = 1, which is rejected.
    ''' </summary>
    Private Sub SetFiltrEM_StatusERROR()
        intFiltr = 2
        GridDoc.CaptionVisible = True
        GridDoc.CaptionText = " фильтр -> Получена квитанция о непринятии ЭККР"
        If GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
        Else
            FillGrid(0)
        End If
    End Sub

    Private Sub MnuFiltrEM_StatusERROR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuFiltrEM_StatusERROR.Click
        SetFiltrEM_StatusERROR()
    End Sub

    ''' <summary>
    ''' Filter 3 keeps rows whose status is null, that is, sent and still awaiting a receipt.
    ''' </summary>
    Private Sub SetFiltrEM_StatusNULL()
        intFiltr = 3
        GridDoc.CaptionVisible = True
        GridDoc.CaptionText = " фильтр -> ЭККР отправлено (ожидает квитанции о принятии/непринятии)"
        If GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
        Else
            FillGrid(0)
        End If
    End Sub

    Private Sub MnuFiltrGTD_StatusNULL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuFiltrEM_StatusNULL.Click
        SetFiltrEM_StatusNULL()
    End Sub

    ''' <summary>
    ''' The label doubles as the flag for a stored receipt. Any text enables viewing the receipt,
    ''' and also deleting it for non-audit users; empty text turns both off.
    ''' </summary>
    Private Sub LblImageInDB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblImageInDB.TextChanged

        ' *** проверка
        If LblImageInDB.Text.Trim.Length > 0 Then
            btnShowReplyInDB.Enabled = True
            btnDelReplyInDB.Enabled = Not Current.User.IsAUDIT
        Else
            btnShowReplyInDB.Enabled = False
            btnDelReplyInDB.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Opens the receipt form modally and reloads when it closes, keeping the current message when
    ''' there is one.
    ''' </summary>
    Private Sub btnKVITOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKVITOK.Click
        Dim ff As New Frm4512U_ECKR_KVIT
        ff.ShowDialog()
        If GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
        Else
            FillGrid(0)
        End If

    End Sub

    Private Sub MnuKVITOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuKVITOK.Click
        ' The menu item reuses the button's handler through PerformClick.
        btnKVITOK.PerformClick()
    End Sub

    Private Sub tbD_REPLY_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY.KeyDown
        ' Enter moves focus from the reply date to the status combo; Handled stops the text box
        ' from processing the key further.
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            cmbStatus_Check.Focus()
        End If
    End Sub
    Private Sub tbD_REPLY_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY.LostFocus
        FormatInputDate(tbD_REPLY, True)
    End Sub
    Private Sub tbD_REPLY_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY.TextChanged
        FiltrInputDate(tbD_REPLY)
    End Sub

    Private Sub btnShowReply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReply.Click
        ShowByViewerFromReestr(tbReplyFile.Text.Trim, Me.Handle, False)
    End Sub

    Private Sub cmbStatus_Check_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbStatus_Check.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            ' Enter moves to the next control in tab order, wrapping round at the end.
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbPrim_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPrim.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            ' Enter moves from the note to the reply date.
            e.Handled = True
            tbD_REPLY.Focus()
        End If
    End Sub

    Private Sub tbFindText_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbFindText.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub GridDoc_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles GridDoc.MouseUp
        Dim myHitTestInfo As DataGrid.HitTestInfo = GridDoc.HitTest(e.X, e.Y)
        ' Only header clicks arm the Paint handler, because with AllowSorting on, a header click
        ' sorts the grid; clicks on cells leave the flag alone.
        If myHitTestInfo.Type = DataGrid.HitTestType.ColumnHeader Then
            FlagForPaint = True
            CurrentColumn = myHitTestInfo.Column
        End If
    End Sub

End Class
