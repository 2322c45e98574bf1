' Loads and acts on a form's list of confirming documents (ПД). RefreshPD builds a filtered
' stored-procedure call and pushes the result into the form's grid. The totals panel sums the
' shown or chosen rows per currency code. The action methods delete, authorise or exclude
' documents. Each action has three layers: a handler that reads the current grid row, a
' single-record wrapper that reports the status and notifies the MDI host, and a bulk variant that
' walks the chosen rows with a progress bar and an abort/retry/ignore prompt. The shared worker
' functions do the database work and hand back an OperationStatus and a formatted message through
' ByRef arguments, so the single and bulk paths share one call.
Imports System.Math
Imports ClosedXML.Excel
Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Message
Imports BCCAS.Security

Imports MDI

Partial Public Class FrmMDI_PD
    Inherits System.Windows.Forms.Form
    Implements IMDI

#Region "Обновление таблицы ПД"

    ''' <summary>
    ''' Обновить таблицу ПД
    ''' </summary>
    ''' <param name="type">Тип обновления таблицы</param>
    ''' <param name="pdID">Primary Key ПД для типа <see cref="RowSelect.Current"/></param>
    ''' <remarks>006_add;</remarks>
    Public Shared Sub RefreshPD(type As RowSelect, Optional pdID As Integer? = Nothing)

        ' RefreshPD is shared and reaches the form through FFrmMain, so it does nothing when the
        ' ПД window is not open, and callers can invoke it unconditionally after any change.
        If Not FFrmMain.IsMdiFormOpen(MDIForm.PD) Then
            Return
        End If

        Dim dtStart As DateTime = DateTime.Now

        ' The bank and resident are always sent. Every other parameter is added only when its
        ' filter flag is set; for unset filters the parameter is omitted from the call entirely.
        Dim command As SqlClient.SqlCommand =
            Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_PD_181I", CommandType.StoredProcedure)

        command.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        command.Parameters.AddWithValue("@RESIDENT_ID", CurrentID.RESIDENT_ID)

        ' Только при отличии значения от Нет
        If Filter <> FilterPD.No Then

            ' The flags in this ElseIf chain are tested in order and only the first set one is
            ' sent. For example, if both Contract and CurrentUK are set, only @FLAG_DOGOVOR = 1
            ' goes out. CurrentContract and CurrentContractNpp both use CurrentID.DOG_ID; the
            ' second also sends DOG_NPP.
            If Filter.HasFlag(FilterPD.Contract) Then
                command.Parameters.AddWithValue("@FLAG_DOGOVOR", 1)
            ElseIf Filter.HasFlag(FilterPD.CurrentContract) Then
                command.Parameters.AddWithValue("@DOG_ID", CurrentID.DOG_ID)
            ElseIf Filter.HasFlag(FilterPD.CurrentContractNpp) Then
                command.Parameters.AddWithValue("@DOG_ID", CurrentID.DOG_ID)
                command.Parameters.AddWithValue("@DOG_NPP", CurrentID.DOG_NPP)
            ElseIf Filter.HasFlag(FilterPD.UK) Then
                command.Parameters.AddWithValue("@FLAG_UK", 1)
            ElseIf Filter.HasFlag(FilterPD.CurrentUK) Then
                command.Parameters.AddWithValue("@PS_ID", CurrentID.PS_ID)
            End If

            ' Разделы, Виды контракта или договоров
            If Filter.HasFlag(FilterPD.ContractType12349) Then
                command.Parameters.AddWithValue("@VID_KONTR", "12349")
            ElseIf Filter.HasFlag(FilterPD.ContractType56) Then
                command.Parameters.AddWithValue("@VID_KONTR", "56")
            ElseIf Filter.HasFlag(FilterPD.ContractType1) Then
                command.Parameters.AddWithValue("@VID_KONTR", "1")
            ElseIf Filter.HasFlag(FilterPD.ContractType2) Then
                command.Parameters.AddWithValue("@VID_KONTR", "2")
            ElseIf Filter.HasFlag(FilterPD.ContractType3) Then
                command.Parameters.AddWithValue("@VID_KONTR", "3")
            ElseIf Filter.HasFlag(FilterPD.ContractType4) Then
                command.Parameters.AddWithValue("@VID_KONTR", "4")
            ElseIf Filter.HasFlag(FilterPD.ContractType5) Then
                command.Parameters.AddWithValue("@VID_KONTR", "5")
            ElseIf Filter.HasFlag(FilterPD.ContractType6) Then
                command.Parameters.AddWithValue("@VID_KONTR", "6")
            ElseIf Filter.HasFlag(FilterPD.ContractType9) Then
                command.Parameters.AddWithValue("@VID_KONTR", "9")
            End If

            ' InSPD takes precedence over OutSPD if both are set; with neither, @FLAG_SPD is not
            ' sent at all.
            If Filter.HasFlag(FilterPD.InSPD) Then
                command.Parameters.AddWithValue("@FLAG_SPD", 1)
            ElseIf Filter.HasFlag(FilterPD.OutSPD) Then
                command.Parameters.AddWithValue("@FLAG_SPD", 0)
            End If
            If Filter.HasFlag(FilterPD.NoAuthorise) Then
                command.Parameters.AddWithValue("@FLAG_NO_AUTHORISE", 1)
            End If

        End If

        ' On any non-success status the error is shown and the method returns, so the grid keeps
        ' its previous rows and the window its previous title.
        Dim queryInfo As ExecuteQueryInfo = Security.Sql.ExecuteQuery(command)
        If queryInfo.Status <> ExecuteCommandStatus.Success Then
            [Error]("Ошибка чтения информации ПД.", queryInfo.Error, "ПД")
            Return
        End If

        ' When pdID is given, it is wrapped as a PD_ID primary key so the grid can reposition on
        ' that record for RowSelect.Current; otherwise no key is passed. SaveSort keeps the user's
        ' current sort across the reload.
        CType(FFrmMain.GetMDIForm(MDIForm.PD), IMDI).Table.UpdateDataSource(queryInfo.DT, type,
            If(pdID Is Nothing, Nothing, New PrimaryKey From {{"PD_ID", pdID}}),
            UpdateSettings.SaveSort)

        FFrmMain.GetMDIForm(MDIForm.PD).Text = GetFormName()

        ' The logged resident is read back from the command parameter, so it is the value actually
        ' sent to the procedure.
        FFrmMain.FFrmDebug.AddText("MDI: ПД (RESIDENT_ID=" & command.Parameters("@RESIDENT_ID").Value & ")")

    End Sub

#End Region

#Region "ЭЛЕМЕНТЫ УПРАВЛЕНИЯ"

    '002_add 003_add ↓
    ''' <summary>
    ''' Скрыть / Отобразить итоги
    ''' </summary>
    Private Sub PDTotalSum()
        ' Toggles the totals panel. When opening, the grid is hidden while the panel expands and
        ' the caption is reset. DoEvents lets the panel lay out and paint before the summing runs,
        ' and the grid is shown only once the new totals are in place.
        If SplitContainerPD.Panel2Collapsed Then
            GridTotalSum.Visible = False
            SplitContainerPD.Panel2Collapsed = False
            SplitContainerPD.Tag = Nothing

            txtTotalSum.Text = "Итоги по подтверждающим документам"

            Application.DoEvents()

            RefreshPDTotalSum() '002_add

            GridTotalSum.Visible = True
        Else
            ' Collapsing only hides the panel; TOTAL is left as is, because the next open
            ' recomputes it.
            SplitContainerPD.Panel2Collapsed = True
        End If
    End Sub

    ''' <summary>
    ''' Переполнение итогов отобранных документов
    ''' </summary>
    Private Sub RefreshPDTotalSum() '002_add
        ' The wait cursor stays on for the whole summing pass and is restored at the end.
        Cursor = Cursors.WaitCursor

        TOTAL = New DataTable

        If TOTAL.Columns.Count = 0 Then

            ' The result table has one row per currency code, with a P sum, an expected P sum, a K
            ' sum and an expected K sum.
            TOTAL.Columns.Add("VAL")
            TOTAL.Columns.Add("VALP_SUM_TOTAL", GetType(Decimal))
            TOTAL.Columns.Add("VALP_SUM_OZHID_TOTAL", GetType(Decimal))
            TOTAL.Columns.Add("VALK_SUM_TOTAL", GetType(Decimal))
            TOTAL.Columns.Add("VALK_SUM_OZHID_TOTAL", GetType(Decimal))

        Else
            TOTAL.Clear()
        End If

        Dim dtStart As Date = DateTime.Now '002_add

        ' Four parallel lists share one index per currency code held in totalVal. Each new code
        ' appends a zero to all four lists, so an index is valid in every list.
        Dim totalVal As New List(Of String)

        Dim totalValP_sum As New List(Of Decimal)
        Dim totalValP_sum_ozhid As New List(Of Decimal)
        Dim totalValK_sum As New List(Of Decimal)
        Dim totalValK_sum_ozhid As New List(Of Decimal)


        ' When the user has chosen rows, only those are summed; otherwise every row in the grid
        ' is.
        For Each row In If(Table.ChosenRowCount = 0, Table.Rows.Cast(Of DataGridViewRow), Table.ChosenRows)

            ' Данные текущей строки
            Dim valP As String = row.Cells("VALP").Value
            Dim valK As String = row.Cells("VALK").Value
            Dim sumP As Decimal = row.Cells("SUMP").Value
            ' Null expected amounts count as zero; SUMP and SUMK are converted directly from the
            ' cell value.
            Dim sumP_ozhid As Decimal = If(IsDBNull(row.Cells("SUMP_OZHID").Value), 0D, row.Cells("SUMP_OZHID").Value)
            Dim sumK As Decimal = row.Cells("SUMK").Value
            Dim sumK_ozhid As Decimal = If(IsDBNull(row.Cells("SUMK_OZHID").Value), 0D, row.Cells("SUMK_OZHID").Value)

            ' Не попадают в расчет
            Dim RowNotCalc As Boolean = Not IsDBNull(row.Cells("PR_NOT_CALC").Value)
            ' Не влияют на сальдо
            Dim RowNotSaldo As Boolean = Not IsDBNull(row.Cells("PR_NOT_SALDO").Value)

            ' Строки для расчета итогов
            If Not (RowNotCalc Or RowNotSaldo) Then

                Dim totalValIndexP = totalVal.IndexOf(valP)
                If totalValIndexP = -1 Then
                    ' В коллекции нет такой валюты
                    totalVal.Add(valP)

                    totalValP_sum.Add(0D)
                    totalValP_sum_ozhid.Add(0D)
                    totalValK_sum.Add(0D)
                    totalValK_sum_ozhid.Add(0D)

                    totalValIndexP = totalVal.Count - 1
                End If

                ' P amounts go to the VALP code's slot and K amounts to the VALK code's slot, so
                ' one document can touch two totals rows. Example: VALP "USD", VALK "EUR", SUMP
                ' 100, SUMK 90 add 100 to the USD P sum and 90 to the EUR K sum, and the EUR P
                ' sums stay unchanged.
                Dim totalValIndexK As Int32
                If valK = valP Then
                    ' Валюта расчетов совпадает
                    totalValIndexK = totalValIndexP
                Else
                    ' Валюта расчетов отличается от валюты зачислений
                    totalValIndexK = totalVal.IndexOf(valK)
                    If totalValIndexK = -1 Then
                        ' В коллекции нет такой валюты
                        totalVal.Add(valK)

                        totalValP_sum.Add(0D)
                        totalValP_sum_ozhid.Add(0D)
                        totalValK_sum.Add(0D)
                        totalValK_sum_ozhid.Add(0D)

                        totalValIndexK = totalVal.Count - 1
                    End If
                End If

                totalValP_sum(totalValIndexP) += sumP
                totalValP_sum_ozhid(totalValIndexP) += sumP_ozhid
                totalValK_sum(totalValIndexK) += sumK
                totalValK_sum_ozhid(totalValIndexK) += sumK_ozhid

            End If
        Next

        ' Rows are written in ascending code order. IndexOf maps each sorted code back to its slot
        ' in the parallel lists, which works because each code is added to totalVal at most once.
        For Each valItem In totalVal.OrderBy(Function(k) k)
            Dim totalValIndex = totalVal.IndexOf(valItem)
            TOTAL.Rows.Add(totalVal(totalValIndex),
                           totalValP_sum(totalValIndex),
                           totalValP_sum_ozhid(totalValIndex),
                           totalValK_sum(totalValIndex),
                           totalValK_sum_ozhid(totalValIndex))
        Next

        If Table.ChosenRowCount = 0 Then
            txtTotalSum.Text = "Итоги по подтверждающим документам"
        Else
            ' The caption tells the user whether the totals cover all rows or only the chosen
            ' ones, with their count.
            txtTotalSum.Text = "Итоги по выбранным подтверждающим документам (" & Table.ChosenRowCount & ")"
        End If

        GridTotalSum.UpdateDataSource(TOTAL, RowSelect.None, Nothing)

        ' Resizing runs after the data is loaded, because the fitted height depends on the new row
        ' count.
        AutoSizeBottomTable() '006_add

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Автоматическая высота размера итоговой таблицы
    ''' </summary>
    Private Sub AutoSizeBottomTable() '002_add

        ' Skipped when the form is minimised or the totals panel is collapsed.
        If WindowState = FormWindowState.Minimized Or SplitContainerPD.Panel2Collapsed Then Return

        With GridTotalSum

            ' Height the totals grid needs: the header plus one template row height per row. At
            ' least one row is counted, so an empty grid still reserves a row.
            Dim RowsHeight = .ColumnHeadersHeight + .RowTemplate.Height * Max(.RowCount, 1)

            ' Space left for the grid rows below its top edge, minus the splitter and a 2-pixel
            ' margin. Example: container 600, splitter 4, grid Y 20 gives 574; a 25 header plus 3
            ' rows × 22 gives 91, leaving 483.
            Dim availableHeight As Int32 = SplitContainerPD.Size.Height - SplitContainerPD.SplitterWidth - .Location.Y - 2
            Dim avalibleSpace As Int32 = availableHeight - RowsHeight

            ' The larger of the spare space and half the container height is used, so the top list
            ' always keeps at least half the height. With 20 rows in the example above, 574 − 465
            ' = 109 is below 300, so 300 wins. Height / 2 is a Double and is converted to Int32 on
            ' assignment.
            Dim avalSpaceMid As Int32 = Max(avalibleSpace, SplitContainerPD.Size.Height / 2)

            ' Setting SplitterDistance outside Panel1MinSize..Height − Panel2MinSize throws in
            ' WinForms, so out-of-range values leave the split unchanged.
            If avalSpaceMid < SplitContainerPD.Panel1MinSize Or
                avalSpaceMid > SplitContainerPD.Height - SplitContainerPD.Panel2MinSize Then Return

            SplitContainerPD.SplitterDistance = avalSpaceMid

            ' When the totals grid shows its horizontal scroll bar, the splitter moves up by the
            ' system scroll bar height so the last total row is not covered. The move is skipped
            ' if it would push the top panel below its minimum size.
            If .Controls.OfType(Of HScrollBar).First.Visible Then
                If avalSpaceMid - SystemInformation.HorizontalScrollBarHeight < SplitContainerPD.Panel1MinSize Then
                    ' Идеальный размер ниже минимально возможного
                Else
                    SplitContainerPD.SplitterDistance -= SystemInformation.HorizontalScrollBarHeight
                End If
            End If
        End With

    End Sub

    '002_add ↑
#End Region

#Region "СОБЫТИЯ ЭЛЕМЕНТОВ УПРАВЛЕНИЯ"

    Private Sub FrmMDI_PD_Resize(sender As Object, e As EventArgs) _
        Handles Me.Resize

        ' Refits the totals panel whenever the form is resized.
        AutoSizeBottomTable() '003_add
    End Sub

    ''' <summary>
    ''' The legend entries correspond to the three colours returned by GetRowColor below.
    ''' </summary>
    Private Sub FrmMDI_PD_Load(sender As Object, e As EventArgs) _
        Handles MyBase.Load

        ' 15_update
        Dim legendDictionary As New Dictionary(Of System.Drawing.Color, String) From {
                {Color.Black, "Подтверждающие документы по УК ( ПС )"},
                {Color.Green, "Подтверждающие документы по контрактам (договорам)"},
                {Color.Blue, "Подтверждающие документы загруженные и неавторизованные"}
        }

        Me.GridPD.Legend = legendDictionary
        ' Colour priority: a row with D_LOAD set and D_AUTHORISE null is blue whatever N_PS holds.
        ' Otherwise a null N_PS gives green and a set N_PS gives black. Both sides of And are
        ' evaluated, so both cells must exist.
        Me.GridPD.GetRowColor =
            Function(index)

                Dim rowColor As Color

                If Not IsDBNull(GridPD("D_LOAD", index).Value) And IsDBNull(GridPD("D_AUTHORISE", index).Value) Then
                    ' Загруженная и не авторизованная запись
                    rowColor = Color.Blue
                Else
                    If IsDBNull(GridPD("N_PS", index).Value) Then
                        ' Не подвязан к УК. Зеленый - подвязан к договору
                        rowColor = Color.Green
                    Else
                        ' Подвязанные к УК.
                        rowColor = Color.Black
                    End If
                End If

                Return rowColor

            End Function


        ' Totals start hidden. When CurrentID.SPD_PD_ID is non-zero, the first load positions on
        ' that document; otherwise RowSelect.All is used with no key.
        SplitContainerPD.Panel2Collapsed = True
        If CurrentID.SPD_PD_ID <> 0 Then
            RefreshPD(RowSelect.Current, CurrentID.SPD_PD_ID)
        Else
            RefreshPD(RowSelect.All)
        End If
    End Sub

    Private Sub GridPD_CurrentRowChanged(ByVal sender As Object,
                                          ByVal e As EventArgs) _
        Handles GridPD.CurrentRowChanged

        ' The MDI host is told about the selection only while this grid is active, so row changes
        ' made while it is inactive do not reselect this document.
        If GridPD.IsActive Then
            MDI.SelectDocument(MDIForm.PD)
        End If
    End Sub

#End Region

#Region "ФУНКЦИИ (Добавить; Изменить; Удалить; Исключить; Восстановить; Авторизовать; Отменить авторизацию; Экспорт; Копировать)"

    '1)
    Public Sub Add() Implements IMDI.Add

        ' Adding needs Insert rights and an existing resident. FrmPDD opens modally in Insert mode
        ' with zero document IDs, and Using disposes it after it closes.
        If Not IsAccess(MDIForm.PD, User.Access.Insert) Then Return

        If CurrentID.RESIDENT_ID = 0 Then
            Warning("Создайте Клиента Банка, чтобы добавить подтверждающие документы.", "Добавление ПД")
            Return
        End If

        Using FFrmPDD = New FrmPDD(Action.Insert, CurrentID.RESIDENT_ID, 0, 0)
            FFrmPDD.ShowDialog()
        End Using

    End Sub

    '2)
    Public Sub Edit() Implements IMDI.Edit

        If GridPD.RowCount = 0 Then Return

        ' Edit opens the same dialog for the current row's resident and PD_ID. No access check is
        ' made here, unlike Add.
        Using FFrmPDD = New FrmPDD(Action.Edit,
                                    CInt(Table.CurrentRow.Cells("RESIDENT_ID").Value),
                                    CInt(Table.CurrentRow.Cells("PD_ID").Value),
                                    0)
            FFrmPDD.ShowDialog()
        End Using

    End Sub

    '3)
    Public Sub Delete() Implements IMDI.Delete

        If Table.RowCount = 0 Then Return

        ' Asks for confirmation, then deletes the current row through the single-record wrapper
        ' with that row's resident, ID, number and date.
        If Message.Question("Вы действительно хотите удалить подтверждающий документ?", "Удаление ПД", True) <> DialogResult.Yes Then Return

        Delete(
            CInt(Table.CurrentRow.Cells("RESIDENT_ID").Value),
            CInt(Table.CurrentRow.Cells("PD_ID").Value),
            Table.CurrentRow.Cells("N_GTD").Value.ToString,
            CDate(Table.CurrentRow.Cells("D_DOC").Value))
    End Sub

    ''' <summary>
    ''' Returns True only on Success, after DeleteDocument tells the MDI host the ПД record is gone.
    ''' Error and every other status are shown through ByType with the formatted message, and False
    ''' is returned.
    ''' </summary>
    Public Function Delete(residentID As Integer, pdID As Integer, pdNumber As String, pdDate As Date) As Boolean

        Dim errorMsg As String = Nothing
        ' False only fills the ByRef canIgnore slot; its value is not read afterwards.
        Dim DeleteStatus = Delete(residentID, pdID, pdNumber, pdDate, False, errorMsg)
        Select Case DeleteStatus
            Case OperationStatus.Error
                ByType(DeleteStatus, errorMsg, Text)
                Return False

            Case OperationStatus.Success
                DeleteDocument(MDIForm.PD)
                Return True

            Case Else
                ByType(DeleteStatus, errorMsg, Text)
                Return False

        End Select

    End Function

    Public Sub Delete(checkedTable As GridView)

        Dim message As String = "Вы действительно хотите удалить выбранные подтверждающие документы?"
        Dim caption As String = "Массовое удаление ПД"

        If Question(message, caption, True) <> DialogResult.Yes Then Return

        ' The rows to process are taken from the grid's chosen rows, not the current row.
        Dim chosenRows As List(Of DataGridViewRow) = checkedTable.ChosenRows
        Dim seek As Int32 = 0

        Cursor = Cursors.WaitCursor

        Progress.Value = 0
        ' Maximum is count − 1 because Value starts at 0 and steps once per processed row.
        Progress.Maximum = chosenRows.Count - 1
        Progress.Visible = True

        Dim canIgnore As Boolean

        ' seek advances after a success, a silent skip or an Ignore answer. Retry jumps back with
        ' the same seek, so the same row is tried again. Abort leaves the loop, yet the cursor,
        ' progress bar and DeleteDocument steps after the loop still run, so rows deleted before
        ' the abort are reported.
        Do While seek < chosenRows.Count

            Dim errorMsg As String = Nothing

            With chosenRows(seek)

                ' Every row is deleted under CurrentID.RESIDENT_ID rather than the row's own
                ' RESIDENT_ID cell.
                Dim DeleteStatus = Delete(CurrentID.RESIDENT_ID, CInt(.Cells("PD_ID").Value),
                                          .Cells("N_GTD").Value.ToString, CDate(.Cells("D_DOC").Value), canIgnore, errorMsg)

                Select Case DeleteStatus
                    Case OperationStatus.Success
                        ' OK
                    Case Else
                        ' The shared Delete resets canIgnore to False and never sets it to True,
                        ' so every failed row in this loop prompts the user.
                        If canIgnore Then
                            ' Продолжаем обработку следующей записи
                        Else
                            ' The failing row becomes current so the user can see which document
                            ' the prompt refers to.
                            checkedTable.SetCurrentRow(.Index)
                            Select Case AbortRetryIgnore(errorMsg, Me.Text, DeleteStatus)
                                Case DialogResult.Abort
                                    Exit Do
                                Case DialogResult.Retry
                                    Continue Do
                            End Select
                        End If
                End Select

            End With

            seek += 1

            Progress.PerformStep()

        Loop

        Cursor = Cursors.Default
        Progress.Visible = False

        DeleteDocument(MDIForm.PD)

    End Sub

    ''' <summary>
    ''' Shared worker: checks Delete rights, runs the procedure and maps the result to a status and
    ''' a message. Only return code 0 gives Success. Codes 20 and 300 give Warning. Every other
    ''' code, and every connection or execution failure, gives Error.
    ''' </summary>
    Private Shared Function Delete(residentID As Integer, pdID As Integer, pdNumber As String,
                                   pdDate As Date, ByRef canIgnore As Boolean, ByRef errorMsg As String) As OperationStatus

        Dim DeleteStatus As OperationStatus = OperationStatus.Error
        canIgnore = False
        errorMsg = Nothing

        ' The rights message is returned before the formatting at the end, so it carries no
        ' document number or date.
        If Not IsAccess(MDIForm.PD, User.Access.Delete) Then
            errorMsg = "У пользователя отсутствуют права на удаление Подтверждающих документов Клиентов Банка."
            Return OperationStatus.Error
        End If

        Dim command As SqlClient.SqlCommand =
            Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_DELETE_BY_PD_ID", CommandType.StoredProcedure)

        command.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        command.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        command.Parameters.AddWithValue("@PD_ID", pdID)
        command.Parameters.AddWithValue("@UID", Current.User.UID)

        Dim commandInfo As ExecuteInfo = Sql.ExecuteCommand(command)
        Select Case commandInfo.Status

            Case ExecuteCommandStatus.Success
                Select Case commandInfo.ReturnValue
                    Case 0
                        Return OperationStatus.Success
                    Case 10
                        errorMsg = "Внутренняя ошибка"
                        Exit Select
                    Case 15
                        errorMsg = "Документ не найден"
                        Exit Select
                    Case 20
                        errorMsg = "Документ закрыт для редактирования"
                        DeleteStatus = OperationStatus.Warning
                        Exit Select
                    Case 30
                        errorMsg = "Ошибка при удалении ссылок в таблице нарушений"
                        Exit Select
                    Case 50
                        errorMsg = "Ошибка при удалении электронных копий документа"
                        Exit Select
                    Case 100
                        errorMsg = "Ошибка при регистрации события"
                        Exit Select
                    Case 250
                        errorMsg = "Ошибка при удалении ссылок в Журнале регистрации входящих и исходящих документов валютного контроля"
                        Exit Select
                    Case 300
                        errorMsg = "Документ распределен на Платежи"
                        DeleteStatus = OperationStatus.Warning
                        Exit Select
                    Case Else
                        errorMsg = "Необработанный код возврата: " & commandInfo.ReturnValue
                        Exit Select
                End Select
            Case ExecuteCommandStatus.NoConnect
                errorMsg = Message.Text.NoConnect & " " & commandInfo.Error.Message
                Exit Select
            Case ExecuteCommandStatus.ExecuteError
                errorMsg = Message.Text.ExecuteError & " " & commandInfo.Error.Message
                Exit Select
        End Select

        ' Every non-success message is wrapped with the document number and date; the quoted
        ' number part is dropped when pdNumber is empty. Example: pdNumber "" with return code 15
        ' gives "Невозможно удалить Подтверждающий документ от <date>. Документ не найден.".
        errorMsg = String.Format("Невозможно удалить Подтверждающий документ{0} от {1:dd.MM.yyyy}. {2}.",
                                 If(String.IsNullOrEmpty(pdNumber), "", " «" & pdNumber & "»"), pdDate, errorMsg)

        Return DeleteStatus

    End Function

    '4)
    Public Sub Authorise() Implements IMDI.Authorise

        If Table.RowCount = 0 Then Return

        ' A null D_AUTHORISE means the call authorises the record; a set date means it cancels the
        ' authorisation.
        Dim authoriseRecord As Boolean = IsDBNull(Table.CurrentRow.Cells("D_AUTHORISE").Value)

        Authorise(
            CInt(Table.CurrentRow.Cells("RESIDENT_ID").Value),
            CInt(Table.CurrentRow.Cells("PD_ID").Value),
            Table.CurrentRow.Cells("N_GTD").Value.ToString,
            CDate(Table.CurrentRow.Cells("D_DOC").Value),
            authoriseRecord)

    End Sub

    ''' <summary>
    ''' Returns True only on Success, then calls EditDocument, since the record still exists but has
    ''' changed. Any other status is shown with ByType and returns False.
    ''' </summary>
    Public Function Authorise(residentID As Integer, pdID As Integer, pdNumber As String, pdDate As Date, authoriseRecord As Boolean) As Boolean

        Dim errorMsg As String = Nothing
        Dim AuthoriseStatus = Authorise(residentID, pdID, pdNumber, pdDate, authoriseRecord, False, errorMsg)
        Select Case AuthoriseStatus
            Case OperationStatus.Error
                ByType(AuthoriseStatus, errorMsg, Text)
                Return False
            Case OperationStatus.Success
                EditDocument(MDIForm.PD)
                Return True
            Case Else
                ByType(AuthoriseStatus, errorMsg, Text)
                Return False
        End Select

    End Function

    ''' <summary>
    ''' Bulk authorise asks no confirmation question, unlike bulk delete and exclude; otherwise it
    ''' follows the same loop, retry and abort rules.
    ''' </summary>
    Public Sub Authorise(checkedTable As GridView, authoriseRecord As Boolean)

        Dim chosenRows As List(Of DataGridViewRow) = checkedTable.ChosenRows
        Dim seek As Int32 = 0

        Cursor = Cursors.WaitCursor

        Progress.Value = 0
        Progress.Maximum = chosenRows.Count - 1
        Progress.Visible = True

        Dim canIgnore As Boolean

        Do While seek < chosenRows.Count

            Dim errorMsg As String = Nothing

            With chosenRows(seek)

                Dim authoriseStstus = Authorise(CurrentID.RESIDENT_ID, CInt(.Cells("PD_ID").Value),
                                                .Cells("N_GTD").Value.ToString, CDate(.Cells("D_DOC").Value), authoriseRecord, canIgnore, errorMsg)

                Select Case authoriseStstus
                    Case OperationStatus.Success
                        ' OK
                    Case Else

                        ' Rows whose call set canIgnore (return codes 5 and 20) are skipped
                        ' without a prompt.
                        If canIgnore Then
                            ' Продолжаем обработку следующей записи
                        Else
                            checkedTable.SetCurrentRow(.Index)
                            Select Case AbortRetryIgnore(errorMsg, Me.Text, authoriseStstus)
                                Case DialogResult.Abort
                                    Exit Do
                                Case DialogResult.Retry
                                    Continue Do
                            End Select
                        End If

                End Select

            End With

            seek += 1

            Progress.PerformStep()

        Loop

        Cursor = Cursors.Default
        Progress.Visible = False

        EditDocument(MDIForm.PD)

    End Sub

    Private Shared Function Authorise(residentID As Integer, pdID As Integer, pdNumber As String,
                                      pdDate As Date, authoriseRecord As Boolean, ByRef canIgnore As Boolean,
                                      ByRef errorMsg As String) As OperationStatus

        Dim AuthoriseStatus As OperationStatus = OperationStatus.Error
        canIgnore = False
        errorMsg = Nothing

        If Not IsAccess(MDIForm.PD, User.Access.Edit) Then
            errorMsg = "У пользователя отсутствуют права на изменение сведений Подтверждающих документов Клиентов Банка."
            Return OperationStatus.Error
        End If

        Dim command As SqlClient.SqlCommand =
            Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_AUTHORISE_UNAUTHORISE", CommandType.StoredProcedure)

        command.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        command.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        command.Parameters.AddWithValue("@PD_ID", pdID)
        command.Parameters.AddWithValue("@UID", Current.User.UID)
        command.Parameters.AddWithValue("@AUTHORISE", If(authoriseRecord, 1, 0))

        Dim commandInfo As ExecuteInfo = Sql.ExecuteCommand(command)
        Select Case commandInfo.Status

            Case ExecuteCommandStatus.Success
                Select Case commandInfo.ReturnValue
                    Case 0
                        Return OperationStatus.Success
                    ' Codes 5 and 20 mark the failure as ignorable so that a bulk run continues
                    ' past the row silently.
                    Case 5
                        errorMsg = "Документ не был загружен из внешней системы"
                        canIgnore = True

                    Case 10
                        errorMsg = "Внутренняя ошибка"

                    Case 15
                        errorMsg = "Документ не найден"
                    Case 20
                        errorMsg = "Документ был удален"
                        canIgnore = True

                    Case 100
                        errorMsg = "Ошибка при регистрации события"

                    Case Else
                        errorMsg = "Необработанный код возврата: " & commandInfo.ReturnValue
                End Select
            Case ExecuteCommandStatus.NoConnect
                errorMsg = Message.Text.NoConnect & " " & commandInfo.Error.Message
            Case ExecuteCommandStatus.ExecuteError
                errorMsg = Message.Text.ExecuteError & " " & commandInfo.Error.Message
        End Select

        ' The verb in the message follows the direction of the call, and the quoted number is
        ' dropped when pdNumber is empty.
        errorMsg = String.Format("Ошибка при {0} Подтверждающего документа{1} от {2:dd.MM.yyyy}. {3}.",
                                 If(authoriseRecord, "авторизации", "отмене авторизации"),
                                 If(String.IsNullOrEmpty(pdNumber), "", " «" & pdNumber & "»"),
                                                                          pdDate, errorMsg)
        Return AuthoriseStatus

    End Function

    '5)
    Public Sub Exclude()

        If Table.RowCount = 0 Then Return

        ' Asks for confirmation, then excludes the current row through the single-record wrapper.
        If Message.Question("Вы действительно хотите исключить подтверждающий документ из справки?", "Исключение ПД из справки", True) <> DialogResult.Yes Then Return

        Exclude(
            CInt(Table.CurrentRow.Cells("RESIDENT_ID").Value),
            CInt(Table.CurrentRow.Cells("PD_ID").Value),
            Table.CurrentRow.Cells("N_GTD").Value.ToString,
            CDate(Table.CurrentRow.Cells("D_DOC").Value))

    End Sub

    ''' <summary>
    ''' On Success, calls EditDocument so the MDI host refreshes the changed record; every other
    ''' status is shown through ByType. Nothing is returned to the caller.
    ''' </summary>
    Public Sub Exclude(residentID As Integer, pdID As Integer, pdNumber As String, pdDate As Date)

        Dim errorMsg As String = Nothing
        Dim excludeStatus = Exclude(residentID, pdID, pdNumber, pdDate, False, errorMsg)
        Select Case excludeStatus
            Case OperationStatus.Success
                EditDocument(MDIForm.PD)
            Case Else
                ByType(excludeStatus, errorMsg, Text)
        End Select

    End Sub

    Public Sub Exclude(ByVal checkedTable As GridView)

        Dim message As String = "Вы действительно хотите исключить из справки выбранные подтверждающие документы?"
        Dim caption As String = "Массовое исключение ПД из справки"

        If Question(message, caption, True) <> DialogResult.Yes Then Return

        ' Same pattern as bulk delete: the canIgnore reported for each row decides between a
        ' silent skip and the abort/retry/ignore prompt.
        Dim chosenRows As List(Of DataGridViewRow) = checkedTable.ChosenRows
        Dim seek As Int32 = 0

        Cursor = Cursors.WaitCursor

        Progress.Value = 0
        Progress.Maximum = chosenRows.Count - 1
        Progress.Visible = True

        Dim canIgnore As Boolean

        Do While seek < chosenRows.Count

            Dim errorMsg As String = Nothing

            With chosenRows(seek)

                ' As in the other bulk loops, CurrentID.RESIDENT_ID is sent for every row.
                Dim excludeStatus = Exclude(CurrentID.RESIDENT_ID, CInt(.Cells("PD_ID").Value),
                                            .Cells("N_GTD").Value.ToString, CDate(.Cells("D_DOC").Value), canIgnore, errorMsg)

                Select Case excludeStatus
                    Case OperationStatus.Success
                        ' OK
                    Case Else

                        If canIgnore Then
                            ' Продолжаем обработку следующей записи
                        Else
                            checkedTable.SetCurrentRow(.Index)
                            Select Case AbortRetryIgnore(errorMsg, Me.Text, excludeStatus)
                                Case DialogResult.Abort
                                    Exit Do
                                Case DialogResult.Retry
                                    Continue Do
                            End Select
                        End If

                End Select

            End With

            seek += 1

            Progress.PerformStep()

        Loop

        Cursor = Cursors.Default
        Progress.Visible = False

        ' EditDocument runs after the loop even when the user aborted, so changes already made are
        ' reported.
        EditDocument(MDIForm.PD)

    End Sub

#End Region

End Class
