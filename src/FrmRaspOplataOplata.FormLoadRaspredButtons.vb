' Lets the user allocate one payment, which the caption calls a return, across other payments, and
' cancel such allocations, for the bank, resident and payment id given to the constructor. Load
' reads the payment and its contract in FillFields, fills the header boxes and derives
' intTYPE_Oplata from the operation code, direction and contract kind. Load_Grid_NotRaspr then
' uses that type to filter the unallocated list, so FillFields must run first. Each list feeds two
' grids, an auto grid for batch work on chosen rows and a hand grid for one row and a typed
' amount. Every button runs MakeRaspred or CancelRaspred and then ReLoad_AllGrids, which reloads
' both lists, recomputes which controls are enabled and then applies the auditor lock.
Imports BCCAS, BCCAS.Data

Partial Public Class FrmRaspOplataOplata
    Inherits System.Windows.Forms.Form

#Region "Declarations"

    ''' <summary>
    ''' Contract id set by Read_DOGOVOR. CheckForHandRasp compares each payment's HN_OPL_DOG_ID
    ''' against it. It stays 0 when no contract row was read.
    ''' </summary>
    Dim DOG_ID_Saved As Integer = 0
    ''' <summary>
    ''' Contract kind from Read_DOGOVOR, passed to VK.CheckOplataForRaspredToOPLATA. It is empty
    ''' when no contract was read.
    ''' </summary>
    Dim _vid_kontr As String = ""
    ''' <summary>
    ''' Row count of the allocated list, set by Load_Grid_Raspr. SetEnblBtns enables the cancel
    ''' controls only while it is above zero.
    ''' </summary>
    Dim GridsRaspRowCount As Integer = 0
    ''' <summary>
    ''' Row count of the unallocated list, set by Load_Grid_NotRaspr. SetEnblBtns keeps the allocate
    ''' controls off while it is zero.
    ''' </summary>
    Dim GridsNotRaspRowCount As Integer = 0
    ''' <summary>
    ''' Reset to False before each batch loop and checked after every MakeRaspred or CancelRaspred
    ''' call; a True value ends the loop early.
    ''' </summary>
    Dim blnStopAction As Boolean = False
    ''' <summary>
    ''' Decimal total that is reset to zero at the start of each batch.
    ''' </summary>
    Dim strSUMMA_ITOGO As Decimal = 0
    Dim intTYPE_Oplata As Integer = 0
    ''' <summary>
    ''' Set True when the payment lacks a direction or an operation code. Nothing in this file sets
    ''' it back to False, so every later SetEnblBtns call keeps allocation disabled.
    ''' </summary>
    Dim blnRaspImpossible As Boolean = False
#End Region


#Region "Constructors"

    ''' <summary>
    ''' Both ids are stored before Load runs. Every query on the form filters by them together with
    ''' the current bank.
    ''' </summary>
    Public Sub New(ByVal resident_id As Integer, ByVal opl_id As Integer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _resident_id = resident_id
        _opl_id = opl_id

    End Sub

#End Region


#Region "Form level procedures"

    ' Load Form
    Private Sub FrmRaspOplataOplata_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Select the auto tab first, then dispose TabPageNull, which also removes it from the tab
        ' control.
        TabControl1.SelectedTab = TabPageAuto
        TabPageNull.Dispose()

        ' Show info on oplata
        FillFields()
        ' FillFields closes and disposes the form when the payment row is missing; continuing
        ' would load grids into disposed controls.
        If IsDisposed Then Exit Sub

        ' Show info in DataGrids
        Load_Grid_Raspr()
        ' Must follow FillFields, because this query is filtered by the intTYPE_Oplata value that
        ' FillFields computes.
        Load_Grid_NotRaspr()

        ' Enabled Btns
        SetEnblBtns()

        ' Отключение кнопок для АУДИТОРА
        SetEnblBtnsForAudit()
    End Sub

    ''' <summary>
    ''' Loads one contract by id for the current bank and resident. On a query error or an empty
    ''' result it shows a message and leaves the fields as they were. On success it fills
    ''' DOG_ID_Saved, _vid_kontr, the contract number and the date box, which is shown as dd.MM.yyyy
    ''' or left empty when the date is null.
    ''' </summary>
    Private Sub Read_DOGOVOR(ByVal pDOG_ID As Integer)

        Dim cmd = Current.Sql.NewSqlCommand("dbo.DOGOVOR_SELECT_BY_ID", CommandType.StoredProcedure)

        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@DOG_ID", pDOG_ID)
        End With

        Dim result = Security.Sql.ExecuteQuery(cmd)

        ' A true Status marks a failed query; result.Error carries the detail shown to the user.
        If result.Status Then
            Message.Error("Произошла ошибка при чтении информации контракта из базы данных.", result.Error, Text)
        ElseIf result.DT.Rows.Count <= 0 Then
            Message.Error("Контракт, на который ссылается платёж, не найден.", Text)
        Else
            Dim r = result.DT.Rows(0)

            DOG_ID_Saved = r.Item("DOG_ID").ToString
            _vid_kontr = r.Item("VID_KONTR").ToString
            tbN_KONTR.Text = r.Item("N_KONTR").ToString
            tbD_KONTR.Text = If(IsDBNull(r.Item("D_KONTR")), "", Format(r.Item("D_KONTR"), "dd.MM.yyyy"))
        End If

    End Sub


    ''' <summary>
    ''' Reads the single payment row, reads its contract, fills every header box (a null column
    ''' becomes empty text), blocks allocation when a direction or operation code is missing, and
    ''' sets intTYPE_Oplata and the caption.
    ''' </summary>
    Private Sub FillFields()
        Dim ds As New DataSet

        Dim strPR As String = ""
        Dim strPRN As String = ""
        Try
            ' The ids are numbers turned into text and joined into an EXECUTE statement; the
            ' adapter runs it on gConString.
            Dim sqlSellOplata As New SqlClient.SqlDataAdapter("EXECUTE OPLATA_SEL_BY_ID " & _
             " @BANK_ID     = " & Current.Bank.ID.ToString & _
             ", @RESIDENT_ID = " & _resident_id.ToString & _
             ", @OPL_ID      = " & _opl_id.ToString, gConString)
            ' Fill opens the connection if it is closed and puts back its prior state; the Finally
            ' block below closes it in every case.
            sqlSellOplata.Fill(ds)

            ' With no row the form shuts itself; Load tests IsDisposed right after this call. The
            ' Finally block still runs after Exit Sub.
            If ds.Tables(0).Rows.Count <= 0 Then
                MsgError("Платёж не найден. Обновите список Платежей", Text)

                Close()
                Dispose(True)
                Exit Sub
            End If


            ' Read info from DOGOVOR Oplata
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("PS_ID")) AndAlso _
               (Not IsDBNull(ds.Tables(0).Rows(0).Item("PS_DOG_ID")) And _
               Not IsDBNull(ds.Tables(0).Rows(0).Item("PS_DOG_NPP"))) Then

                ' The contract is read through PS_DOG_ID only when PS_ID, PS_DOG_ID and PS_DOG_NPP
                ' are all present.
                Read_DOGOVOR(ds.Tables(0).Rows(0).Item("PS_DOG_ID"))
            End If

            If Not IsDBNull(ds.Tables(0).Rows(0).Item("DOG_ID")) And _
               Not IsDBNull(ds.Tables(0).Rows(0).Item("DOG_NPP")) Then

                ' When DOG_ID and DOG_NPP are also present, this second read overwrites the first.
                ' The payment's own contract then wins over the PS contract.
                Read_DOGOVOR(ds.Tables(0).Rows(0).Item("DOG_ID"))
            End If

            If IsDBNull(ds.Tables(0).Rows(0).Item("D_REFER")) Then
                txtD_REFER.Text = ""
            Else
                txtD_REFER.Text = Format(ds.Tables(0).Rows(0).Item("D_REFER"), "dd.MM.yyyy")
            End If

            If IsDBNull(ds.Tables(0).Rows(0).Item("PS_ID")) Then
                TxtN_PS.Text = ""
            Else
                TxtN_PS.Text = ds.Tables(0).Rows(0).Item("N_PS")
            End If


            If IsDBNull(ds.Tables(0).Rows(0).Item("VALP")) Then
                TxtVALP.Text = ""
            Else
                TxtVALP.Text = Trim(ds.Tables(0).Rows(0).Item("VALP"))
                ' A return of 0 means success, with the name in strPR; otherwise the text in
                ' strPRN is shown and the name box keeps its previous text.
                If VK.ReadValutaName(TxtVALP.Text.Trim(), strPR, strPRN) = 0 Then
                    TxtNameVALP.Text = strPR
                Else
                    MsgBox(strPRN)
                End If
            End If

            If IsDBNull(ds.Tables(0).Rows(0).Item("SUMP")) Then
                TxtSUMP.Text = ""
            Else
                TxtSUMP.Text = Trim(ds.Tables(0).Rows(0).Item("SUMP"))
            End If


            If IsDBNull(ds.Tables(0).Rows(0).Item("VALK")) Then
                TxtVALK.Text = ""
            Else
                TxtVALK.Text = Trim(ds.Tables(0).Rows(0).Item("VALK"))
                If VK.ReadValutaName(TxtVALK.Text.Trim(), strPR, strPRN) = 0 Then
                    TxtNameVALK.Text = strPR
                Else
                    MsgBox(strPRN)
                End If
            End If


            If IsDBNull(ds.Tables(0).Rows(0).Item("SUMK")) Then
                TxtSUMK.Text = ""
            Else
                TxtSUMK.Text = Trim(ds.Tables(0).Rows(0).Item("SUMK"))
            End If

            If IsDBNull(ds.Tables(0).Rows(0).Item("SUMK_RASP_ALL")) Then
                TxtRasp_SUMK_Raspred_All.Text = ""
            Else
                TxtRasp_SUMK_Raspred_All.Text = Trim(ds.Tables(0).Rows(0).Item("SUMK_RASP_ALL"))
                ' Applies the same 16-length formatting used by the amount boxes on LostFocus.
                FormatInputSum(TxtRasp_SUMK_Raspred_All, 16)
            End If

            ' Расчет остатка
            If IsDBNull(ds.Tables(0).Rows(0).Item("SUMK_OSTATOK")) Then
                TxtRasp_SUMK_Ostatok.Text = ""
            Else
                TxtRasp_SUMK_Ostatok.Text = Trim(ds.Tables(0).Rows(0).Item("SUMK_OSTATOK"))
                ' This remainder box is parsed later by SetEnblBtns, btnAutoRasp_Click,
                ' CheckForHandRasp and Load_Grid_NotRaspr. When it is empty, SetEnblBtns treats
                ' the return as having nothing left to allocate.
                FormatInputSum(TxtRasp_SUMK_Ostatok, 16)
            End If


            ' Определить TYPE оплаты 1 - экспорт товаров, 2 - экспорт услуг
            Dim OPLATA_DIRECTION = ""
            Dim OPLATA_KODOP = ""
            Dim OPLATA_TYPE = ""
            Dim OPLATA_ISMETCHASNIKI = ""
            If IsDBNull(ds.Tables(0).Rows(0).Item("DIRECTION")) Then
                OPLATA_DIRECTION = ""
                Common.MsgError("В Платёже не указано направление. Распределение невозможно.", Text)
                ' SetEnblBtns, which Load calls after FillFields, keeps these three controls off
                ' while blnRaspImpossible is set.
                blnRaspImpossible = True
                btnAutoRasp.Enabled = False
                btnHandRasp.Enabled = False
                TxtSumRasp.Enabled = False
            Else
                OPLATA_DIRECTION = ds.Tables(0).Rows(0).Item("DIRECTION")
            End If
            If IsDBNull(ds.Tables(0).Rows(0).Item("KODOP")) Then
                OPLATA_KODOP = ""
                ' Checked independently of DIRECTION, so both messages can appear for the same
                ' payment.
                Common.MsgError("В Платёже не указан код валютной операции. Распределение невозможно.", Text)
                blnRaspImpossible = True
                btnAutoRasp.Enabled = False
                btnHandRasp.Enabled = False
                TxtSumRasp.Enabled = False
            Else
                OPLATA_KODOP = ds.Tables(0).Rows(0).Item("KODOP")
            End If
            If IsDBNull(ds.Tables(0).Rows(0).Item("TYPE")) Then
                OPLATA_TYPE = ""
            Else
                OPLATA_TYPE = ds.Tables(0).Rows(0).Item("TYPE")
            End If
            If IsDBNull(ds.Tables(0).Rows(0).Item("PRIZ_138")) Then
                OPLATA_ISMETCHASNIKI = ""
            Else
                OPLATA_ISMETCHASNIKI = ds.Tables(0).Rows(0).Item("PRIZ_138")
            End If

            ' Тип Возврата
            intTYPE_Oplata = VK.CheckOplataForRaspredToOPLATA(OPLATA_KODOP, OPLATA_DIRECTION, OPLATA_TYPE, OPLATA_ISMETCHASNIKI, _vid_kontr)

            ' The caption is rebuilt from scratch. Any type outside 1 to 6, such as 0, leaves it
            ' without a suffix.
            Text = "Распределение Возврата на Платежи"
            Select Case intTYPE_Oplata
                Case 1   ' Экспорт товаров
                    Text &= " (Экспорт товаров)"
                Case 2   ' Экспорт услуг
                    Text &= " (Экспорт услуг)"
                Case 3   ' Импорт товаров
                    Text &= " (Импорт товаров)"
                Case 4   ' Импорт услуг
                    Text &= " (Импорт услуг)"
                Case 5   ' Экспорт: услуги + товары
                    Text &= " (Экспорт товаров и Экспорт услуг)"
                Case 6   ' Импорт: услуги + товары
                    Text &= " (Импорт товаров и Импорт услуг)"
            End Select

        Catch ex As Exception
            ' Any failure while reading or converting stops filling at that point. The form stays
            ' open with the boxes filled so far, and intTYPE_Oplata may still be 0.
            Common.MsgError("Ошибка чтения информации из таблицы OPLATA." & vbCrLf & ex.Message.ToString, Text)
        Finally
            ' Closes the connection on success, on an error and after the not-found Exit Sub.
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Allocation needs all of these: allocation not blocked, at least one unallocated row, and a
    ''' remainder above zero. For example, a remainder of "0.00" parses to 0 and disables the
    ''' controls. The cancel controls below depend only on the allocated row count.
    ''' </summary>
    Private Sub SetEnblBtns()
        ' OrElse stops early, so the remainder box is parsed with CDbl only when there are
        ' unallocated rows and it is not empty.
        If blnRaspImpossible OrElse GridsNotRaspRowCount <= 0 OrElse TxtRasp_SUMK_Ostatok.Text.Trim.Length = 0 OrElse CDbl(TxtRasp_SUMK_Ostatok.Text.Trim) <= 0 Then
            btnAutoRasp.Enabled = False
            btnHandRasp.Enabled = False
            TxtSumRasp.Enabled = False
        Else
            btnAutoRasp.Enabled = True
            btnHandRasp.Enabled = True
            TxtSumRasp.Enabled = True
        End If

        ' Cancelling stays available even when blnRaspImpossible is set, as long as allocations
        ' exist.
        If GridsRaspRowCount <= 0 Then
            btnAutoCancel.Enabled = False
            btnHandCancel.Enabled = False
            TxtSumCancelRasp.Enabled = False
        Else
            btnAutoCancel.Enabled = True
            btnHandCancel.Enabled = True
            TxtSumCancelRasp.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' One query result is bound to both the auto and the hand grid of allocated payments, and each
    ''' counter label shows current position over total. For example, with 3 rows and the first row
    ''' current the label reads "1 / 3". On a query error the grids and GridsRaspRowCount keep their
    ''' old values.
    ''' </summary>
    Private Sub Load_Grid_Raspr()
        Dim cmd = Current.Sql.NewSqlCommand("dbo.OPLATA_SELECT_RASPRED_VOZV", CommandType.StoredProcedure)

        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@OPL_ID", _opl_id)
        End With

        Dim result = Security.Sql.ExecuteQuery(cmd)

        If result.Status Then
            Message.Error("Произошла ошибка при считывании информации платежей из базы данных.", result.Error, "Список платежей, распределённых на данный возврат")
        Else

            ' Grid Автоматики загрузка
            gridAuto.UpdateDataSource(result.DT)

            ' Counted from gridAuto only, since gridHand holds the same rows.
            GridsRaspRowCount = gridAuto.RowCount

            LbCountAutoRasp.Text = If(gridAuto.RowCount = 0, "0 / 0", gridAuto.CurrentRow.Index + 1 & " / " & gridAuto.RowCount.ToString)

            ' Grid Ручных загрузка
            gridHand.UpdateDataSource(result.DT)

            LbCountHandRasp.Text = If(gridHand.RowCount = 0, "0 / 0", gridHand.CurrentRow.Index + 1 & " / " & gridHand.RowCount.ToString)


            TxtSumCancelRasp.Text = ""
            If gridHand.RowCount > 0 Then
                ' Pre-fills the hand cancel amount with the full sum allocated on the current row.
                ' The box is cleared first, so an empty list leaves it blank.
                TxtSumCancelRasp.Text = CStr(gridHand.CurrentRow.Cells("H_SUM_RASPR_THIS_VOZV").FormattedValue)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as Load_Grid_Raspr for the unallocated payments, with intTYPE_Oplata passed as
    ''' the selection flag.
    ''' </summary>
    Private Sub Load_Grid_NotRaspr()
        Dim cmd = Current.Sql.NewSqlCommand("dbo.OPLATA_SELECT_NOTRASPRED_VOZV", CommandType.StoredProcedure)

        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@OPL_ID", _opl_id)
            .AddWithValue("@FLAG_SELECT", intTYPE_Oplata)     ' 1 - экспорт товаров, 2 - экспорт услуг
        End With

        Dim result = Security.Sql.ExecuteQuery(cmd)

        If result.Status Then
            Message.Error("Произошла ошибка при считывании информации платежей из базы данных.", result.Error, "Список нераспределённых платежей")
        Else

            ' Grid Автоматики загрузка
            gridAutoN.UpdateDataSource(result.DT)

            GridsNotRaspRowCount = gridAutoN.RowCount

            LbCountAutoNotRasp.Text = If(gridAutoN.RowCount = 0, "0 / 0", gridAutoN.CurrentRow.Index + 1 & " / " & gridAutoN.RowCount.ToString)

            ' Grid Ручных загрузка
            gridHandN.UpdateDataSource(result.DT)

            LbCountHandNotRasp.Text = If(gridHandN.RowCount = 0, "0 / 0", gridHandN.CurrentRow.Index + 1 & " / " & gridHandN.RowCount.ToString)

            TxtSumRasp.Text = ""
            If gridHandN.RowCount > 0 Then
                ' Pre-fills the hand amount with the smaller of the payment's remainder and the
                ' return's remainder. For example, a payment remainder of 500 against a return
                ' remainder of 300 gives 300; equal values take the first branch.
                If CDbl(gridHandN.CurrentRow.Cells("HN_SUM_OST").FormattedValue) <= CDbl(TxtRasp_SUMK_Ostatok.Text.Trim) Then
                    TxtSumRasp.Text = CStr(gridHandN.CurrentRow.Cells("HN_SUM_OST").FormattedValue)
                Else
                    TxtSumRasp.Text = TxtRasp_SUMK_Ostatok.Text.Trim
                End If
            End If
        End If
    End Sub

#End Region


#Region "Others for Form fields"

    ''' <summary>
    ''' Marks Enter characters as handled so the carriage return goes no further.
    ''' </summary>
    Private Sub FrmRaspOplataOplata_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbTYPE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter moves focus forward like Tab: tab stops only, into nested controls, wrapping
            ' at the end.
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Must run after SetEnblBtns, because it overrides that result. It turns off the four action
    ''' buttons but leaves the two amount boxes as SetEnblBtns set them.
    ''' </summary>
    Private Sub SetEnblBtnsForAudit()
        ' Кнопки для Аудита
        If Current.User.IsAUDIT = True Then
            btnAutoCancel.Enabled = False
            btnAutoRasp.Enabled = False
            btnHandCancel.Enabled = False
            btnHandRasp.Enabled = False
        End If
    End Sub


#Region "Btn Click - AUTO"


    ''' <summary>
    ''' Cancels, for each chosen allocated row, its whole allocated sum (A_SUM_RASPR_THIS_VOZV) in
    ''' batch mode. It then reloads the grids and reports the chosen count with the success and
    ''' error counters.
    ''' </summary>
    Private Sub btnAutoCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAutoCancel.Click

        Dim strOPL_ID As String = ""
        Dim strSUM_R As String = ""

        ' Проверка - выбор строк
        If gridAuto.ChosenRowCount <= 0 Then
            Message.Information("Не выбраны платежи для отмены распределения.", Text)
            Exit Sub
        End If

        ' Запись выделенных строк - распределение на Возврат - Автоматом
        ' Перераспределение выделенных строк - Автоматом
        ' Очистка - отмена выделения всех строк

        DisAllBtns()

        ' DisAllBtns has already turned the controls off; they come back only through
        ' ReLoad_AllGrids, which recomputes their state. The success and error counters start at
        ' zero for this batch.
        intCountPForAction = gridAuto.ChosenRowCount
        intCountPFinishedOK = 0
        intCountPFinishedBAD = 0
        blnStopAction = False

        strSUMMA_ITOGO = 0.0

        For Each r In gridAuto.ChosenRows

            strOPL_ID = r.Cells("A_OPL_ID").FormattedValue
            strSUM_R = r.Cells("A_SUM_RASPR_THIS_VOZV").FormattedValue

            ' Отменить Распределение платежа
            CancelRaspred(strOPL_ID, strSUM_R, True)

            ' A stop request ends the batch, but the reload and summary below still run.
            If blnStopAction Then Exit For
        Next

        ReLoad_AllGrids()

        Message.Information("Отмена распределения завершена.", "Выбрано Платежей для отмены распределения: " & intCountPForAction.ToString & vbCrLf & _
                                                        " успешно обработано : " & intCountPFinishedOK.ToString & vbCrLf & _
                                                        " отклонено из-за ошибок : " & intCountPFinishedBAD.ToString, Text)
    End Sub

    ''' <summary>
    ''' Allocates each chosen unallocated payment in batch mode, using its remainder capped at the
    ''' return's current remainder. The remainder box is reread on every pass, so the cap and the
    ''' stop test follow whatever value it holds after the previous allocation.
    ''' </summary>
    Private Sub btnAutoRasp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAutoRasp.Click
        Dim strOPL_ID As String = ""
        Dim strSUM_R As String = ""

        ' Проверка - выбор строк
        If gridAutoN.ChosenRowCount <= 0 Then
            Message.Information("Не выбраны платежи для распределения.", Text)
            Exit Sub
        End If

        ' Запись выделенных строк - распределение на Возврат - Автоматом
        ' Перераспределение выделенных строк - Автоматом
        ' Очистка - отмена выделения всех строк

        DisAllBtns()

        intCountPForAction = gridAutoN.ChosenRowCount
        intCountPFinishedOK = 0
        intCountPFinishedBAD = 0
        blnStopAction = False

        strSUMMA_ITOGO = 0.0

        For Each r In gridAutoN.ChosenRows

            strOPL_ID = r.Cells("AN_OPL_ID").FormattedValue
            strSUM_R = r.Cells("AN_SUM_OST").FormattedValue

            ' For example, with a return remainder of 300 and a row remainder of 450, the row is
            ' allocated 300; a row remainder of 200 goes through unchanged.
            If CDbl(strSUM_R.Trim) > CDbl(TxtRasp_SUMK_Ostatok.Text.Trim) Then
                strSUM_R = TxtRasp_SUMK_Ostatok.Text.Trim
            End If

            ' Разнести выбранный Платёж на сумму Возврата
            MakeRaspred(strOPL_ID, strSUM_R, True)

            If blnStopAction Then Exit For

            ' Once the return is fully allocated, the remaining chosen rows are skipped and a
            ' completion message is shown before the summary.
            If CDbl(TxtRasp_SUMK_Ostatok.Text.Trim) <= 0 Then
                Message.Information("Распределение выполнено: возврат полностью распределён.", Text)
                Exit For
            End If
        Next

        ReLoad_AllGrids()

        Message.Information("Распределение завершено.", "Выбрано Платежей для распределения: " & intCountPForAction.ToString & vbCrLf & _
                                                        " успешно обработано : " & intCountPFinishedOK.ToString & vbCrLf & _
                                                        " отклонено из-за ошибок : " & intCountPFinishedBAD.ToString, Text)

    End Sub

#End Region


#Region "Btn Click - HAND"

    Private Sub btnHandCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHandCancel.Click
        ' The whole action is skipped if validation fails. The amount is taken from
        ' TxtSumCancelRasp and applied to gridHand's current row in non-batch mode.
        If CheckForHandCancelRasp() Then

            DisAllBtns()

            ' MAKE CANCEL RASPRED HAND
            Dim strOPL_ID As String
            strOPL_ID = gridHand.CurrentRow.Cells("H_OPL_ID").FormattedValue

            ' Отменить Распределение платежа
            CancelRaspred(strOPL_ID, TxtSumCancelRasp.Text.Trim, False)

            ReLoad_AllGrids()
        End If
    End Sub

    Private Sub btnHandRasp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHandRasp.Click
        ' Allocates the typed amount from the current row of gridHandN after CheckForHandRasp
        ' passes, then reloads.
        If CheckForHandRasp() Then

            DisAllBtns()

            ' MAKE RASPRED HAND
            Dim strOPL_ID As String
            Dim strSUM_R As String

            strOPL_ID = gridHandN.CurrentRow.Cells("HN_OPL_ID").FormattedValue
            strSUM_R = TxtSumRasp.Text.Trim
            MakeRaspred(strOPL_ID, strSUM_R, False)

            ReLoad_AllGrids()
        End If
    End Sub


    ''' <summary>
    ''' Accepts a cancel amount only if it is non-empty, parses to more than zero and does not
    ''' exceed the sum allocated on the current row. A partial amount is allowed only when the row's
    ''' contract currency equals TxtVALK. For example, with 500 allocated and a different currency,
    ''' 200 is rejected while 500 is accepted.
    ''' </summary>
    Private Function CheckForHandCancelRasp() As Boolean
        If TxtSumCancelRasp.Text.Trim.Length = 0 Then
            Message.Information("Не заполнена сумма к отмене распределения.", Text)
            TxtSumCancelRasp.Focus()
            Return False
        Else
            Try
                ' A value that CDbl cannot parse lands in the Catch and gets the same message.
                If CDbl(TxtSumCancelRasp.Text) <= 0 Then
                    Message.Information("Некорректное значение суммы к отмене распределения.", Text)
                    TxtSumCancelRasp.Focus()
                    Return False
                End If
            Catch ex As Exception
                Message.Information("Некорректное значение суммы к отмене распределения.", Text)
                TxtSumCancelRasp.Focus()
                Return False
            End Try

            Dim drc = gridHand.CurrentRow

            ' Both sides are parsed with CDbl from their displayed text before comparing.
            If CDbl(drc.Cells("H_SUM_RASPR_THIS_VOZV").FormattedValue) < CDbl(TxtSumCancelRasp.Text.Trim) Then
                Message.Information("Сумма к отмене распределения не может быть больше распределённой на данный возврат суммы.", Text)
                TxtSumCancelRasp.Focus()
                Return False
            ElseIf CDbl(drc.Cells("H_SUM_RASPR_THIS_VOZV").FormattedValue) > CDbl(TxtSumCancelRasp.Text.Trim) Then
                If drc.Cells("H_VALK").FormattedValue <> TxtVALK.Text.Trim Then
                    Message.Information("Код валюты цены контракта платежа отличен от кода валюты цены контракта данного возврата." & vbCrLf & _
                            "Отменить распределение можно только указав всю распределённую сумму", Text)
                    TxtSumCancelRasp.Focus()
                    Return False
                End If
            End If

            Return True
        End If
    End Function

    ''' <summary>
    ''' Checks run in this order and the first failure shows its message and refocuses the box:
    ''' non-empty, above zero, not above the payment's remainder, not above the return's remainder,
    ''' same contract currency, same contract as DOG_ID_Saved.
    ''' </summary>
    Private Function CheckForHandRasp() As Boolean
        If TxtSumRasp.Text.Trim.Length = 0 Then
            Message.Information("Не заполнена сумма к распределению.", Text)
            TxtSumRasp.Focus()
            Return False
        Else
            Try
                If CDbl(TxtSumRasp.Text) <= 0 Then
                    Message.Information("Некорректное значение суммы к распределению.", Text)
                    TxtSumRasp.Focus()
                    Return False
                End If
            Catch ex As Exception
                Message.Information("Некорректное значение суммы к распределению.", Text)
                TxtSumRasp.Focus()
                Return False
            End Try

            Dim drc = gridHandN.CurrentRow

            If CDbl(drc.Cells("HN_SUM_OST").FormattedValue) < CDbl(TxtSumRasp.Text.Trim) Then
                Message.Information("Сумма к распределению не может быть больше остатка на платеже.", Text)
                TxtSumRasp.Focus()
                Return False
            End If

            If CDbl(TxtRasp_SUMK_Ostatok.Text.Trim) < CDbl(TxtSumRasp.Text.Trim) Then
                Message.Information("Сумма к распределению не может быть больше остатка на возврате.", Text)
                TxtSumRasp.Focus()
                Return False
            ElseIf drc.Cells("HN_VALK").FormattedValue <> TxtVALK.Text.Trim Then
                Message.Information("Код валюты цены контракта платежа отличен от кода валюты цены контракта данного возврата." & vbCrLf & _
                            "Распределение невозможно.", Text)
                TxtSumRasp.Focus()
                Return False
            End If

            ' When no contract was read, DOG_ID_Saved is 0, so this rejects every payment whose
            ' contract id is not 0.
            If drc.Cells("HN_OPL_DOG_ID").FormattedValue <> DOG_ID_Saved Then
                Message.Information("Контракт платежа отличен от контракта данного возврата." & vbCrLf & _
                            "Распределение невозможно.", Text)
                TxtSumRasp.Focus()
                Return False
            End If

            Return True
        End If
    End Function
#End Region


#Region "Others"

    Private Sub TxtSumCancelRasp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSumCancelRasp.LostFocus
        ' Leaving the box reformats the amount, while each edit passes through FiltrInputSum
        ' below.
        FormatInputSum(TxtSumCancelRasp, 16)
    End Sub

    Private Sub TxtSumCancelRasp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSumCancelRasp.TextChanged
        FiltrInputSum(TxtSumCancelRasp)
    End Sub

    Private Sub TxtSumRasp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSumRasp.LostFocus
        FormatInputSum(TxtSumRasp, 16)
    End Sub

    Private Sub TxtSumRasp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSumRasp.TextChanged
        FiltrInputSum(TxtSumRasp)
    End Sub

    Private Sub TxtSumCancelRasp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSumCancelRasp.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter moves focus to the next tab stop, wrapping at the end.
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub TxtSumRasp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSumRasp.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The order matters: both loads refresh the row counts that SetEnblBtns reads, and the auditor
    ''' lock must come last to override it. FillFields is not rerun, so the header boxes keep their
    ''' current text.
    ''' </summary>
    Private Sub ReLoad_AllGrids()

        Load_Grid_Raspr()
        Load_Grid_NotRaspr()
        SetEnblBtns()

        ' Отключение кнопок для АУДИТОРА
        SetEnblBtnsForAudit()
    End Sub

#End Region


End Class
