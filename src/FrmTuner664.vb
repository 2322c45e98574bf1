' Shows the form-664 settings (currency code, name, opening balance, account type) for the current
' bank and the reporting month held in Tuner664_Year and Tuner664_Month. The shared FGrid, FTS and
' FTSColumnsCount let the shared FillTunerGrid and SearchInTunerGrid work on the grid without a
' form reference. Load must assign FGrid before the first fill. Delete, delete-all and
' fill-from-previous each run a stored procedure that returns an RC row; on RC 0 the grid is
' reloaded and the buttons are re-evaluated. Add and edit open FrmTuner664D modally after setting
' Tuner664Add.
Imports System.Data.SqlClient

Public Class FrmTuner664

    ''' <summary>
    ''' Set to Grid_Tuner664 in Load; it must be assigned before FillTunerGrid or SearchInTunerGrid
    ''' is called, since both read it.
    ''' </summary>
    Public Shared FGrid As DataGrid
    ''' <summary>
    ''' The table style built by the last FillTunerGrid, kept with FTSColumnsCount so that btnDel
    ''' can find the KVAL and TYPE_SCHET columns by name.
    ''' </summary>
    Public Shared FTS As DataGridTableStyle
    ''' <summary>
    ''' Number of column styles actually added by FillTunerGrid, 0 to 4, because only the four known
    ''' column names get a style.
    ''' </summary>
    Public Shared FTSColumnsCount As Integer = 0

    Private Sub FrmTuner664_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

    End Sub

    Private Sub FrmTuner664_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim mFileText As String = ""

        ' DefEnabledButton never touches btnAdd or btnRecalcRest, so for audit users this step
        ' alone keeps those two disabled.
        If BCCAS.Current.User.IsAUDIT = True Then
            btnAdd.Enabled = False
            btnEdit.Enabled = False
            btnDel.Enabled = False
            btnDelAll.Enabled = False
            btnRecalcRest.Enabled = False
        End If

        ' Expects a two-digit month; any other value, such as "1" or Nothing, leaves mFileText
        ' empty, and the label then starts with a space before the year.
        Select Case Tuner664_Month
            Case "01"
                mFileText = "Январь"

            Case "02"
                mFileText = "Февраль"

            Case "03"
                mFileText = "Март"

            Case "04"
                mFileText = "Апрель"

            Case "05"
                mFileText = "Май"

            Case "06"
                mFileText = "Июнь"

            Case "07"
                mFileText = "Июль"

            Case "08"
                mFileText = "Август"

            Case "09"
                mFileText = "Сентябрь"

            Case "10"
                mFileText = "Октябрь"

            Case "11"
                mFileText = "Ноябрь"

            Case "12"
                mFileText = "Декабрь"
        End Select
        ' FGrid must be set before FillTunerGrid, which binds and styles it.
        FGrid = Grid_Tuner664
        Me.lblYearMonth.Text = mFileText + " " + Tuner664_Year + " года"

        ' Filling comes first because DefEnabledButton reads the Count_664_TUNER that the fill
        ' sets.
        FillTunerGrid()
        DefEnabledButton()
    End Sub

    Public Shared Sub FillTunerGrid()
        Dim Ds As New DataSet
        Dim CommandText As String
        Dim DA As SqlDataAdapter
        Dim ctColumn As DataGridTextBoxColumn
        Dim ctTableStyle As DataGridTableStyle
        Dim IND As Integer

        Dim ColumnCount As Integer = 0

        ' Reset before the query, so that if the query throws, the count stays 0 and
        ' DefEnabledButton disables the row buttons.
        Count_664_TUNER = 0
        Dim ColumnName As String

        Try
            CommandText = "EXECUTE F664_TUNER_SELECT " & _
                          " @BANK_ID  = @BANK_ID," & _
                          " @YEAR     = @YEAR," & _
                          " @MONTH    = @MONTH"

            DA = New SqlClient.SqlDataAdapter(CommandText, gConString)
            DA.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            ' A Nothing year or month is sent as an empty string, so the parameter always carries
            ' a value.
            DA.SelectCommand.Parameters.AddWithValue("@YEAR", If(Tuner664_Year, ""))
            DA.SelectCommand.Parameters.AddWithValue("@MONTH", If(Tuner664_Month, ""))

            Ds.Clear()

            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(Ds, "F664_TUNER")

            ' The styles are cleared before rebinding and again before the new style is added, so
            ' the grid ends with exactly one style mapped to F664_TUNER.
            FGrid.TableStyles.Clear()
            FGrid.DataSource = Ds
            FGrid.DataMember = "F664_TUNER"

            ctTableStyle = New DataGridTableStyle
            ColumnCount = 0
            ctTableStyle.AllowSorting = True
            ctTableStyle.ReadOnly = True
            ctTableStyle.ColumnHeadersVisible = False
            ctTableStyle.MappingName = "F664_TUNER"
            ctTableStyle.RowHeadersVisible = True
            ctTableStyle.HeaderFont = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            ctTableStyle.AlternatingBackColor = Color.LightGray
            ctTableStyle.BackColor = Color.WhiteSmoke
            ctTableStyle.PreferredRowHeight = 19


            ' This row count bounds the loop in SearchInTunerGrid and decides the row selection
            ' below and the buttons in DefEnabledButton.
            Count_664_TUNER = Ds.Tables(0).Rows.Count

            ' Grid column positions follow the result's column order, not the Case order: a result
            ' of KVAL, NAMEV, REST_BEGIN, TYPE_SCHET gives indexes 0 to 3, which SearchInTunerGrid
            ' relies on. A result column with any other name gets no style and is not shown.
            For IND = 0 To Ds.Tables(0).Columns.Count - 1
                ctColumn = New DataGridTextBoxColumn
                ctColumn.ReadOnly = True
                ctColumn.NullText = ""
                ctColumn.Alignment = HorizontalAlignment.Left

                ' Trimmed, so a column name with padding still matches its Case.
                ColumnName = Trim(Ds.Tables(0).Columns(IND).ColumnName)

                Select Case ColumnName
                    Case "KVAL"
                        ctColumn.HeaderText = "Код валюты"
                        ctColumn.MappingName = "KVAL"
                        ctColumn.Width = 100
                        ctColumn.Alignment = HorizontalAlignment.Center
                        ctTableStyle.GridColumnStyles.Add(ctColumn)
                        ColumnCount = ColumnCount + 1

                    Case "NAMEV"
                        ctColumn.HeaderText = "Наименование валюты"
                        ctColumn.MappingName = "NAMEV"
                        ctColumn.Width = 150
                        ctTableStyle.GridColumnStyles.Add(ctColumn)
                        ColumnCount = ColumnCount + 1

                    Case "REST_BEGIN"
                        ctColumn.HeaderText = "Остатки на начало отчётного периода"
                        ctColumn.MappingName = "REST_BEGIN"
                        ctColumn.Width = 150
                        ctTableStyle.GridColumnStyles.Add(ctColumn)
                        ColumnCount = ColumnCount + 1

                    Case "TYPE_SCHET"
                        ctColumn.HeaderText = "Вид счёта"
                        ctColumn.MappingName = "TYPE_SCHET"
                        ctColumn.Width = 70
                        ctColumn.Alignment = HorizontalAlignment.Center
                        ctTableStyle.GridColumnStyles.Add(ctColumn)
                        ColumnCount = ColumnCount + 1

                End Select

            Next

            FTS = ctTableStyle
            FTSColumnsCount = ColumnCount
            FGrid.TableStyles.Clear()
            FGrid.TableStyles.Add(ctTableStyle)


            '-- Устанавливаем текущую строку
            If Count_664_TUNER > 0 Then
                FGrid.CurrentRowIndex = 0
                FGrid.Select(0)
            End If
            ' An empty list is not tabbed into, so the window opens on its buttons (Mono's DataGrid fails to take
            ' the focus with no rows).
            FGrid.TabStop = Count_664_TUNER > 0

        Catch ex As Exception
            ' The full exception text is shown; Exit Sub still runs the Finally block.
            MsgError("Ошибка чтения информации из таблицы F664_TUNER." + Chr(13) + Chr(10) + ex.ToString, "Сообщение об ошибке")
            Exit Sub

        Finally
            ' Runs on success and on error alike, including after the Exit Sub in the Catch.
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Scans every loaded row, unselecting each, and compares the trimmed cells at fixed positions
    ''' 0 (KVAL) and 3 (TYPE_SCHET) with the arguments. When several rows match, the last one wins
    ''' because ind_find is overwritten. With no match it falls back to row 0, and with an empty
    ''' grid it selects nothing.
    ''' </summary>
    Public Shared Sub SearchInTunerGrid(ByVal strVALK As String, ByVal TypeSchet As String)
        Dim IsFind As Boolean
        Dim ind_find As Integer

        IsFind = False

        For i As Integer = 0 To (Count_664_TUNER - 1)

            FGrid.UnSelect(i)

            If FGrid.Item(i, 0).ToString.Trim = strVALK And FGrid.Item(i, 3).ToString.Trim = TypeSchet Then
                IsFind = True
                ind_find = i
            End If

        Next

        '-- Устанавливаем найденную строку

        If IsFind = True Then
            FGrid.CurrentRowIndex = ind_find
            FGrid.Select(ind_find)
            Exit Sub
        End If

        '-- Устанавливаем текущую строку
        If Count_664_TUNER > 0 Then
            FGrid.CurrentRowIndex = 0
            FGrid.Select(0)
        End If


    End Sub

    ''' <summary>
    ''' Depends on Count_664_TUNER and on whether the user is an audit user. It is called after each change because the row count may
    ''' have changed.
    ''' </summary>
    Private Sub DefEnabledButton()
        ' Only the three row-dependent buttons are set here; btnAdd and btnRecalcRest keep the
        ' state Load gave them.
        If Count_664_TUNER > 0 AndAlso Not BCCAS.Current.User.IsAUDIT Then
            btnEdit.Enabled = True
            btnDel.Enabled = True
            btnDelAll.Enabled = True
        Else
            btnEdit.Enabled = False
            btnDel.Enabled = False
            btnDelAll.Enabled = False
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        '-- Тип формы: Добавление записи
        Tuner664Add = True
        '-- Вызываем модальную форму редактирования информации в таблице F664_TUNER
        Dim fr As New FrmTuner664D(Tuner664_Year, Tuner664_Month)
        ' ShowDialog blocks until the editor closes, so DefEnabledButton then sees whatever
        ' Count_664_TUNER holds at that point.
        fr.ShowDialog()
        '-- Устанавливаем доступность кнопок
        DefEnabledButton()
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim Ds As New DataSet
        Dim CommandText As String
        Dim DA As SqlDataAdapter
        Dim RC As Integer

        '-- Вопрос пользователю
        If MsgBox("Вы действительно хотите удалить текущую строку ?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Удаление текущей строки") <> vbOK Then Exit Sub

        Try
            '-- Изменяем информацию в таблице F664_TUNER
            CommandText = "EXECUTE F664_TUNER_DELETE_KVAL " & _
                        " @BANK_ID     = @BANK_ID," & _
                        " @YEAR        = @YEAR," & _
                        " @MONTH       = @MONTH," & _
                        " @KVAL        = @KVAL," & _
                        " @TYPE_SCHET  = @TYPE_SCHET," & _
                        " @RC          = 0"

            DA = New SqlClient.SqlDataAdapter(CommandText, gConString)
            DA.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            DA.SelectCommand.Parameters.AddWithValue("@YEAR", If(Tuner664_Year, ""))
            DA.SelectCommand.Parameters.AddWithValue("@MONTH", If(Tuner664_Month, ""))
            ' The row to delete is identified by its trimmed KVAL and TYPE_SCHET, read from the
            ' current row at the positions GetColNumberByName gives for the current style.
            DA.SelectCommand.Parameters.AddWithValue("@KVAL", FGrid.Item(FGrid.CurrentRowIndex, GetColNumberByName(FTS, FTSColumnsCount, "KVAL")).ToString.Trim)
            DA.SelectCommand.Parameters.AddWithValue("@TYPE_SCHET", FGrid.Item(FGrid.CurrentRowIndex, GetColNumberByName(FTS, FTSColumnsCount, "TYPE_SCHET")).ToString.Trim)
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(Ds)

            ' The procedure's outcome comes back as the RC column of the first returned row; if no
            ' row comes back, the exception is caught below and shown.
            RC = System.Convert.ToInt32(Ds.Tables(0).Rows(0).Item("RC"))

            ' An RC other than 0 or 10 shows no message and does not reload the grid.
            Select Case RC

                Case 0
                    '-- Обновление списка счетов
                    FillTunerGrid()
                    '-- Устанавливаем доступность кнопок
                    DefEnabledButton()
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, "Удаление текущей строки")

                Case 10
                    MsgError("Ошибка при удалении.", "Удаление текущей строки")

            End Select

        Catch ex As Exception
            MsgError("Ошибка при удалении." + Chr(13) + Chr(10) + ex.ToString, "Удаление текущей строки")

        Finally
            gConString.Close()
        End Try


    End Sub

    Private Sub btnDelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelAll.Click
        Dim Ds As New DataSet
        Dim CommandText As String
        Dim DA As SqlDataAdapter
        Dim RC As Integer

        '-- Вопрос пользователю
        If MsgBox("Вы действительно хотите удалить все строки ?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Удаление всех строк") <> vbOK Then Exit Sub

        Try
            '-- Изменяем информацию в таблице F664_TUNER
            CommandText = "EXECUTE F664_TUNER_DELETE_ALL " & _
                        " @BANK_ID     = @BANK_ID," & _
                        " @YEAR     = @YEAR," & _
                        " @MONTH    = @MONTH," & _
                        " @RC          = 0"

            DA = New SqlClient.SqlDataAdapter(CommandText, gConString)
            DA.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            DA.SelectCommand.Parameters.AddWithValue("@YEAR", If(Tuner664_Year, ""))
            DA.SelectCommand.Parameters.AddWithValue("@MONTH", If(Tuner664_Month, ""))
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(Ds)

            ' Same RC convention as btnDel: 0 reloads, 10 reports an error, and any other value
            ' passes silently.
            RC = System.Convert.ToInt32(Ds.Tables(0).Rows(0).Item("RC"))

            Select Case RC

                Case 0
                    '-- Обновление списка счетов
                    FillTunerGrid()
                    '-- Устанавливаем доступность кнопок
                    DefEnabledButton()
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, "Удаление всех строки")

                Case 10
                    MsgError("Ошибка при удалении.", "Удаление всех строк")
            End Select

        Catch ex As Exception
            MsgError("Ошибка при удалении." + Chr(13) + Chr(10) + ex.ToString, "Удаление всех строки")

        Finally
            gConString.Close()
        End Try
    End Sub

    Private Sub btnRecalcRest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecalcRest.Click
        Dim Ds As New DataSet
        Dim CommandText As String
        Dim DA As SqlDataAdapter
        Dim RC As Integer

        ' Unlike the deletes, this action asks for no confirmation before changing the table.
        Try
            '-- Заполняем информацией из предыдущего отчётного периода
            CommandText = "EXECUTE F664_TUNER_FILL_PREVIOUS " & _
                        "@BANK_ID     = @BANK_ID," & _
                        " @YEAR     = @YEAR," & _
                        " @MONTH    = @MONTH," & _
                        " @RC          = 0"

            DA = New SqlClient.SqlDataAdapter(CommandText, gConString)
            DA.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            DA.SelectCommand.Parameters.AddWithValue("@YEAR", If(Tuner664_Year, ""))
            DA.SelectCommand.Parameters.AddWithValue("@MONTH", If(Tuner664_Month, ""))
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(Ds)

            RC = System.Convert.ToInt32(Ds.Tables(0).Rows(0).Item("RC"))

            ' Each RC has its own meaning: 10 is an update failure, 20 an insert failure, 30 means
            ' no data for the previous period. Only 0 reloads the grid.
            Select Case RC
                Case 0
                    '-- Обновление списка счетов
                    FillTunerGrid()
                    '-- Устанавливаем доступность кнопок
                    DefEnabledButton()
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, "Заполнение информацией из предыдущего отчётного периода")

                Case 10
                    MsgError("Ошибка обновления информации в таблице F664_TUNER.", "Заполнение информацией из предыдущего отчётного периода")
                    Exit Sub

                Case 20
                    MsgError("Ошибка добавления информации в таблицу F664_TUNER.", "Заполнение информацией из предыдущего отчётного периода")

                Case 30
                    MsgError("Информация за предыдущий отчётный период не найдена.", "Заполнение информацией из предыдущего отчётного периода")
            End Select

        Catch ex As Exception
            MsgError("Ошибка при заполнении информацией из предыдущего отчётного периода." + Chr(13) + Chr(10) + ex.ToString, "Заполнение информацией из предыдущего отчётного периода")

        Finally
            gConString.Close()
        End Try
    End Sub

    Private Sub Grid_Tuner664_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid_Tuner664.CurrentCellChanged
        ' Selecting the whole row of the current cell may throw, for example with no current row;
        ' On Error Resume Next ignores that.
        On Error Resume Next
        FGrid.Select(FGrid.CurrentRowIndex)
        On Error GoTo 0

    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click

        '-- Тип формы: Коррекция данных
        Tuner664Add = False
        '-- Вызываем модальную форму редактирования информации в таблице F664_TUNER
        Dim fr As New FrmTuner664D(Tuner664_Year, Tuner664_Month)
        fr.ShowDialog()

        '-- Устанавливаем доступность кнопок
        DefEnabledButton()
    End Sub

    Private Sub FrmTuner664_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter keypresses that reach the form are marked handled, so they go no further.
        If (e.KeyChar = vbCr) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Grid_Tuner664_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Grid_Tuner664.KeyDown

        ' Enter in the grid moves focus forward to the next tab-stop control, wrapping at the end,
        ' instead of moving between rows.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub Grid_Tuner664_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Grid_Tuner664.Paint
        ' Reselects the current row on every repaint so its highlight stays visible; a
        ' CurrentRowIndex of -1 (no current row) is skipped.
        If FGrid.CurrentRowIndex >= 0 Then
            FGrid.Select(FGrid.CurrentRowIndex)
        End If
    End Sub

    Private Sub Grid_Tuner664_DoubleClick(sender As Object, e As System.EventArgs) Handles Grid_Tuner664.DoubleClick
        ' A double-click with no current row, such as on an empty grid, or by an audit user, does
        ' not open the editor.
        If Grid_Tuner664.CurrentRowIndex < 0 OrElse Not btnEdit.Enabled Then
            Exit Sub
        End If

        '-- Тип формы: Коррекция данных
        Tuner664Add = False
        '-- Вызываем модальную форму редактирования информации в таблице F664_TUNER
        Dim fr As New FrmTuner664D(Tuner664_Year, Tuner664_Month)
        fr.ShowDialog()

        '-- Устанавливаем доступность кнопок
        DefEnabledButton()
    End Sub
End Class
