' A Windows form that loads a filtered list of records from the PS_LIST_PRINT stored procedure
' into a grid, lets the user tick rows, and then prints or saves reports for every ticked row.
' Load fills the group, resident and contract-type combos and runs FillGrid; the filter button
' runs Check and then FillGrid, which calls DefParam to copy the text boxes into the s* fields
' before it builds the query. The grid's table style ts and the row total Count are state shared
' by FillGrid, MakeStreamPrint and the tick handlers. MakeStreamPrint walks each grid row and, for
' ticked ones, sends reports to the printer, to files under the chosen folder, or to XML builders.
Imports BCCAS.Data.db
Imports System.Data.SqlClient
Imports System.ComponentModel

Public Class FrmStreamPrintPSandVBK
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'Обязательный вызов для конструктора форм Windows Forms
        InitializeComponent()

        'Добавьте все инициализирующие действия после вызова InitializeComponent()

    End Sub

#End Region
    ''' <summary>
    ''' One table style object is reused across every FillGrid call, so its column styles are
    ''' cleared and rebuilt each time; MakeStreamPrint looks columns up by name in this same style.
    ''' </summary>
    Dim ts As New DataGridTableStyle
    ''' <summary>
    ''' Number of column styles added to ts by the last FillGrid; passed with ts to
    ''' TSGrids.GetColNumberByName so the lookup covers exactly the styled columns.
    ''' </summary>
    Dim tsColumnsCount As Integer = 0
    ''' <summary>
    ''' Rows are in the same order as cmbResidents items after the leading "&lt; все &gt;" entry, so
    ''' combo index N maps to table row N - 1.
    ''' </summary>
    Dim DS_Residents As New DataSet
    ''' <summary>
    ''' Same layout as DS_Residents: combo item 0 is "&lt; все &gt;", and combo index N maps to
    ''' table row N - 1.
    ''' </summary>
    Dim DS_Groups As New DataSet

    ''' <summary>
    ''' Filter values captured from the controls by DefParam; an empty string means the filter is
    ''' not applied and FillGrid passes NULL for it.
    ''' </summary>
    Dim sResidents As String = ""
    Dim sTYPE_PS As String = ""
    Dim sN_PS_BEG As String = ""
    Dim sN_PS_END As String = ""
    Dim sD_KONTR_C As String = ""
    Dim sD_KONTR_PO As String = ""
    Dim sD_CLOSE_C As String = ""
    Dim sD_CLOSE_PO As String = ""
    Dim sD_OFORM_PEREVOD_BEG As String = ""
    Dim sD_OFORM_PEREVOD_END As String = ""
    Dim sD_PS_MOD_BEG As String = ""
    Dim sD_PS_MOD_END As String = ""
    ''' <summary>
    ''' Row count of the last grid fill; MakeStreamPrint and the select-all buttons loop from 0 to
    ''' Count - 1, so it must match the current data source.
    ''' </summary>
    Dim Count As Integer = 0
    ''' <summary>
    ''' Set per ticked row in MakeStreamPrint as "_" plus the document number with each "/" turned
    ''' into "_", then prefixed with "PS" or "VBK".
    ''' </summary>
    Dim FileName As String = ""
    ''' <summary>
    ''' Target folder for the current row, always ending in a backslash; filled only when file or
    ''' XML output is chosen.
    ''' </summary>
    Dim Path As String = ""

    Private Sub FrmStreamPrintPSandVBK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The output folder starts from the global value, which BtnExit_Click writes back when the
        ' form closes.
        tbPathToFile.Text = gPathStreamPrintPS_VBK

        cmbGroups.Items.Clear()
        DS_Groups.Clear()
        cmbGroups.Items.Add("< все >")
        ' "< все >" is added before Read_Groups so it stays at index 0 and the loaded groups start
        ' at index 1.
        Read_Groups(cmbGroups, DS_Groups)
        ' Moving from no selection to index 0 raises cmbGroups_SelectedIndexChanged, which fills
        ' the resident combo before FillGrid reads it below.
        cmbGroups.SelectedIndex = 0

        ' Both labels show the tail of a document number built from the first four characters and
        ' characters six to nine of the bank number; with all contract types selected the type
        ' digit shows as 1 and 9, the bounds of the range.
        lbN_PS_C.Text = " / " & Mid$(gBankRegNumber, 1, 4) & " / " & Mid$(gBankRegNumber, 6, 4) & " / " & "1" & " / " & "0"
        lbN_PS_PO.Text = " / " & Mid$(gBankRegNumber, 1, 4) & " / " & Mid$(gBankRegNumber, 6, 4) & " / " & "9" & " / " & "0"
        cmbKodContract.Items.Clear()
        cmbKodContract.Items.Add("< все >")
        ' A non-zero result from Vid_KontrRead empties the combo and leaves Load at once, so the
        ' grid is not filled and the saved output format is not applied.
        If Vid_KontrRead(cmbKodContract, 0) <> 0 Then cmbKodContract.Items.Clear() : Exit Sub
        cmbKodContract.SelectedIndex = 0

        FillGrid()

        ' Restores the last chosen file format; any stored value other than PDF or XLS selects
        ' DOC, and an empty value leaves the radio buttons untouched.
        If StreamPrintPSandVBKType.Trim.Length > 0 Then
            If StreamPrintPSandVBKType = "PDF" Then
                RadiobtnPDF.Checked = True
            ElseIf StreamPrintPSandVBKType = "XLS" Then
                RadiobtnXLS.Checked = True
            Else
                RadiobtnDOC.Checked = True
            End If
        End If

        SetLabelsBold(Me)

    End Sub

    ''' <summary>
    ''' Runs PS_LIST_PRINT with the current filter, binds the result to the grid as table PRINT_DOC,
    ''' rebuilds the table style, and records the row total in Count. Errors are reported in a
    ''' message box and leave the previous style and Count in place.
    ''' </summary>
    Private Sub FillGrid()
        Dim i As Integer
        Dim da As SqlDataAdapter
        Dim ds As New DataSet

        Dim resident_id As String = "NULL"
        Dim group_id As String = "NULL"
        Dim tipClose As String = ""

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' DefParam must run first: the query below reads the s* fields, not the text boxes.
        DefParam()

        Try
            ' A chosen resident wins over a chosen group: the group id is sent only when the
            ' resident combo shows "< все >". If the resident combo text is empty, both ids stay
            ' NULL.
            If cmbResidents.Text.Trim.Length <> 0 Then
                If cmbResidents.Text <> "< все >" Then
                    ' SelectedIndex - 1 skips the "< все >" entry at index 0; e.g. the third combo
                    ' item (index 2) reads DS_Residents row 1.
                    resident_id = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim
                ElseIf cmbGroups.Text <> "< все >" Then
                    group_id = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID").ToString.Trim
                End If
            End If

            ' The all, open and closed radio buttons map to NULL, "2" and "1" for @TYPE_CLOSE.
            If RadiobtnAllPS.Checked Then tipClose = "NULL"
            If RadiobtnOpenPS.Checked Then tipClose = "2"
            If RadiobtnClosePS.Checked Then tipClose = "1"

            ' Bank, group, resident and the close type are written straight into the EXECUTE text,
            ' dates go through FormatDateForSQL, and the typed document numbers and contract type
            ' appear as named parameters only when non-empty; otherwise the literal NULL is
            ' written in their place.
            da = New SqlDataAdapter(("EXECUTE PS_LIST_PRINT  @BANK_ID         =  " & gBANK_ID.ToString & ",  @NSET            = @NSET,  @GROUP_ID        =  " & group_id & ",  @RESIDENT_ID     =  " & resident_id & ",  @TYPE            =  " & (IIf(sTYPE_PS.Trim.Length > 0, "@TYPE", "NULL")) & ", " & " @N_PS_BEG        =  " & (IIf(sN_PS_BEG.Trim.Length > 0, "@N_PS_BEG", "NULL")) & ", " & " @N_PS_END        =  " & (IIf(sN_PS_END.Trim.Length > 0, "@N_PS_END", "NULL")) & ", " & " @D_KONTR_BEG     =  " & (IIf(sD_KONTR_C.Trim.Length > 0, FormatDateForSQL(sD_KONTR_C), "NULL")) & ", " & " @D_KONTR_END     =  " & (IIf(sD_KONTR_PO.Trim.Length > 0, FormatDateForSQL(sD_KONTR_PO), "NULL")) & ", " & " @D_CLOSE_BEG     =  " & (IIf(sD_CLOSE_C.Trim.Length > 0, FormatDateForSQL(sD_CLOSE_C), "NULL")) & ", " & " @D_CLOSE_END     =  " & (IIf(sD_CLOSE_PO.Trim.Length > 0, FormatDateForSQL(sD_CLOSE_PO), "NULL")) & ", " & " @D_OFORM_PEREVOD_BEG =   " & (IIf(sD_OFORM_PEREVOD_BEG.Trim.Length > 0, FormatDateForSQL(sD_OFORM_PEREVOD_BEG), "NULL")) & ", " & " @D_OFORM_PEREVOD_END =   " & (IIf(sD_OFORM_PEREVOD_END.Trim.Length > 0, FormatDateForSQL(sD_OFORM_PEREVOD_END), "NULL")) & ", " & " @D_PS_MOD_BEG    =   " & (IIf(sD_PS_MOD_BEG.Trim.Length > 0, FormatDateForSQL(sD_PS_MOD_BEG), "NULL")) & ", " & " @D_PS_MOD_END    =   " & (IIf(sD_PS_MOD_END.Trim.Length > 0, FormatDateForSQL(sD_PS_MOD_END), "NULL")) & ", " & " @TYPE_CLOSE      =  " & tipClose), gConString)
            ' Each @-name placed in the text above needs a matching parameter; the optional ones
            ' are added under the same conditions that put their names into the text.
            da.SelectCommand.Parameters.AddWithValue("@NSET", gUserNSet.Trim)
            If sTYPE_PS.Trim.Length > 0 Then da.SelectCommand.Parameters.AddWithValue("@TYPE", sTYPE_PS)
            If sN_PS_BEG.Trim.Length > 0 Then da.SelectCommand.Parameters.AddWithValue("@N_PS_BEG", sN_PS_BEG)
            If sN_PS_END.Trim.Length > 0 Then da.SelectCommand.Parameters.AddWithValue("@N_PS_END", sN_PS_END)
            da.SelectCommand.CommandTimeout = CType(gCommandTimeout, Integer)
            da.Fill(ds, "PRINT_DOC")

            ' The old style is removed before binding so the grid does not apply a style built for
            ' the previous data while the new table is attached.
            GridPrintDoc.TableStyles.Clear()
            GridPrintDoc.DataSource = ds
            GridPrintDoc.DataMember = "PRINT_DOC"

            Count = ds.Tables(0).Rows.Count

            'Определяем стиль грида
            tsColumnsCount = 0 'вдруг грид уже был заполнен

            'Очищаем стиль грида
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = True
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True

            ts.MappingName = "PRINT_DOC"
            ts.RowHeadersVisible = True
            ts.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = System.Drawing.Color.LightGray
            ts.BackColor = System.Drawing.Color.WhiteSmoke
            ts.PreferredRowHeight = 19

            'Формируем таблицу и столбцы  
            '-----------------------------------------------------------------
            For i = 0 To ds.Tables(0).Columns.Count - 1

                Dim col As New DataGridTextBoxColumn
                Dim colB As New DataGridBoolColumn

                col.ReadOnly = True
                col.NullText = ""
                col.Alignment = HorizontalAlignment.Left

                colB.ReadOnly = True
                colB.NullText = ""
                colB.Alignment = HorizontalAlignment.Center
                colB.AllowNull = False

                Select Case ds.Tables(0).Columns.Item(i).ColumnName.Trim
                    Case "RESIDENT_ID"
                        col.HeaderText = "RESIDENT_ID"
                        col.MappingName = "RESIDENT_ID"
                        ' Width 0 hides the id column but keeps it in the style, so
                        ' MakeStreamPrint can still read its value by name.
                        col.Width = 0
                        ts.GridColumnStyles.Add(col)
                        tsColumnsCount += 1

                    Case "PS_ID"
                        col.HeaderText = "PS_ID"
                        col.MappingName = "PS_ID"
                        col.Width = 0
                        ts.GridColumnStyles.Add(col)
                        tsColumnsCount += 1

                    ' The tick column uses a bool style with AllowNull off, so a cell holds only
                    ' True or False; MakeStreamPrint and the click handlers read and write it.
                    Case "MARK"
                        colB.HeaderText = ""
                        colB.MappingName = "MARK"
                        colB.Width = 30
                        ts.GridColumnStyles.Add(colB)
                        tsColumnsCount += 1

                    Case "N_PS"
                        col.HeaderText = "Номер" & vbNewLine & "УК ( ПС )"
                        col.MappingName = "N_PS"
                        col.Width = 140
                        ts.GridColumnStyles.Add(col)
                        tsColumnsCount += 1

                    Case "N_KONTR"
                        col.HeaderText = "Номер" & vbNewLine & "контракта"
                        col.MappingName = "N_KONTR"
                        col.Width = 90
                        ts.GridColumnStyles.Add(col)
                        tsColumnsCount += 1

                    Case "D_KONTR"
                        col.HeaderText = "Дата" & vbNewLine & "подписания" & vbNewLine & "контракта"
                        col.MappingName = "D_KONTR"
                        col.Width = 70
                        col.Alignment = HorizontalAlignment.Center
                        col.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(col)
                        tsColumnsCount += 1

                    Case "KVALK"
                        col.HeaderText = "Код" & vbNewLine & "валюты" & vbNewLine & "контракта"
                        col.MappingName = "KVALK"
                        col.Width = 80
                        col.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(col)
                        tsColumnsCount += 1

                    Case "SUMK"
                        col.HeaderText = "Сумма" & vbNewLine & "контракта"
                        col.MappingName = "SUMK"
                        col.Format = "N"
                        col.Width = 80
                        col.Alignment = HorizontalAlignment.Right
                        ts.GridColumnStyles.Add(col)
                        tsColumnsCount += 1

                    Case "D_CLOSE"
                        col.HeaderText = "Дата" & vbNewLine & "снятия с учёта" & vbNewLine & "(закрытия) УК ( ПС )"
                        col.MappingName = "D_CLOSE"
                        col.Width = 70
                        col.Alignment = HorizontalAlignment.Center
                        col.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(col)
                        tsColumnsCount += 1

                    Case "D_OFORM_PEREVOD"
                        col.HeaderText = "Дата" & vbNewLine & "принятия" & vbNewLine & "УК ( ПС )"
                        col.MappingName = "D_OFORM_PEREVOD"
                        col.Width = 70
                        col.Alignment = HorizontalAlignment.Center
                        col.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(col)
                        tsColumnsCount += 1

                    Case "NAMER"
                        col.HeaderText = "Клиент" & vbNewLine & "Банка"
                        col.MappingName = "NAMER"
                        col.Width = 160
                        ts.GridColumnStyles.Add(col)
                        tsColumnsCount += 1

                    Case "D_PS_MOD"
                        col.HeaderText = "Дата последнего" & vbNewLine & "изменения" & vbNewLine & " (переоформления) УК ( ПС )"
                        col.MappingName = "D_PS_MOD"
                        col.Width = 100
                        col.Alignment = HorizontalAlignment.Center
                        col.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(col)
                        tsColumnsCount += 1

                    ' Hidden like the id columns; MakeStreamPrint appends it to the client name
                    ' when building per-client folder names.
                    Case "INN"
                        col.HeaderText = "INN"
                        col.MappingName = "INN"
                        col.Width = 0
                        ts.GridColumnStyles.Add(col)
                        tsColumnsCount += 1

                End Select

            Next i
            '-----------------------------------------------------------------
            GridPrintDoc.TableStyles.Clear()
            GridPrintDoc.TableStyles.Add(ts)

            ' Highlights the first row when the result has any rows.
            If Count > 0 Then GridPrintDoc.Select(0)

        Catch ex As Exception
            MsgError("Ошибка при выполнении хранимой процедуры PS_LIST_PRINT." & vbNewLine & ex.ToString, Me.Text)
        Finally
            ' Runs whether or not the fill failed, so the shared connection is closed and the
            ' cursor restored on both paths.
            gConString.Close()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Copies the filter controls into the s* fields. The contract-type and document-number inputs
    ''' fall into one of four exclusive cases, by whether a type other than "&lt; все &gt;" is
    ''' chosen and whether either number box has text; the date fields are copied as trimmed text or
    ''' set empty.
    ''' </summary>
    Public Sub DefParam()
        'Инициализация переменных

        If cmbResidents.SelectedIndex > 0 Then
            sResidents = cmbResidents.Text.Trim
        Else
            sResidents = ""
        End If
        If cmbKodContract.SelectedIndex > 0 And tbN_PS_BEG.Text.Trim.Length = 0 And tbN_PS_END.Text.Trim.Length = 0 Then 'выбран тип контракта (не - ВСЕ), номера не заданы
            ' The contract type is taken as the first character of the combo text.
            sTYPE_PS = Mid$(cmbKodContract.Text.Trim, 1, 1)
            sN_PS_BEG = ""
            sN_PS_END = ""
        End If
        If cmbKodContract.SelectedIndex > 0 And (tbN_PS_BEG.Text.Trim.Length > 0 Or tbN_PS_END.Text.Trim.Length > 0) Then 'выбран тип контракта (не - ВСЕ), заданы номера
            sTYPE_PS = Mid$(cmbKodContract.Text.Trim, 1, 1)
            ' A filled box is copied and an empty one cleared, so one-sided ranges such as start
            ' only are kept.
            If tbN_PS_BEG.Text.Trim.Length > 0 Then
                sN_PS_BEG = tbN_PS_BEG.Text.Trim
            Else
                sN_PS_BEG = ""
            End If
            If tbN_PS_END.Text.Trim.Length > 0 Then
                sN_PS_END = tbN_PS_END.Text.Trim
            Else
                sN_PS_END = ""
            End If
        End If
        If cmbKodContract.SelectedIndex = 0 And (tbN_PS_BEG.Text.Trim.Length > 0 Or tbN_PS_END.Text.Trim.Length > 0) Then 'не выбран тип контракта (ВСЕ), заданы номера
            sTYPE_PS = ""
            If tbN_PS_BEG.Text.Trim.Length > 0 Then
                sN_PS_BEG = tbN_PS_BEG.Text.Trim
            Else
                sN_PS_BEG = ""
            End If
            If tbN_PS_END.Text.Trim.Length > 0 Then
                sN_PS_END = tbN_PS_END.Text.Trim
            Else
                sN_PS_END = ""
            End If
        End If
        If cmbKodContract.SelectedIndex = 0 And tbN_PS_BEG.Text.Trim.Length = 0 And tbN_PS_END.Text.Trim.Length = 0 Then 'не выбран тип контракта (ВСЕ), номера не заданы
            sTYPE_PS = ""
            sN_PS_BEG = ""
            sN_PS_END = ""
        End If

        ' Each date is copied as typed; conversion to SQL form happens later in FillGrid through
        ' FormatDateForSQL.
        If tbD_KONTR_C.Text.Trim.Length > 0 Then sD_KONTR_C = tbD_KONTR_C.Text.Trim Else sD_KONTR_C = ""
        If tbD_KONTR_PO.Text.Trim.Length > 0 Then sD_KONTR_PO = tbD_KONTR_PO.Text.Trim Else sD_KONTR_PO = ""
        If tbD_CLOSE_C.Text.Trim.Length > 0 Then sD_CLOSE_C = tbD_CLOSE_C.Text.Trim Else sD_CLOSE_C = ""
        If tbD_CLOSE_PO.Text.Trim.Length > 0 Then sD_CLOSE_PO = tbD_CLOSE_PO.Text.Trim Else sD_CLOSE_PO = ""

        If tbD_OFORM_PEREVOD_BEG.Text.Trim.Length > 0 Then sD_OFORM_PEREVOD_BEG = tbD_OFORM_PEREVOD_BEG.Text.Trim Else sD_OFORM_PEREVOD_BEG = ""
        If tbD_OFORM_PEREVOD_END.Text.Trim.Length > 0 Then sD_OFORM_PEREVOD_END = tbD_OFORM_PEREVOD_END.Text.Trim Else sD_OFORM_PEREVOD_END = ""
        If tbD_PS_MOD_BEG.Text.Trim.Length > 0 Then sD_PS_MOD_BEG = tbD_PS_MOD_BEG.Text.Trim Else sD_PS_MOD_BEG = ""
        If tbD_PS_MOD_END.Text.Trim.Length > 0 Then sD_PS_MOD_END = tbD_PS_MOD_END.Text.Trim Else sD_PS_MOD_END = ""

    End Sub

    Private Sub btnFindResident_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindResident.Click

        ' Searches the resident combo; the flags and the "RESIDENT" key are passed as they stand
        ' to FindInCmb.
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)

    End Sub

    Private Sub BtnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFilter.Click
        ' The grid is refilled only when all checks in Check pass.
        If Check() = True Then FillGrid()

    End Sub

    ''' <summary>
    ''' Validates the filter in a fixed order and stops at the first failure, showing a message and
    ''' focusing the offending box. Order: resident present, format of each document number through
    ''' Check_Format_PS_by_Part, then range checks for numbers and three date pairs.
    ''' </summary>
    Private Function Check() As Boolean
        Dim mess As String = ""
        ' An empty resident combo can occur when Read_Residents failed and the combo was cleared.
        If cmbResidents.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Клиент банка.", MsgBoxStyle.Exclamation, Me.Text)
            cmbResidents.Focus()
            Check = False
        ElseIf tbN_PS_BEG.Text.Trim.Length > 0 AndAlso Not Check_Format_PS_by_Part(tbN_PS_BEG.Text, "N_PS", mess) Then
            Beep()
            MsgBox(mess & ".", MsgBoxStyle.Exclamation, Me.Text)
            tbN_PS_BEG.Focus()
            Check = False
        ElseIf tbN_PS_END.Text.Trim.Length > 0 AndAlso Not Check_Format_PS_by_Part(tbN_PS_END.Text, "N_PS", mess) Then
            Beep()
            MsgBox(mess & ".", MsgBoxStyle.Exclamation, Me.Text)
            tbN_PS_END.Focus()
            Check = False
        Else
            ' Both ends must be given for a range check; a single end is accepted as is.
            If tbN_PS_BEG.Text.Trim.Length > 0 And tbN_PS_END.Text.Trim.Length > 0 Then
                Try
                    ' The number boxes are compared as integers, e.g. 00000020 against 00000010
                    ' fails the range. Text that does not convert throws, the exception is
                    ' swallowed, and the range check is skipped, falling through to the date
                    ' checks.
                    If Convert.ToInt32(tbN_PS_BEG.Text) > Convert.ToInt32(tbN_PS_END.Text) Then        'Неверный диапазон
                        Beep()
                        MsgBox("Неверный диапазон номеров УК ( ПС ) (1-8 разряд).", MsgBoxStyle.Exclamation, Me.Text)
                        tbN_PS_BEG.Focus()
                        Check = False
                        Exit Function
                    End If
                Catch ex As Exception
                End Try
            End If
            If tbD_KONTR_C.Text.Trim.Length > 0 And tbD_KONTR_PO.Text.Trim.Length > 0 Then
                ' Dates are compared through FormatDateForEqual rather than as raw text.
                If FormatDateForEqual(tbD_KONTR_C.Text) > FormatDateForEqual(tbD_KONTR_PO.Text) Then        'Неверный диапазон
                    Beep()
                    MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                    tbD_KONTR_C.Focus()
                    Check = False
                    Exit Function
                End If
            End If
            If tbD_CLOSE_C.Text.Trim.Length > 0 And tbD_CLOSE_PO.Text.Trim.Length > 0 Then
                If FormatDateForEqual(tbD_CLOSE_C.Text) > FormatDateForEqual(tbD_CLOSE_PO.Text) Then        'Неверный диапазон
                    Beep()
                    MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                    tbD_CLOSE_C.Focus()
                    Check = False
                    Exit Function
                End If
            End If
            If tbD_PS_MOD_BEG.Text.Trim.Length > 0 And tbD_PS_MOD_END.Text.Trim.Length > 0 Then
                If FormatDateForEqual(tbD_PS_MOD_BEG.Text) > FormatDateForEqual(tbD_PS_MOD_END.Text) Then        'Неверный диапазон
                    Beep()
                    MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                    tbD_PS_MOD_BEG.Focus()
                    Check = False
                    Exit Function
                End If
            End If
            ' Reached only when every earlier branch passed.
            Check = True
        End If

    End Function

    ''' <summary>
    ''' Restores every filter to its default and refills the grid. Setting the group combo to index
    ''' 0 may refill the resident combo through its change handler.
    ''' </summary>
    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click

        cmbGroups.SelectedIndex = 0
        cmbResidents.SelectedIndex = 0
        ' Index -1 clears the selection when the contract-type list is empty.
        If cmbKodContract.Items.Count > 0 Then cmbKodContract.SelectedIndex = 0 Else cmbKodContract.SelectedIndex = -1

        tbN_PS_BEG.Text = ""
        tbN_PS_END.Text = ""
        tbD_KONTR_C.Text = ""
        tbD_KONTR_PO.Text = ""
        tbD_CLOSE_C.Text = "" : tbD_CLOSE_C.Enabled = True
        tbD_CLOSE_PO.Text = "" : tbD_CLOSE_PO.Enabled = True
        ' Checking the all-records radio re-enables the closing-date boxes through its own
        ' handler.
        RadiobtnAllPS.Checked = True
        tbD_PS_MOD_BEG.Text = ""
        tbD_PS_MOD_END.Text = ""

        FillGrid()

    End Sub

    ''' <summary>
    ''' Uses the format chosen on the radio buttons only for this run: the shared global is
    ''' overwritten while MakeStreamPrint runs and restored afterwards.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim tmpStreamPrintPSandVBKType As String = StreamPrintPSandVBKType

        If RadiobtnPDF.Checked Then
            StreamPrintPSandVBKType = "PDF"
        ElseIf RadiobtnXLS.Checked Then
            StreamPrintPSandVBKType = "XLS"
        Else
            StreamPrintPSandVBKType = "DOC"
        End If

        MakeStreamPrint()

        GC.Collect()
        StreamPrintPSandVBKType = tmpStreamPrintPSandVBKType

    End Sub

    ''' <summary>
    ''' Validates the chosen options, counts ticked rows, asks for confirmation, then for each
    ''' ticked row prints or saves the PS and VBK reports and builds VBK XML files. The report
    ''' family is chosen per row by IsNumberPSKontract, and the XML builder variant by the base
    ''' date.
    ''' </summary>
    Private Sub MakeStreamPrint()
        Dim i As Integer = 0
        Dim cnt As Integer = 0
        Dim Answe, numberOfCopies As Integer

        ' At least one of the three output kinds must be ticked.
        If Not ChkPrintPS.Checked And Not ChkPrintVBK.Checked And Not chkVBKxml.Checked Then
            BCCAS.Message.Information("Выберите вид документов для печати/формирования.", Text)
            ChkPrintPS.Focus()
            Exit Sub
        End If

        If Not ChkPrintToPrinter.Checked And Not ChkPrintToFile.Checked Then
            BCCAS.Message.Information("Выберите способ печати/формирования.", Text)
            ChkPrintToPrinter.Focus()
            Exit Sub
        End If

        ' For file output the folder must be given, and it is created when missing; an error from
        ' creating it is reported as a bad path.
        If ChkPrintToFile.Checked Then
            If tbPathToFile.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Укажите путь к каталогу с файлами.", MsgBoxStyle.Exclamation, Me.Text)
                tbPathToFile.Focus()
                Exit Sub
            End If
            Try
                Dim pathToFile As String = tbPathToFile.Text.Trim
                If System.IO.Directory.Exists(pathToFile) = False Then
                    System.IO.Directory.CreateDirectory(pathToFile)
                End If
            Catch ex As Exception
                MsgBox("Неверный путь к каталогу с файлами.", MsgBoxStyle.Exclamation, Me.Text)
                tbPathToFile.Focus()
                Exit Sub
            End Try
        ElseIf chkVBKxml.Checked Then
            MsgBox("При формировании xml-файлов ВБК должен быть указан способ формирования ""В файл"".", MsgBoxStyle.Exclamation, Me.Text)
            ChkPrintToFile.Focus()
            Exit Sub
        End If

        ' First pass only counts ticked rows for the confirmation message; the tick column is
        ' found by name through the shared style.
        For i = 0 To Count - 1
            If Convert.ToBoolean(GridPrintDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "MARK"))) Then cnt += 1
        Next i

        If Count = 0 Or cnt = 0 Then
            BCCAS.Message.Information("Не выбраны документы для печати/формирования.", Text)
            Exit Sub
        Else
            ' OK/Cancel with Cancel as the default button; the run continues only when the result
            ' is 1, the value returned for OK.
            Answe = MsgBox("Выбрано " & cnt.ToString & " УК ( ПС )." & vbNewLine & "Вы действительно хотите продолжить печать/формирование документов ?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, Me.Text)
            ' The copy count applies to printer output only; file output always passes 1.
            numberOfCopies = CInt(nudCopies.Value)
        End If

        If Answe = 1 Then
            Cursor.Current = Cursors.WaitCursor
            ProgressBar1.Minimum = 0
            ' The bar spans all rows, ticked or not, and is set to the row index on each pass, so
            ' it reaches Count - 1 at most.
            ProgressBar1.Maximum = Count
            Dim sResidentID As String = ""
            Dim sPS_ID As String = ""
            Dim sN_PS As String = ""
            For i = 0 To Count - 1

                ProgressBar1.Value = i
                ' Ids and number are read for every row before the tick test, through column names
                ' in ts.
                sResidentID = GridPrintDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "RESIDENT_ID")).ToString
                sPS_ID = GridPrintDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "PS_ID")).ToString
                sN_PS = GridPrintDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "N_PS")).ToString

                If Convert.ToBoolean(GridPrintDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "MARK"))) Then

                    If ChkPrintToFile.Checked Or chkVBKxml.Checked Then
                        ' E.g. document number "12345678/0001/0002/1/0" gives
                        ' "_12345678_0001_0002_1_0", so the files become
                        ' "PS_12345678_0001_0002_1_0" and "VBK_12345678_0001_0002_1_0" in the
                        ' target folder.
                        FileName = "_" & sN_PS.Replace("/", "_")
                        ' With the per-client option, each row goes to a subfolder named from the
                        ' client name plus a space and INN when INN is non-empty; otherwise all
                        ' files go to the chosen folder with a trailing backslash added when
                        ' missing.
                        If chkCreateDirectory.Checked Then
                            Path = CheckAndCreateDir(CStr(GridPrintDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "NAMER")).ToString & (IIf(GridPrintDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "INN")).ToString.Length > 0, " " & GridPrintDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "INN")).ToString, ""))))
                        Else
                            If tbPathToFile.Text.Trim.Substring(tbPathToFile.Text.Trim.Length - 1, 1) <> "\" Then
                                Path = tbPathToFile.Text.Trim & "\"
                            Else
                                Path = tbPathToFile.Text.Trim
                            End If
                        End If
                    End If

                    ' IsNumberPSKontract decides the report family for the row: when it returns
                    ' True the contract reports and XML builders run, otherwise the credit ones.
                    If IsNumberPSKontract(sN_PS) Then
                        If ChkPrintPS.Checked And ChkPrintToPrinter.Checked Then
                            ' The printer branch passes 1 as the first argument with empty path
                            ' and format, and the chosen copy count.
                            FrmReportViewer.Print_UK_CONTRACT(1, sResidentID, sPS_ID, sN_PS, "", "", numberOfCopies)
                        End If
                        If ChkPrintPS.Checked And ChkPrintToFile.Checked Then
                            ' The file branch passes 2, the full file name without extension, and
                            ' the format set by btnPrint_Click.
                            FrmReportViewer.Print_UK_CONTRACT(2, sResidentID, sPS_ID, sN_PS, Path & "PS" & FileName, StreamPrintPSandVBKType, 1)
                        End If
                        ' The wait cursor is set again after each group of report calls so it
                        ' stays shown through the rest of the loop.
                        Cursor.Current = Cursors.WaitCursor
                        If ChkPrintVBK.Checked And ChkPrintToPrinter.Checked Then
                            FrmReportViewer.Print_VBK_CONTRAKT(1, sResidentID, sPS_ID, "", "", numberOfCopies, False, 0)
                        End If
                        If ChkPrintVBK.Checked And ChkPrintToFile.Checked Then
                            FrmReportViewer.Print_VBK_CONTRAKT(2, sResidentID, sPS_ID, Path & "VBK" & FileName, StreamPrintPSandVBKType, 1, False, 0)
                        End If
                        Cursor.Current = Cursors.WaitCursor
                        If chkVBKxml.Checked Then 'формирование файлов ВБК с расширением .xml
                            Dim sVBK As String = ""
                            ' The XML name is built from the document number and bank number by
                            ' FillFileNameXML.
                            sVBK = FillFileNameXML(sN_PS, "VBK")
                            ' Both dates are turned into comparable form by FormatDateForEqual; a
                            ' base date on or after the fixed cutoff selects the _6663U builder,
                            ' an earlier one the older builder.
                            If FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= FormatDateForEqual("01.04.2024") Then ' За период c 1 апреля 2024 года
                                ' The ids are converted with CInt, so a non-numeric id cell throws
                                ' here.
                                Make_XML_VBK_KONTRAKT_181I_6663U(sN_PS, CInt(sResidentID), CInt(sPS_ID), Path, sVBK, DateAndTime.Now, constant.LowType.None, "", 0)
                            Else
                                Make_XML_VBK_KONTRAKT_181I(sN_PS, CInt(sResidentID), CInt(sPS_ID), Path, sVBK, DateAndTime.Now, constant.LowType.None, "", 0)
                            End If
                        End If
                        Cursor.Current = Cursors.WaitCursor
                    Else
                        ' Same sequence as the contract branch, using the credit report and XML
                        ' builders; the credit VBK calls take no trailing numeric argument.
                        If ChkPrintPS.Checked And ChkPrintToPrinter.Checked Then
                            FrmReportViewer.Print_UK_CREDIT(1, sResidentID, sPS_ID, sN_PS, "", "", numberOfCopies)
                        End If
                        If ChkPrintPS.Checked And ChkPrintToFile.Checked Then
                            FrmReportViewer.Print_UK_CREDIT(2, sResidentID, sPS_ID, sN_PS, Path & "PS" & FileName, StreamPrintPSandVBKType, 1)
                        End If
                        Cursor.Current = Cursors.WaitCursor
                        If ChkPrintVBK.Checked And ChkPrintToPrinter.Checked Then
                            FrmReportViewer.Print_VBK_KREDIT(1, sResidentID, sPS_ID, "", "", numberOfCopies, False)
                        End If
                        If ChkPrintVBK.Checked And ChkPrintToFile.Checked Then
                            FrmReportViewer.Print_VBK_KREDIT(2, sResidentID, sPS_ID, Path & "VBK" & FileName, StreamPrintPSandVBKType, 1, False)
                        End If
                        Cursor.Current = Cursors.WaitCursor
                        If chkVBKxml.Checked Then 'формирование файлов ВБК с расширением .xml
                            Dim sVBK As String = ""
                            sVBK = FillFileNameXML(sN_PS, "VBK")
                            If FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= FormatDateForEqual("01.04.2024") Then ' За период c 1 апреля 2024 года
                                Make_XML_VBK_KREDIT_181I_6663U(sN_PS, CInt(sResidentID), CInt(sPS_ID), Path, sVBK, DateAndTime.Now, constant.LowType.None, "")
                            Else
                                Make_XML_VBK_KREDIT_181I(sN_PS, CInt(sResidentID), CInt(sPS_ID), Path, sVBK, DateAndTime.Now, constant.LowType.None, "")
                            End If
                        End If
                        Cursor.Current = Cursors.WaitCursor
                    End If
                End If
            Next i
            ' The bar is reset and the success message shown once the loop ends.
            ProgressBar1.Value = 0
            MsgBox("Печать документов успешно выполнена.", MsgBoxStyle.Information, Me.Text)
            Cursor.Current = Cursors.Default
            GC.Collect()
            GC.WaitForPendingFinalizers()
        End If
    End Sub

    ''' <summary>
    ''' Builds an XML name from fixed positions in the document number, which must be at least 22
    ''' characters with separators at positions 8, 13, 18 and 20. E.g. "12345678/0001/0002/1/0" with
    ''' bank number "1234/5678" gives "VBK12345678_0001_0002_1_0_1234_5678.xml".
    ''' </summary>
    Private Function FillFileNameXML(ByVal strN_PS As String, Optional ByVal pDOC As String = "VBK") As String

        FillFileNameXML = pDOC & strN_PS.Substring(0, 8) & "_" & strN_PS.Substring(9, 4) & "_" & strN_PS.Substring(14, 4) & "_" & strN_PS.Substring(19, 1) & "_" & strN_PS.Substring(21, 1) & "_" & gBankRegNumber.Substring(0, 4) & "_" & gBankRegNumber.Substring(5, 4) & ".xml"
    End Function

    ''' <summary>
    ''' Returns a folder for one client under the chosen path: invalid file-name characters in the
    ''' name are replaced by "_" and the folder is created when missing. The returned path ends in a
    ''' backslash.
    ''' </summary>
    Private Function CheckAndCreateDir(ByVal residentName As String) As String
        Dim tmpPath As String = tbPathToFile.Text
        If tmpPath.Substring(tmpPath.Length - 1, 1) <> "\" Then tmpPath = tmpPath & "\"
        residentName = RemoveInvalidFileNameSymbols(residentName, "_")
        tmpPath = tmpPath & "\" & residentName & "\"
        If System.IO.Directory.Exists(tmpPath) = False Then
            System.IO.Directory.CreateDirectory(tmpPath)
        End If
        Return tmpPath
    End Function

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click

        ' The folder is saved to the global and to the settings file; a failure writing the file
        ' is ignored so the form still closes.
        gPathStreamPrintPS_VBK = tbPathToFile.Text.Trim
        Try
            SetPrivateIni("PATHWORKDIR", "PATHStreamPrintPS_VBK", gPathStreamPrintPS_VBK, gBCCASSETFileName)
        Catch ex As Exception
        End Try
        Close()

    End Sub

    ''' <summary>
    ''' A click on any cell of a row toggles the fixed column index 2. Printing reads the tick
    ''' through the column named MARK, so the two agree only while MARK is the third styled column.
    ''' </summary>
    Private Sub GridPrintDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridPrintDoc.Click
        Dim c As Integer = 2
        Dim p As System.Drawing.Point = GridPrintDoc.PointToClient(MousePosition)
        ' Row is negative when the click lands outside the data rows, such as on the header, and
        ' nothing is toggled then.
        Dim hti As DataGrid.HitTestInfo = GridPrintDoc.HitTest(p)
        If hti.Row >= 0 Then
            GridPrintDoc.Item(hti.Row, c) = Not CType(GridPrintDoc.Item(hti.Row, c), Boolean)
        End If
    End Sub

    Private Sub FrmStreamPrintPSandVBK_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        ' Swallows the Enter character on the form; the KeyDown handlers below use Enter to move
        ' focus between fields.
        If CStr(e.KeyChar) = vbCr Then
            e.Handled = True
        End If

    End Sub

    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown

        ' Enter moves focus along a fixed chain: residents, contract type, number range, contract
        ' dates, closing dates, acceptance dates, modification dates and back to groups.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbKodContract.Focus()
        End If

    End Sub

    Private Sub cmbResidents_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbResidents.KeyPress

        If CStr(e.KeyChar) = vbCr Then
            e.Handled = True
        End If

    End Sub

    Private Sub cmbKodContract_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKodContract.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbN_PS_BEG.Focus()
        End If

    End Sub

    Private Sub cmbKodContract_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmbKodContract.MouseMove

    End Sub

    Private Sub cmbKodContract_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKodContract.KeyPress

        If CStr(e.KeyChar) = vbCr Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Shows the full item text as a tooltip and updates the number-tail labels. A specific type
    ''' shows its first character on both labels; index 0 shows 1 and 9. Index -1 also takes the
    ''' first branch, with an empty type character.
    ''' </summary>
    Private Sub cmbKodContract_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKodContract.SelectedIndexChanged

        If cmbKodContract.SelectedIndex >= 0 Then
            TTForcmbKodContract.SetToolTip(cmbKodContract, cmbKodContract.Text.Trim)
        Else
            TTForcmbKodContract.SetToolTip(cmbKodContract, "")
        End If
        If cmbKodContract.SelectedIndex <> 0 Then
            lbN_PS_C.Text = " / " & Mid$(gBankRegNumber, 1, 4) & " / " & Mid$(gBankRegNumber, 6, 4) & " / " & Mid$(cmbKodContract.Text, 1, 1) & " / " & "0"
            lbN_PS_PO.Text = " / " & Mid$(gBankRegNumber, 1, 4) & " / " & Mid$(gBankRegNumber, 6, 4) & " / " & Mid$(cmbKodContract.Text, 1, 1) & " / " & "0"
        Else
            lbN_PS_C.Text = " / " & Mid$(gBankRegNumber, 1, 4) & " / " & Mid$(gBankRegNumber, 6, 4) & " / " & "1" & " / " & "0"
            lbN_PS_PO.Text = " / " & Mid$(gBankRegNumber, 1, 4) & " / " & Mid$(gBankRegNumber, 6, 4) & " / " & "9" & " / " & "0"
        End If

    End Sub
 
    Private Sub tbN_PS_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_PS_BEG.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbN_PS_END.Focus()
        End If

    End Sub

    Private Sub tbN_PS_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_PS_BEG.TextChanged

    End Sub

    Private Sub tbN_PS_BEG_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_PS_BEG.Validated

        ' A number of 1 to 7 characters is rejected with a message and focus is returned; an empty
        ' box is allowed. The text is uppercased in every case.
        If tbN_PS_BEG.Text.Trim.Length > 0 AndAlso tbN_PS_BEG.Text.Trim.Length < 8 Then
            Beep()
            MsgBox("Укажите 8 разрядов в № УК ( ПС ).", MsgBoxStyle.Exclamation, Me.Text)
            tbN_PS_BEG.Focus()
        End If
        tbN_PS_BEG.Text = tbN_PS_BEG.Text.ToUpper

    End Sub

    Private Sub tbN_PS_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_PS_END.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbD_KONTR_C.Focus()
        End If

    End Sub

    Private Sub tbN_PS_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_PS_END.TextChanged

    End Sub

    Private Sub tbN_PS_END_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_PS_END.Validated

        If tbN_PS_END.Text.Trim.Length > 0 AndAlso tbN_PS_END.Text.Trim.Length < 8 Then
            Beep()
            MsgBox("Укажите 8 разрядов в № УК ( ПС ).", MsgBoxStyle.Exclamation, Me.Text)
            tbN_PS_END.Focus()
        End If
        tbN_PS_END.Text = tbN_PS_END.Text.ToUpper

    End Sub

    Private Sub tbD_KONTR_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_KONTR_C.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbD_KONTR_PO.Focus()
        End If

    End Sub

    Private Sub tbD_KONTR_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_KONTR_C.LostFocus

        ' Date boxes are normalised by FormatInputDate when they lose focus and filtered by
        ' FiltrInputDate on each text change.
        FormatInputDate(tbD_KONTR_C, True)

    End Sub

    Private Sub tbD_KONTR_C_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_KONTR_C.TextChanged

        FiltrInputDate(tbD_KONTR_C)

    End Sub

    Private Sub tbD_KONTR_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_KONTR_PO.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Skips the closing-date boxes when they are disabled by the open-records radio.
            If tbD_CLOSE_C.Enabled Then
                tbD_CLOSE_C.Focus()
            Else
                cmbResidents.Focus()
            End If
        End If

    End Sub

    Private Sub tbD_KONTR_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_KONTR_PO.LostFocus

        FormatInputDate(tbD_KONTR_PO, True)

    End Sub

    Private Sub tbD_KONTR_PO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_KONTR_PO.TextChanged

        FiltrInputDate(tbD_KONTR_PO)

    End Sub

    Private Sub tbD_CLOSE_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_CLOSE_C.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbD_CLOSE_PO.Focus()
        End If

    End Sub

    Private Sub tbD_CLOSE_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSE_C.LostFocus

        FormatInputDate(tbD_CLOSE_C, True)

    End Sub

    Private Sub tbD_CLOSE_C_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSE_C.TextChanged

        FiltrInputDate(tbD_CLOSE_C)

    End Sub

    Private Sub tbD_CLOSE_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_CLOSE_PO.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbD_OFORM_PEREVOD_BEG.Focus()
        End If

    End Sub

    Private Sub tbD_CLOSE_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSE_PO.LostFocus

        FormatInputDate(tbD_CLOSE_PO, True)

    End Sub

    Private Sub tbD_CLOSE_PO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSE_PO.TextChanged

        FiltrInputDate(tbD_CLOSE_PO)

    End Sub

    ''' <summary>
    ''' Keeps the whole current row highlighted when the current cell moves; the Paint handler below
    ''' re-applies the same highlight after each repaint.
    ''' </summary>
    Private Sub GridPrintDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridPrintDoc.CurrentCellChanged

        If GridPrintDoc.CurrentRowIndex >= 0 Then
            GridPrintDoc.Select(GridPrintDoc.CurrentRowIndex)
        End If

    End Sub

    Private Sub ChkPrintToFile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkPrintToFile.CheckedChanged

        PathEnabled()

    End Sub

    ''' <summary>
    ''' Syncs the output controls with the checkboxes: the folder, browse and per-client options
    ''' follow file output, and the format radios show only for file output. The XLS radio shows
    ''' only when the stored format is already XLS.
    ''' </summary>
    Private Sub PathEnabled()

        If ChkPrintToFile.Checked Then
            tbPathToFile.Enabled = True
            BtnFolderBrowser.Enabled = True
            chkCreateDirectory.Enabled = True
        Else
            tbPathToFile.Enabled = False
            BtnFolderBrowser.Enabled = False
            chkCreateDirectory.Enabled = False
        End If
        If ChkPrintToFile.Checked Then
            lbFormat.Visible = True
            RadiobtnDOC.Visible = True
            RadiobtnPDF.Visible = True
            If StreamPrintPSandVBKType.Trim.Length > 0 AndAlso StreamPrintPSandVBKType = "XLS" Then
                RadiobtnXLS.Visible = True
            End If
        Else
            lbFormat.Visible = False
            RadiobtnDOC.Visible = False
            RadiobtnPDF.Visible = False
            RadiobtnXLS.Visible = False
        End If
        ' With XML as the only chosen kind, printer output is unchecked and locked, matching the
        ' rule in MakeStreamPrint.
        If Not ChkPrintPS.Checked And Not ChkPrintVBK.Checked And chkVBKxml.Checked Then ' При формировании xml-файлов ВБК должен быть указан способ формирования "В файл"
            ChkPrintToPrinter.Checked = False
            ChkPrintToPrinter.Enabled = False
        Else
            ChkPrintToPrinter.Enabled = True
        End If

    End Sub

    Private Sub BtnFolderBrowser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click

        ' A trailing backslash is removed before testing the folder, and the dialog starts there
        ' only when Dir finds it; errors from that test are ignored and the dialog opens with its
        ' default folder.
        Dim StartPath As String = tbPathToFile.Text.Trim
        If StartPath.Length > 0 Then
            If StartPath.Substring(StartPath.Length - 1, 1) = "\" Then
                StartPath = StartPath.Substring(0, StartPath.Length - 1)
            End If
            Try
                If Dir(StartPath, FileAttribute.Directory).Trim.Length Then
                    Me.FolderBrowserDialog1.SelectedPath = StartPath
                End If
            Catch ex As Exception
            End Try
        End If

        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            tbPathToFile.Text = Me.FolderBrowserDialog1.SelectedPath
        End If
        ' The dialog is disposed after each use.
        FolderBrowserDialog1.Dispose()

    End Sub

    Private Sub FrmStreamPrintPSandVBK_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

    End Sub

    Private Sub GridPrintDoc_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GridPrintDoc.Paint

        If GridPrintDoc.CurrentRowIndex >= 0 Then
            GridPrintDoc.Select(GridPrintDoc.CurrentRowIndex)
        End If

    End Sub

    Private Sub RadiobtnOpenPS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadiobtnOpenPS.CheckedChanged

        ' Closing dates are cleared and locked for the open-records filter, so DefParam sends no
        ' closing-date range.
        tbD_CLOSE_C.Text = "" : tbD_CLOSE_C.Enabled = False
        tbD_CLOSE_PO.Text = "" : tbD_CLOSE_PO.Enabled = False

    End Sub

    Private Sub RadiobtnClosePS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadiobtnClosePS.CheckedChanged

        ' The closed and all radios unlock the closing-date boxes but keep their text.
        tbD_CLOSE_C.Enabled = True
        tbD_CLOSE_PO.Enabled = True


    End Sub

    Private Sub RadiobtnAllPS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadiobtnAllPS.CheckedChanged

        tbD_CLOSE_C.Enabled = True
        tbD_CLOSE_PO.Enabled = True


    End Sub

    ''' <summary>
    ''' Ticks every row through the fixed column index 2 and clears row highlights, then makes row 0
    ''' current and selected when rows exist.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Dim i As Integer = 0
        Dim c As Integer = 2
        Cursor.Current = Cursors.WaitCursor
        For i = 0 To Count - 1
            GridPrintDoc.Item(i, c) = True
            GridPrintDoc.UnSelect(i)
        Next
        If Count > 0 Then
            GridPrintDoc.CurrentRowIndex = 0
            GridPrintDoc.Select(0)
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same as select-all but clears each tick.
    ''' </summary>
    Private Sub btnUnSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click
        Dim i As Integer = 0
        Dim c As Integer = 2
        Cursor.Current = Cursors.WaitCursor
        For i = 0 To Count - 1
            GridPrintDoc.Item(i, c) = False
            GridPrintDoc.UnSelect(i)
        Next
        If Count > 0 Then
            GridPrintDoc.CurrentRowIndex = 0
            GridPrintDoc.Select(0)
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadiobtnXLS.CheckedChanged

    End Sub

    Private Sub tbD_OFORM_PEREVOD_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_OFORM_PEREVOD_BEG.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbD_OFORM_PEREVOD_END.Focus()
        End If

    End Sub

    Private Sub tbD_OFORM_PEREVOD_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_OFORM_PEREVOD_BEG.LostFocus

        FormatInputDate(tbD_OFORM_PEREVOD_BEG, True)

    End Sub

    Private Sub tbD_OFORM_PEREVOD_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_OFORM_PEREVOD_END.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbD_PS_MOD_BEG.Focus()
        End If

    End Sub

    Private Sub tbD_OFORM_PEREVOD_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_OFORM_PEREVOD_END.LostFocus

        FormatInputDate(tbD_OFORM_PEREVOD_END, True)

    End Sub

    Private Sub tbD_OFORM_PEREVOD_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_OFORM_PEREVOD_BEG.TextChanged

        FiltrInputDate(tbD_OFORM_PEREVOD_BEG)

    End Sub

    Private Sub tbD_OFORM_PEREVOD_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_OFORM_PEREVOD_END.TextChanged

        FiltrInputDate(tbD_OFORM_PEREVOD_END)

    End Sub

    Private Sub cmbGroups_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbGroups.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If


    End Sub

    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGroups.SelectedIndexChanged

        FillResidents()

    End Sub

    ''' <summary>
    ''' Refills the resident combo for the chosen group, or for all groups with -1 when "&lt; все
    ''' &gt;" is chosen. DS_Residents is cleared first so its rows stay aligned with the combo items
    ''' after "&lt; все &gt;".
    ''' </summary>
    Private Sub FillResidents()
        Dim Group_id As Integer = -1

        If cmbGroups.SelectedIndex > 0 Then
            Group_id = CType(DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID"), Integer)
        End If

        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()

        ' On a non-zero result the combo is left empty and the find button disabled; Check then
        ' rejects filtering because the resident text is empty.
        If Read_Residents(cmbResidents, DS_Residents, True, Group_id) <> 0 Then cmbResidents.Items.Clear() : btnFindResident.Enabled = False : Exit Sub
        cmbResidents.SelectedIndex = 0
        btnFindResident.Enabled = True

    End Sub

    Private Sub btnFindG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindG.Click


        FindInCmb(cmbGroups, False, False, "", Nothing)

    End Sub

    Private Sub tbD_PS_MOD_END_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PS_MOD_END.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbGroups.Focus()
        End If

    End Sub


    Private Sub tbD_PS_MOD_END_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_PS_MOD_END.LostFocus

        FormatInputDate(tbD_PS_MOD_END, True)

    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_PS_MOD_END.TextChanged

        FiltrInputDate(tbD_PS_MOD_END)


    End Sub


    Private Sub tbD_PS_MOD_BEG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PS_MOD_BEG.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbD_PS_MOD_END.Focus()
        End If

    End Sub


    Private Sub tbD_PS_MOD_BEG_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_PS_MOD_BEG.LostFocus

        FormatInputDate(tbD_PS_MOD_BEG, True)

    End Sub

    Private Sub tbD_PS_MOD_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_PS_MOD_BEG.TextChanged

        FiltrInputDate(tbD_PS_MOD_BEG)

    End Sub

    Private Sub ChkPrintToPrinter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkPrintToPrinter.CheckedChanged
        If ChkPrintToPrinter.Checked Then
            lbCopies.Visible = True
            nudCopies.Visible = True
            ' The copy count is reset to 1 each time printer output is turned on.
            nudCopies.Value = 1
        Else
            lbCopies.Visible = False
            nudCopies.Visible = False
        End If
    End Sub

    Private Sub chkVBKxml_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVBKxml.CheckedChanged
        ' Each output-kind checkbox reruns PathEnabled so the printer lock for XML-only output
        ' stays current.
        PathEnabled()
    End Sub

    Private Sub ChkPrintPS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkPrintPS.CheckedChanged
        PathEnabled()
    End Sub

    Private Sub ChkPrintVBK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkPrintVBK.CheckedChanged
        PathEnabled()
    End Sub
End Class
