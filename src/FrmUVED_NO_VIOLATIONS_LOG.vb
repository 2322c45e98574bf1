' Shows a per-bank log of generated notices in a grid, filtered by resident, creation-date range,
' user and action type (printer or file). Rows are removed one at a time or all at once through
' the UVED_NO_VIOLATIONS_LOG_DELETE procedure. Load fills the three filter lists, snapshots the
' starting filter with LastVariantFiltr and loads the grid. BtnFilter and BtnClearAll reload the
' grid and re-snapshot the filter only when the load succeeded. Both delete buttons first call
' CompareWithLastVariantFiltr, so a delete only runs while the controls still match the filter the
' grid was loaded with. A delete that returns RC 0 reloads the grid.
Imports System.Runtime.InteropServices
Imports System.Convert
Imports BCCAS
Imports BCCAS.Data
Imports Microsoft.VisualBasic.CompilerServices

Public Class FrmUVED_NO_VIOLATIONS_LOG
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row count from the last successful FillGrid; the position label and the NAMER label read it.
    ''' </summary>
    Dim Items_Count As Integer = 0
    ''' <summary>
    ''' Set to True only after the select query returns status 0; the filter and clear buttons
    ''' re-snapshot the filter only when it is True.
    ''' </summary>
    Dim bFillOk As Boolean = False
    ''' <summary>
    ''' The s* fields hold filter values as SQL literal text filled by DefParam: the resident id or
    ''' NULL, dates or NULL, the user name in single quotes or NULL, and the type as "1", "2" or
    ''' NULL.
    ''' </summary>
    Dim sRESIDENT_ID As String = ""
    Dim sDATE_MAKE_C As String = ""
    Dim sDATE_MAKE_PO As String = ""
    Dim sUSER As String = ""
    Dim sTypeDoing As String = ""
    ''' <summary>
    ''' The mem* fields are the filter snapshot taken by LastVariantFiltr after a successful load.
    ''' CompareWithLastVariantFiltr checks the controls against them before any delete.
    ''' </summary>
    Dim memRESIDENT_ID As String = ""
    Dim memDATE_MAKE_C As String = ""
    Dim memDATE_MAKE_PO As String = ""
    Dim memUSER As String = ""
    Dim memTypeDoing As String = ""

    ''' <summary>
    ''' Resident rows loaded by Read_Residents. Combo item i matches row i - 1 because item 0 is the
    ''' "&lt; все &gt;" entry added first.
    ''' </summary>
    Dim DS_Residents As New DataSet

#Region " Код формы "

    Private Sub FrmUVED_NO_VIOLATIONS_LOG_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        cmbResidents.Items.Clear()            'Заполним список клиентов
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()
        ' If the resident list fails to load, the combo is emptied and Load stops, so the user and
        ' type lists stay unfilled and no grid load or filter snapshot happens.
        If Read_Residents(cmbResidents, DS_Residents, True, -1) <> 0 Then
            cmbResidents.Items.Clear()
            Exit Sub
        End If
        cmbResidents.SelectedIndex = 0

        cmbUSER.Items.Clear()                   'Заполним список пользователей
        cmbUSER.Items.Add("< все >")
        If USERSReadForUVED_NO_VIOLATIONS_LOG(cmbUSER) = 0 Then
            cmbUSER.SelectedIndex = 0
        Else
            cmbUSER.Items.Clear()
        End If

        ' The item order sets the type code: index 1 (printer) sends 1, index 2 (file) sends 2,
        ' and the blank index 0 sends no type.
        cmbTypeDoing.Items.Clear()
        cmbTypeDoing.Items.Add("")
        cmbTypeDoing.Items.Add("ПЕЧАТЬ НА ПРИНТЕР")
        cmbTypeDoing.Items.Add("ЗАПИСЬ В ФАЙЛ")
        cmbTypeDoing.SelectedIndex = 0

        ' Snapshot taken before the first load, so an immediate delete compares against the "all"
        ' filter the grid is about to show.
        LastVariantFiltr()                  'Сохраняем в переменных отобранную информацию

        Call FillGrid(False)
        SetLabelsBold(Me)
    End Sub

    ''' <summary>
    ''' Queries UVED_NO_VIOLATIONS_LOG_SELECT with the current filter controls and binds the result
    ''' to GridDoc. It also updates the count and name labels and the delete buttons. pFlagShowMsg
    ''' only controls the "nothing found" message for an empty result.
    ''' </summary>
    Private Sub FillGrid(ByVal pFlagShowMsg As Boolean)

        ' Labels, count and bFillOk are reset first, so a failed query leaves them showing no rows
        ' and marked as not loaded.
        LbCount.Text = ""
        LbNAMER.Text = ""
        Items_Count = 0
        bFillOk = False
        Cursor.Current = Cursors.WaitCursor

        Dim lRESIDENT_ID As Integer = 0
        Dim lTypeDoing As Int16 = 0

        ' Index 0 ("< все >") leaves lRESIDENT_ID at 0, which is sent as DBNull below.
        If cmbResidents.SelectedIndex > 0 Then
            lRESIDENT_ID = CType(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID"), Integer)
        End If

        Select Case cmbTypeDoing.SelectedIndex
            Case 1
                lTypeDoing = 1
            Case 2
                lTypeDoing = 2
            Case Else
                lTypeDoing = 0
        End Select

        Try

            Dim cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.UVED_NO_VIOLATIONS_LOG_SELECT ", CommandType.StoredProcedure)
            With cmd.Parameters

                .AddWithValue("@BANK_ID", Current.Bank.ID)
                .AddWithValue("@RESIDENT_ID", IIf(lRESIDENT_ID > 0, lRESIDENT_ID, DBNull.Value))
                ' Dates are parsed from dd.MM.yyyy text. An empty box sends DBNull, leaving that
                ' side of the range open.
                .AddWithValue("@DATE_MAKE_BEG", If(tbDATE_MAKE_C.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbDATE_MAKE_C.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
                ' The end bound is the "по" date shifted by one day through
                ' DDdotMMdotYYYY_Plus_N_Day. This is the same start-to-next-day window that BtnDel
                ' builds with AddDays(1).
                .AddWithValue("@DATE_MAKE_END", If(tbDATE_MAKE_PO.Text.Trim.Length > 0,
                                                   BCCAS.Convert.Date.FromString(DDdotMMdotYYYY_Plus_N_Day(tbDATE_MAKE_PO.Text.Trim, 1), "dd.MM.yyyy"), DBNull.Value))
                .AddWithValue("@TYPE", IIf(lTypeDoing > 0, lTypeDoing, DBNull.Value))
                ' A user is sent only when a real list entry is selected and the text is not
                ' blank. Otherwise all users match.
                .AddWithValue("@UID_NAME", IIf(cmbUSER.SelectedIndex > 0 And cmbUSER.Text.Trim.Length > 0, cmbUSER.Text.Trim, DBNull.Value))

                Dim query = BCCAS.Security.Sql.ExecuteQuery(cmd)

                If query.Status = 0 Then
                    GridDoc.UpdateDataSource(query.DT)
                    bFillOk = True
                    Items_Count = GridDoc.RowCount
                    ' Shows "current / total". For example, three rows with the first one current
                    ' gives "1 / 3", and an empty result gives "0 / 0".
                    LbCount.Text = IIf(Items_Count = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & Items_Count.ToString
                    LbNAMER.Text = ""
                    If Items_Count > 0 Then
                        LbNAMER.Text = IIf(Items_Count = 0, "", IIf(Items_Count = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString))
                    End If

                    ' Delete buttons are enabled only when rows exist.
                    If Items_Count > 0 Then
                        BtnDel.Enabled = True
                        BtnDelAll.Enabled = True
                    Else
                        BtnDel.Enabled = False
                        BtnDelAll.Enabled = False
                        If pFlagShowMsg Then MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information, Text)
                    End If
                Else
                    ' On a failed query the sub leaves here, before the audit check below, so the
                    ' delete buttons keep their earlier state and bFillOk stays False.
                    BCCAS.Message.[Error]("Произошла ошибка при считывании информации из базы данных.", query.Error, Text)
                    Exit Sub
                End If
            End With
            ' Audit users never get the delete buttons, even when rows were found.
            If Current.User.IsAUDIT Then
                BtnDel.Enabled = False
                BtnDelAll.Enabled = False
            End If
        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы UVED_NO_VIOLATIONS_LOG." & Chr(13) & Chr(10) & ex.ToString, Text)
        Finally
            ' The Finally block runs on every path, including the early Exit Sub, so the shared
            ' connection is closed and the cursor restored.
            gConString.Close()
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Converts the filter controls into SQL literal strings in the s* fields. For example, a
    ''' selected user OPER1 becomes "'OPER1'", and an empty start date becomes "NULL". The end date
    ''' gets the same one-day shift as in FillGrid.
    ''' </summary>
    Public Sub DefParam()
        If cmbResidents.SelectedIndex > 0 Then
            sRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim
        Else
            sRESIDENT_ID = "NULL"
        End If
        'Дата формирования уведомления:
        If tbDATE_MAKE_C.Text.Trim.Length > 0 Then
            sDATE_MAKE_C = FormatDateForSQL(tbDATE_MAKE_C.Text.Trim)
        Else
            sDATE_MAKE_C = "NULL"
        End If
        If tbDATE_MAKE_PO.Text.Trim.Length > 0 Then
            sDATE_MAKE_PO = FormatDateForSQL(DDdotMMdotYYYY_Plus_N_Day(tbDATE_MAKE_PO.Text.Trim, 1))
        Else
            sDATE_MAKE_PO = "NULL"
        End If
        'Пользователь:
        If cmbUSER.SelectedIndex > 0 And cmbUSER.Text.Trim.Length > 0 Then
            sUSER = "'" & cmbUSER.Text.Trim & "'"
        Else
            sUSER = "NULL"
        End If
        Select Case cmbTypeDoing.SelectedIndex
            Case 1
                sTypeDoing = "1"
            Case 2
                sTypeDoing = "2"
            Case Else
                sTypeDoing = "NULL"
        End Select
    End Sub

    ''' <summary>
    ''' Deletes the log entry in the grid's current row. The row's resident, notice id, year, month,
    ''' user and type are passed, together with a one-day window around the row's creation date.
    ''' </summary>
    Private Sub BtnDel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDel.Click
        Dim lDS_del As New DataSet
        Dim lRC As Int32
        Dim lRegimeCaption As String = "Удаление информации из Журнала формирования уведомлений об отсутствии нарушений"
        Dim sTypeDoing As String = ""
        ' Refuses to delete if the filter controls no longer match what the grid was loaded with.
        If CompareWithLastVariantFiltr() = False Then Exit Sub
        ' DefaultButton2 makes Cancel the default, so pressing Enter does not confirm the delete.
        If MsgBox("Вы действительно хотите удалить текущую строку из Журнала формирования уведомлений об отсутствии нарушений ?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, lRegimeCaption) = MsgBoxResult.Ok Then
            Try
                ' The type code is taken from the row's displayed action text: "ЗАПИСЬ В ФАЙЛ"
                ' gives 2, and any other text gives 1.
                If GridDoc.CurrentRow.Cells("TYPE_DOING").FormattedValue.ToString.ToUpper = "ЗАПИСЬ В ФАЙЛ" Then
                    sTypeDoing = "2"
                Else
                    sTypeDoing = "1"
                End If
                Dim lDATE_MAKE_C As Date
                Dim lDATE_MAKE_PO As Date
                'Дата формирования уведомления:
                lDATE_MAKE_C = CDate(GridDoc.CurrentRow.Cells("DATE_MAKE").Value).Date
                lDATE_MAKE_PO = lDATE_MAKE_C.AddDays(1)
                ' The procedure is run as command text through a data adapter, so its output is
                ' read back as a result set. The named arguments are bound below in a different
                ' order, which does not matter for named SqlParameters.
                Dim sqlCom As New SqlClient.SqlDataAdapter("EXECUTE UVED_NO_VIOLATIONS_LOG_DELETE  @BANK_ID          =  @BANK_ID" _
                                                             & ", @RESIDENT_ID      =  @RESIDENT_ID" _
                                                             & ",  @YEAR             =  @YEAR" _
                                                             & ", @MONTH            =  @MONTH" _
                                                             & ", @UVED_ID          =  @UVED_ID" _
                                                             & ",  @DATE_MAKE_BEG    =  @DATE_MAKE_BEG" _
                                                             & ", @DATE_MAKE_END    =  @DATE_MAKE_END" _
                                                             & ", @TYPE             =  @TYPE" _
                                                             & ", @UID_NAME         =  @UID_NAME" _
                                                             & ", @RC               = 0" _
                                                             , gConString)
                sqlCom.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
                sqlCom.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", GridDoc.CurrentRow.Cells("RESIDENT_ID").Value)
                sqlCom.SelectCommand.Parameters.AddWithValue("@UVED_ID", GridDoc.CurrentRow.Cells("UVED_ID").Value)
                sqlCom.SelectCommand.Parameters.AddWithValue("@DATE_MAKE_BEG", lDATE_MAKE_C)
                sqlCom.SelectCommand.Parameters.AddWithValue("@DATE_MAKE_END", lDATE_MAKE_PO)
                sqlCom.SelectCommand.Parameters.AddWithValue("@TYPE", System.Convert.ToInt16(sTypeDoing))
                ' Year, month and user are passed as the grid's formatted display text, not as the
                ' raw cell values.
                sqlCom.SelectCommand.Parameters.AddWithValue("@YEAR", GridDoc.CurrentRow.Cells("YEAR").FormattedValue.ToString)
                sqlCom.SelectCommand.Parameters.AddWithValue("@MONTH", GridDoc.CurrentRow.Cells("MONTH").FormattedValue.ToString)
                sqlCom.SelectCommand.Parameters.AddWithValue("@UID_NAME", GridDoc.CurrentRow.Cells("UID_NAME").FormattedValue.ToString)
                lDS_del.Clear()
                sqlCom.SelectCommand.CommandTimeout = gCommandTimeout
                sqlCom.Fill(lDS_del)
                ' The outcome code is read from the RC column of the first returned row. If no
                ' rows come back, the indexing throws and the Catch block reports the error.
                lRC = System.Convert.ToInt32(lDS_del.Tables(0).Rows(0).Item("RC"))
                ' RC 0 reloads the grid and confirms. RC 10 shows an error. Any other code shows
                ' nothing and leaves the grid unchanged.
                If lRC = 0 Then
                    Call FillGrid(False)
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, lRegimeCaption)
                ElseIf lRC = 10 Then
                    MsgError("Ошибка при удалении информации.", lRegimeCaption)
                    Exit Sub
                End If
            Catch ex As Exception
                MsgError("Ошибка при удалении информации из Журнала формирования уведомлений об отсутствии нарушений." & Chr(13) & Chr(10) & ex.ToString, lRegimeCaption)
                Exit Sub
            Finally
                gConString.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Deletes every log entry matching the current filter. The filter is rebuilt from the
    ''' controls, which the guard below has confirmed still match the loaded grid.
    ''' </summary>
    Private Sub BtnDelAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDelAll.Click
        Dim lDS_del As New DataSet
        Dim lRC As Int32
        Dim lRegimeCaption As String = "Удаление информации из Журнала формирования уведомлений об отсутствии нарушений."
        If CompareWithLastVariantFiltr() = False Then Exit Sub
        If MsgBox("Вы действительно хотите удалить все строки ?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, lRegimeCaption) = MsgBoxResult.Ok Then
            Try
                Call DefParam()
                ' UVED_ID is fixed to NULL and no year or month is passed, so the procedure gets
                ' only the filter values, unlike the single-row delete.
                Dim sqlCom As New SqlClient.SqlDataAdapter("EXECUTE UVED_NO_VIOLATIONS_LOG_DELETE  @BANK_ID         =  @BANK_ID" _
                                                             & ", @RESIDENT_ID     =  @RESIDENT_ID" _
                                                             & ", @UVED_ID         =  NULL" _
                                                             & ", @DATE_MAKE_BEG   =  @DATE_MAKE_BEG" _
                                                             & ", @DATE_MAKE_END   =  @DATE_MAKE_END" _
                                                             & ", @TYPE            =  @TYPE" _
                                                             & ", @UID_NAME        =  @UID_NAME" _
                                                             & ", @RC              = 0" _
                                                             , gConString)
                sqlCom.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
                ' Resident, date and user values follow the same rules as FillGrid, so the delete
                ' covers the same set of rows the grid shows.
                sqlCom.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", If(cmbResidents.SelectedIndex > 0, DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID"), DBNull.Value))
                sqlCom.SelectCommand.Parameters.AddWithValue("@DATE_MAKE_BEG", If(tbDATE_MAKE_C.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbDATE_MAKE_C.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
                sqlCom.SelectCommand.Parameters.AddWithValue("@DATE_MAKE_END", If(tbDATE_MAKE_PO.Text.Trim.Length > 0,
                                                   BCCAS.Convert.Date.FromString(DDdotMMdotYYYY_Plus_N_Day(tbDATE_MAKE_PO.Text.Trim, 1), "dd.MM.yyyy"), DBNull.Value))
                ' The combo index is sent directly as the type code, which relies on index 1 being
                ' printer and index 2 being file.
                sqlCom.SelectCommand.Parameters.AddWithValue("@TYPE", IIf(cmbTypeDoing.SelectedIndex = 1 Or cmbTypeDoing.SelectedIndex = 2, CShort(cmbTypeDoing.SelectedIndex), DBNull.Value))
                sqlCom.SelectCommand.Parameters.AddWithValue("@UID_NAME", IIf(cmbUSER.SelectedIndex > 0 And cmbUSER.Text.Trim.Length > 0, cmbUSER.Text.Trim, DBNull.Value))
                lDS_del.Clear()
                sqlCom.SelectCommand.CommandTimeout = gCommandTimeout
                sqlCom.Fill(lDS_del)
                ' Same RC handling as the single-row delete: 0 reloads and confirms, and 10
                ' reports an error.
                lRC = System.Convert.ToInt32(lDS_del.Tables(0).Rows(0).Item("RC"))
                If lRC = 0 Then
                    Call FillGrid(False)
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, lRegimeCaption)
                ElseIf lRC = 10 Then
                    MsgError("Ошибка при удалении информации.", lRegimeCaption)
                End If
            Catch ex As Exception
                MsgError("Ошибка при удалении информации из Журнала формирования уведомлений об отсутствии нарушений." & Chr(13) & Chr(10) & ex.ToString, lRegimeCaption)
            Finally
                gConString.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Records the filter the grid currently reflects. Resident is stored as its id, or an empty
    ''' string for "&lt; все &gt;". Dates are stored as trimmed text, and user and type as their
    ''' displayed text.
    ''' </summary>
    Private Sub LastVariantFiltr()
        If cmbResidents.SelectedIndex > 0 Then
            memRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim
        Else
            memRESIDENT_ID = ""
        End If

        memDATE_MAKE_C = tbDATE_MAKE_C.Text.Trim
        memDATE_MAKE_PO = tbDATE_MAKE_PO.Text.Trim

        memUSER = cmbUSER.Text.Trim
        memTypeDoing = cmbTypeDoing.Text.Trim
    End Sub

    ''' <summary>
    ''' Returns False as soon as one control differs from the snapshot. Fields are checked in this
    ''' order: resident, start date, end date, user, type. Only the first mismatch is reported and
    ''' gets focus.
    ''' </summary>
    Private Function CompareWithLastVariantFiltr() As Boolean
        CompareWithLastVariantFiltr = True
        If cmbResidents.SelectedIndex > 0 Then
            ' The resident is compared by id, not by combo text, using the same index-minus-one
            ' row lookup.
            If memRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim Then
                '--ok--
            Else
                Beep()
                MsgBox("Условия отбора информации были изменены." & Chr(13) & Chr(10) & "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Text)
                cmbResidents.Focus()
                CompareWithLastVariantFiltr = False
                Exit Function
            End If
        Else
            If memRESIDENT_ID = "" Then
                '--ok--
            Else
                Beep()
                MsgBox("Условия отбора информации были изменены." & Chr(13) & Chr(10) & "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Text)
                cmbResidents.Focus()
                CompareWithLastVariantFiltr = False
                Exit Function
            End If
        End If
        'Дата формирования уведомления:
        If memDATE_MAKE_C <> tbDATE_MAKE_C.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." & Chr(13) & Chr(10) & "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Text)
            tbDATE_MAKE_C.Focus()
            CompareWithLastVariantFiltr = False
        ElseIf memDATE_MAKE_PO <> tbDATE_MAKE_PO.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." & Chr(13) & Chr(10) & "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Text)
            tbDATE_MAKE_PO.Focus()
            CompareWithLastVariantFiltr = False
            'Пользователь:
        ElseIf memUSER <> cmbUSER.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." & Chr(13) & Chr(10) & "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Text)
            cmbUSER.Focus()
            CompareWithLastVariantFiltr = False
        ElseIf memTypeDoing <> cmbTypeDoing.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." & Chr(13) & Chr(10) & "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Text)
            cmbTypeDoing.Focus()
            CompareWithLastVariantFiltr = False
        End If
    End Function

    ''' <summary>
    ''' The snapshot is updated only after a valid range and a successful load, so a failed search
    ''' keeps the previous snapshot and deletes stay blocked until the controls match it again.
    ''' </summary>
    Private Sub BtnFilter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFilter.Click
        If Check() Then
            FillGrid(True)
            If bFillOk Then Call LastVariantFiltr()
        End If
    End Sub

    ''' <summary>
    ''' Rejects a start date later than the end date; equal dates pass. For example, с 10.03.2024
    ''' and по 05.03.2024 is refused and focus returns to the start box. If either box is empty, the
    ''' check is skipped.
    ''' </summary>
    Private Function Check() As Boolean
        If tbDATE_MAKE_C.Text.Trim.Length > 0 And tbDATE_MAKE_PO.Text.Trim.Length > 0 Then
            If FormatDateForEqual(tbDATE_MAKE_C.Text) > FormatDateForEqual(tbDATE_MAKE_PO.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Text)
                tbDATE_MAKE_C.Focus()
                Check = False
                Exit Function
            End If
        End If
        Check = True
    End Function

    ''' <summary>
    ''' Enter moves through the filter controls in a loop: resident, start date, end date, user,
    ''' type and back to resident.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbDATE_MAKE_C.Focus()
        End If
    End Sub

    Private Sub cmbTypeDoing_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cmbTypeDoing.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFindResident.Click
        ELSANOR.REFRESH.FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
        Exit Sub
    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Swallows carriage-return key presses at the form level, so Enter in the filter controls does
    ''' nothing beyond the focus moves.
    ''' </summary>
    Private Sub FrmUVED_NO_VIOLATIONS_LOG_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub tbDATE_make_C_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tbDATE_MAKE_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbDATE_MAKE_PO.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Leaving a date box runs FormatInputDate on it, and each text change runs FiltrInputDate.
    ''' </summary>
    Private Sub tbDATE_make_C_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbDATE_MAKE_C.LostFocus
        FormatInputDate(tbDATE_MAKE_C, True)
    End Sub

    Private Sub tbDATE_make_C_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbDATE_MAKE_C.TextChanged
        FiltrInputDate(tbDATE_MAKE_C)
    End Sub

    Private Sub tbDATE_make_PO_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tbDATE_MAKE_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbUSER.Focus()
        End If
    End Sub

    Private Sub tbDATE_make_PO_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbDATE_MAKE_PO.LostFocus
        FormatInputDate(tbDATE_MAKE_PO, True)
    End Sub

    Private Sub tbDATE_make_PO_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbDATE_MAKE_PO.TextChanged
        FiltrInputDate(tbDATE_MAKE_PO)
    End Sub

    Private Sub cmbUSER_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cmbUSER.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbTypeDoing.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Typed text is matched to an exact list entry. If nothing matches, FindStringExact returns -1
    ''' and the selection is cleared.
    ''' </summary>
    Private Sub cmbUSER_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles cmbUSER.LostFocus
        If cmbUSER.Text.Trim.Length > 0 Then
            cmbUSER.SelectedIndex = cmbUSER.FindStringExact(cmbUSER.Text.Trim)
        End If
    End Sub

    ''' <summary>
    ''' Warns and returns focus when non-blank text matches no user in the list.
    ''' </summary>
    Private Sub cmbUSER_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles cmbUSER.Validated
        If cmbUSER.Text.Trim.Length > 0 Then
            If cmbUSER.FindStringExact(cmbUSER.Text.Trim) < 0 Then
                Beep()
                MsgBox("Данный пользователь отсутствует в списке.", MsgBoxStyle.Exclamation, Text)
                cmbUSER.Focus()
            End If
        End If
    End Sub

    Private Sub BtnClearAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnClearAll.Click
        ' Each combo is reset to its index 0 only when it has items, since a failed list load at
        ' startup leaves it empty.
        If cmbResidents.Items.Count > 0 Then cmbResidents.SelectedIndex = 0
        tbDATE_MAKE_C.Text = ""
        tbDATE_MAKE_PO.Text = ""
        If cmbUSER.Items.Count > 0 Then cmbUSER.SelectedIndex = 0
        If cmbTypeDoing.Items.Count > 0 Then cmbTypeDoing.SelectedIndex = 0

        ' Passing True means an empty result shows the "nothing found" message. The applied filter
        ' is then remembered if the grid shows it.
        FillGrid(True)
        If bFillOk Then Call LastVariantFiltr()
    End Sub

    ''' <summary>
    ''' Opens the FrmMonth picker with the current text. An empty result from the picker keeps the
    ''' box unchanged.
    ''' </summary>
    Private Sub btnMonth_DATE_MAKE_C_Click(sender As Object, e As EventArgs) Handles btnMonth_DATE_MAKE_C.Click
        Dim lForm As FrmMonth = New FrmMonth(tbDATE_MAKE_C.Text.Trim, False)
        lForm.ShowDialog()
        tbDATE_MAKE_C.Text = IIf(lForm.sDate.Trim.Length > 0, lForm.sDate.Trim, tbDATE_MAKE_C.Text)
    End Sub

    Private Sub btnMonth_DATE_MAKE_PO_Click(sender As Object, e As EventArgs) Handles btnMonth_DATE_MAKE_PO.Click
        Dim lForm As FrmMonth = New FrmMonth(tbDATE_MAKE_PO.Text.Trim, False)
        lForm.ShowDialog()
        tbDATE_MAKE_PO.Text = IIf(lForm.sDate.Trim.Length > 0, lForm.sDate.Trim, tbDATE_MAKE_PO.Text)
    End Sub

    ''' <summary>
    ''' Keeps the position and NAMER labels in step with the grid's current row. It exits when no
    ''' row is current, such as while the data source is being replaced.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles GridDoc.CurrentCellChanged
        If GridDoc.CurrentRow Is Nothing Then Exit Sub
        LbCount.Text = IIf(Items_Count = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & Items_Count.ToString
        LbNAMER.Text = IIf(Items_Count = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString)
    End Sub

#End Region

End Class
