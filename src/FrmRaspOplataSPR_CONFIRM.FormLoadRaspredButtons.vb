' Loads one payment for a resident, shows its amounts and contract, and lets the user distribute
' the payment's remaining amount onto ПД rows or cancel existing distributions. Distribution and
' cancellation run either as a batch over the chosen rows of gridAutoN or gridAuto, or for the
' current row of gridHandN or gridHand with a typed amount. On load, FillFields reads the payment
' and sets intTYPE_Oplata and blnRaspImpossible. The two grid loaders then query the distributed
' and not-distributed ПД lists, and SetEnblBtns and SetEnblBtnsForAudit decide which actions are
' enabled. Each action disables all buttons, calls MakeRaspred or CancelRaspred, and then reloads
' all grids.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports BCCAS

Partial Public Class FrmRaspOplataSPR_CONFIRM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row count of the distributed list, refreshed by Load_Grid_Raspr; SetEnblBtns enables the
    ''' cancel controls only when it is above zero.
    ''' </summary>
    Dim GridsRaspRowCount As Integer = 0
    ''' <summary>
    ''' Row count of the not-distributed list, refreshed by Load_Grid_NotRaspr; distribution stays
    ''' disabled while it is zero or less.
    ''' </summary>
    Dim GridsNotRaspRowCount As Integer = 0

    ''' <summary>
    ''' Reset to False at the start of each batch so that a stop from an earlier batch doesn't end
    ''' the new one; the batch loops exit as soon as it reads True after a row.
    ''' </summary>
    Dim blnStopAction As Boolean = False
    ''' <summary>
    ''' Holds a Decimal despite its prefix; each batch resets it to zero before the loop.
    ''' </summary>
    Dim strSUMMA_ITOGO As Decimal = 0

#Region "   ****************************************   LOAD FORM   ***************************************************************"
    Dim intTYPE_Oplata As Integer = 0
    ''' <summary>
    ''' Set when the payment has no DIRECTION or KODOP; it keeps SetEnblBtns from re-enabling
    ''' distribution after FillFields has turned it off.
    ''' </summary>
    Dim blnRaspImpossible As Boolean = False

    Public Sub New(ByVal resident_id As Integer, ByVal opl_id As Integer)
        ' Cet appel est nécessaire pour le concepteur.
        InitializeComponent()
        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        _resident_id = resident_id
        ' Both ids are stored before Load fires, because every query on this form filters by them.
        _opl_id = opl_id
    End Sub

    Private Sub FrmRaspOplataSPR_CONFIRM_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Removing TabPageNull leaves the user only the remaining tabs, with TabPageAuto selected
        ' first.
        TabControl1.SelectedTab = TabPageAuto
        TabPageNull.Dispose()

        ' FillFields closes and disposes the form when the payment is missing, so the check below
        ' stops the grid loads from running on a disposed form.
        FillFields()
        If Me.IsDisposed Then Exit Sub
        Load_Grid_Raspr()
        Load_Grid_NotRaspr()
        ' SetEnblBtnsForAudit runs last so that its disabling of the action buttons for audit
        ' users overrides what SetEnblBtns enabled.
        SetEnblBtns()
        SetEnblBtnsForAudit()
    End Sub

    ''' <summary>
    ''' Reads one contract by id and fills _dog_id, _vid_kontr and the contract number and date
    ''' boxes; a missing row only shows an error and leaves those values as they were.
    ''' </summary>
    Private Sub Read_DOGOVOR(ByVal pDOG_ID As Integer)
        Dim ds As New DataSet

        Try
            Dim da As New SqlDataAdapter("EXECUTE DOGOVOR_SELECT_BY_ID " &
                                             " @BANK_ID     = @BANK_ID" &
                                             ", @RESIDENT_ID = @RESIDENT_ID" &
                                             ", @DOG_ID      = @DOG_ID", gConString)
            da.SelectCommand.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
            da.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)
            da.SelectCommand.Parameters.AddWithValue("@DOG_ID", pDOG_ID)

            da.Fill(ds)

            If ds.Tables(0).Rows.Count > 0 Then
                _dog_id = ds.Tables(0).Rows(0)("DOG_ID")
                _vid_kontr = ds.Tables(0).Rows(0)("VID_KONTR").ToString
                tbN_KONTR.Text = ds.Tables(0).Rows(0)("N_KONTR").ToString.Trim
                tbD_KONTR.Text = Format(ds.Tables(0).Rows(0)("D_KONTR"), "dd.MM.yyyy")
            Else
                MsgError("Контракт, на который ссылается Платёж, не найден.", Me.Text)
            End If

        Catch exp As Exception
            MsgError("Ошибка чтения информации из таблицы DOGOVOR." & vbNewLine & exp.Message.ToString, Me.Text)
        Finally
            ' The adapter uses gConString as its connection, and the Finally closes it whether the
            ' read succeeds or fails.
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads the payment by _opl_id into the header boxes, loads its contract, derives
    ''' intTYPE_Oplata and sets the caption; NULL columns become empty boxes rather than errors.
    ''' </summary>
    Private Sub FillFields()
        Dim ds As New DataSet

        Dim strMESSAGE As String = ""
        Dim strName_VALP As String = ""
        Dim strName_VALK As String = ""

        Try
            Dim da As New SqlDataAdapter("EXECUTE OPLATA_SEL_BY_ID  @BANK_ID     = @BANK_ID" &
                                                                       ", @RESIDENT_ID = @RESIDENT_ID" &
                                                                       ", @OPL_ID      = @OPL_ID", gConString)
            da.SelectCommand.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
            da.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)
            da.SelectCommand.Parameters.AddWithValue("@OPL_ID", _opl_id)

            da.Fill(ds)

            ' With no payment row the form cannot work, so it closes and disposes itself; Load
            ' then checks IsDisposed to stop.
            If ds.Tables(0).Rows.Count <= 0 Then
                MsgError("Платёж не найден. Обновите список Платежей", Me.Text)
                Me.Close()
                Me.Dispose(True)
                Exit Sub
            End If

            ' When the payment is tied to a PS record that carries both a contract id and number,
            ' that contract is read first.
            If Not IsDBNull(ds.Tables(0).Rows(0)("PS_ID")) AndAlso _
               (Not IsDBNull(ds.Tables(0).Rows(0)("PS_DOG_ID")) And _
               Not IsDBNull(ds.Tables(0).Rows(0)("PS_DOG_NPP"))) Then
                Read_DOGOVOR(ds.Tables(0).Rows(0)("PS_DOG_ID"))
            End If

            ' The payment's own contract is read after the PS contract, so when both are present
            ' DOG_ID wins and overwrites _dog_id, _vid_kontr and the contract boxes.
            If Not IsDBNull(ds.Tables(0).Rows(0)("DOG_ID")) And Not IsDBNull(ds.Tables(0).Rows(0)("DOG_NPP")) Then
                Read_DOGOVOR(ds.Tables(0).Rows(0)("DOG_ID"))
            End If

            'extract D_REFER
            If IsDBNull(ds.Tables(0).Rows(0)("D_REFER")) Then
                txtD_REFER.Text = ""
            Else
                txtD_REFER.Text = Format(ds.Tables(0).Rows(0)("D_REFER"), "dd.MM.yyyy")
            End If

            'извлечение N_PS
            If IsDBNull(ds.Tables(0).Rows(0)("PS_ID")) Then
                TxtN_PS.Text = ""
            Else
                TxtN_PS.Text = CStr(ds.Tables(0).Rows(0)("N_PS"))
            End If

            'извлечение Кода валюты суммы перевода
            If IsDBNull(ds.Tables(0).Rows(0)("VALP")) Then
                TxtVALP.Text = ""
            Else
                TxtVALP.Text = Trim(CStr(ds.Tables(0).Rows(0)("VALP")))

                ' ReadValutaName returns 0 on success and fills the name; on any other result its
                ' message is shown and the name box keeps its text.
                If ReadValutaName(TxtVALP.Text.Trim(), strName_VALP, strMESSAGE) = 0 Then
                    TxtNameVALP.Text = strName_VALP
                Else
                    MsgBox(strMESSAGE)
                End If
            End If

            'извлечение Суммы перевода
            If IsDBNull(ds.Tables(0).Rows(0)("SUMP")) Then
                TxtSUMP.Text = ""
            Else
                TxtSUMP.Text = Trim(CStr(ds.Tables(0).Rows(0)("SUMP")))
            End If

            'извлечение Кода валюты счета
            If IsDBNull(ds.Tables(0).Rows(0)("VALK")) Then
                TxtVALK.Text = ""
            Else
                TxtVALK.Text = Trim(CStr(ds.Tables(0).Rows(0)("VALK")))

                If ReadValutaName(TxtVALK.Text.Trim(), strName_VALK, strMESSAGE) = 0 Then
                    TxtNameVALK.Text = strName_VALK
                Else
                    MsgBox(strMESSAGE)
                End If
            End If

            'extract SUMK
            If IsDBNull(ds.Tables(0).Rows(0)("SUMK")) Then
                TxtSUMK.Text = ""
            Else
                TxtSUMK.Text = Trim(CStr(ds.Tables(0).Rows(0)("SUMK")))
            End If

            'извлечение SUMK_RASP_ALL
            If IsDBNull(ds.Tables(0).Rows(0)("SUMK_RASP_ALL")) Then
                TxtRasp_SUMK_Raspred_All.Text = ""
            Else
                TxtRasp_SUMK_Raspred_All.Text = Trim(CStr(ds.Tables(0).Rows(0)("SUMK_RASP_ALL")))
                ' FormatInputSum reformats the box in place; the remaining amount in
                ' TxtRasp_SUMK_Ostatok is later parsed with CDbl by the grid loader, the button
                ' checks and the batch loop.
                FormatInputSum(TxtRasp_SUMK_Raspred_All, 16)
            End If

            'извлечение SUMK_RASP_VOZV
            If IsDBNull(ds.Tables(0).Rows(0)("SUMK_RASP_VOZV")) Then
                TxtRasp_SUMK_Raspred_Vozvrat.Text = ""
            Else
                TxtRasp_SUMK_Raspred_Vozvrat.Text = Trim(CStr(ds.Tables(0).Rows(0)("SUMK_RASP_VOZV")))
                FormatInputSum(TxtRasp_SUMK_Raspred_Vozvrat, 16)
            End If

            'извлечение SUMK_RASP_PD
            If IsDBNull(ds.Tables(0).Rows(0)("SUMK_RASP_PD")) Then
                TxtRasp_SUMK_Raspred_PD.Text = ""
            Else
                TxtRasp_SUMK_Raspred_PD.Text = Trim(CStr(ds.Tables(0).Rows(0)("SUMK_RASP_PD")))
                FormatInputSum(TxtRasp_SUMK_Raspred_PD, 16)
            End If

            'извлечение SUMK_OSTATOK
            If IsDBNull(ds.Tables(0).Rows(0)("SUMK_OSTATOK")) Then
                TxtRasp_SUMK_Ostatok.Text = ""
            Else
                TxtRasp_SUMK_Ostatok.Text = Trim(CStr(ds.Tables(0).Rows(0)("SUMK_OSTATOK")))
                FormatInputSum(TxtRasp_SUMK_Ostatok, 16)
            End If

            'extract DIRECTION
            Dim strDIRECTION As String = ""
            If IsDBNull(ds.Tables(0).Rows(0)("DIRECTION")) Then
                strDIRECTION = ""
                ' A payment without a direction cannot be distributed: distribution is disabled
                ' and blnRaspImpossible is set so the state survives SetEnblBtns.
                MsgError("В Платёже не указано направление. Распределение невозможно.", Me.Text)
                blnRaspImpossible = True
                btnAutoRasp.Enabled = False
                btnHandRasp.Enabled = False
                TxtSumRasp.Enabled = False
            Else
                strDIRECTION = CType(ds.Tables(0).Rows(0)("DIRECTION"), String)
            End If

            'extract KODOP
            Dim strKODOP As String = ""
            If IsDBNull(ds.Tables(0).Rows(0)("KODOP")) Then
                strKODOP = ""
                ' A missing operation code blocks distribution the same way as a missing
                ' direction; both errors can appear for one payment.
                MsgError("В Платёже не указан код валютной операции. Распределение невозможно.", Me.Text)
                blnRaspImpossible = True
                btnAutoRasp.Enabled = False
                btnHandRasp.Enabled = False
                TxtSumRasp.Enabled = False
            Else
                strKODOP = CType(ds.Tables(0).Rows(0)("KODOP"), String)
            End If

            'extract TYPE
            Dim strTYPE As String = ""
            If IsDBNull(ds.Tables(0).Rows(0)("TYPE")) Then
                strTYPE = ""
            Else
                strTYPE = CType(ds.Tables(0).Rows(0)("TYPE"), String)
            End If

            'extract PRIZ_138
            Dim strPRIZ_138 As String = ""
            If IsDBNull(ds.Tables(0).Rows(0)("PRIZ_138")) Then
                strPRIZ_138 = ""
            Else
                strPRIZ_138 = CType(ds.Tables(0).Rows(0)("PRIZ_138"), String)
            End If

            ' _vid_kontr comes from Read_DOGOVOR above, so the contract read must come before this
            ' call.
            intTYPE_Oplata = CheckOplataForRaspredToSPR_CONFIRM(strKODOP, strDIRECTION, strTYPE, strPRIZ_138, _vid_kontr)

            Me.Text = "Распределение Платежа на ПД"
            ' Values 1 to 6 append a trade-type suffix to the caption; 0 and any other value leave
            ' the base caption.
            Select Case intTYPE_Oplata
                Case 0
                Case 1
                    Me.Text = Me.Text & " (Экспорт товаров)"
                Case 2
                    Me.Text = Me.Text & " (Экспорт услуг)"
                Case 3
                    Me.Text = Me.Text & " (Импорт товаров)"
                Case 4
                    Me.Text = Me.Text & " (Импорт услуг)"
                Case 5
                    Me.Text = Me.Text & " (Экспорт товаров и Экспорт услуг)"
                Case 6
                    Me.Text = Me.Text & " (Импорт товаров и Импорт услуг)"
                Case Else
                    Exit Select
            End Select

        Catch exp As Exception
            MsgError("Ошибка чтения информации из таблицы OPLATA." & vbNewLine & exp.Message.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Sub

    Private Sub SetEnblBtns()
        ' OrElse short-circuits, so CDbl is reached only when the remaining-amount text is not
        ' empty; for example, a remaining amount of 0.00 disables distribution even when rows
        ' exist.
        If blnRaspImpossible OrElse GridsNotRaspRowCount <= 0 OrElse TxtRasp_SUMK_Ostatok.Text.Trim.Length = 0 OrElse CDbl(TxtRasp_SUMK_Ostatok.Text.Trim) <= 0 Then
            btnAutoRasp.Enabled = False
            btnHandRasp.Enabled = False
            TxtSumRasp.Enabled = False
        Else
            btnAutoRasp.Enabled = True
            btnHandRasp.Enabled = True
            TxtSumRasp.Enabled = True
        End If

        ' Cancellation needs at least one distributed row; audit users are handled separately
        ' afterwards.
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
    ''' Loads ПД already distributed onto this payment and binds the same DataTable to both gridAuto
    ''' and gridHand, so both tabs show the same rows.
    ''' </summary>
    Private Sub Load_Grid_Raspr()
        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_RASPRED", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@OPL_ID", _opl_id)
        End With
        Dim res = BCCAS.Security.Sql.ExecuteQuery(cmd)
        ' On a failed query the error is shown and the grids and GridsRaspRowCount keep their
        ' previous contents.
        If res.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Произошла ошибка при считывании информации ПД из базы данных.", res.Error,
                     "Список ПД, распределённых на данный платёж")
            Exit Sub
        End If

        gridAuto.UpdateDataSource(res.DT)
        GridsRaspRowCount = gridAuto.RowCount
        ' The label shows current position over total, for example "1 / 5"; CurrentRow is read
        ' only when rows exist.
        LbCountAutoRasp.Text = If(gridAuto.RowCount = 0, "0 / 0",
                                  (gridAuto.CurrentRow.Index + 1).ToString() & " / " & gridAuto.RowCount.ToString())

        gridHand.UpdateDataSource(res.DT)
        LbCountHandRasp.Text = If(gridHand.RowCount = 0, "0 / 0",
                                  (gridHand.CurrentRow.Index + 1).ToString() & " / " & gridHand.RowCount.ToString())

        TxtSumCancelRasp.Text = ""
        If gridHand.RowCount > 0 Then
            ' The hand-cancel amount defaults to the whole amount distributed on the current row.
            TxtSumCancelRasp.Text = gridHand.CurrentRow.Cells("H_SUM_RASPR_THIS_OPLATA").FormattedValue
        End If
    End Sub

    ''' <summary>
    ''' Loads ПД not yet distributed, filtered by intTYPE_Oplata, into gridAutoN and gridHandN from
    ''' one DataTable.
    ''' </summary>
    Private Sub Load_Grid_NotRaspr()
        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_NOTRASPRED", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@OPL_ID", _opl_id)
            .AddWithValue("@FLAG_SELECT", intTYPE_Oplata)
        End With
        Dim res = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If res.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Произошла ошибка при считывании информации ПД из базы данных.", res.Error,
                     "Список нераспределённых ПД")
            Exit Sub
        End If

        gridAutoN.UpdateDataSource(res.DT)
        GridsNotRaspRowCount = gridAutoN.RowCount
        LbCountAutoNotRasp.Text = If(gridAutoN.RowCount = 0, "0 / 0",
                                  (gridAutoN.CurrentRow.Index + 1).ToString() & " / " & gridAutoN.RowCount.ToString())

        gridHandN.UpdateDataSource(res.DT)
        LbCountHandNotRasp.Text = If(gridHandN.RowCount = 0, "0 / 0",
                                  (gridHandN.CurrentRow.Index + 1).ToString() & " / " & gridHandN.RowCount.ToString())

        TxtSumRasp.Text = ""
        If gridHandN.RowCount > 0 Then
            ' The default hand amount is the smaller of the row's remainder and the payment's
            ' remainder; for example, a row remainder of 500 with 300 left on the payment gives
            ' 300.
            If CDbl(gridHandN.CurrentRow.Cells("HN_SUM_OST").FormattedValue) <= CDbl(TxtRasp_SUMK_Ostatok.Text.Trim) Then
                TxtSumRasp.Text = gridHandN.CurrentRow.Cells("HN_SUM_OST").FormattedValue
            Else
                TxtSumRasp.Text = TxtRasp_SUMK_Ostatok.Text.Trim
            End If
        End If
    End Sub

    Private Sub FrmRaspOplataSPR_CONFIRM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks Enter as handled so the form itself does no further processing of that key.
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub SetEnblBtnsForAudit()
        ' Audit users get all four action buttons disabled; the amount boxes are left as
        ' SetEnblBtns set them.
        If Current.User.IsAUDIT Then
            btnAutoCancel.Enabled = False
            btnAutoRasp.Enabled = False
            btnHandCancel.Enabled = False
            btnHandRasp.Enabled = False
        End If
    End Sub
#End Region

#Region "   *************************************    DELETE    ****************************************************************"
    ''' <summary>
    ''' Cancels the distribution of each chosen row in full, using the row's distributed amount, and
    ''' then reports the totals of chosen, succeeded and rejected rows.
    ''' </summary>
    Private Sub btnAutoCancel_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles btnAutoCancel.Click
        Dim pd_id As String
        Dim sum_raspr As String

        If gridAuto.ChosenRowCount <= 0 Then
            BCCAS.Message.Information("Не выбраны ПД для отмены распределения.", Me.Text)
            Return
        End If

        DisAllBtns()

        ' The three counters are reset here and read in the summary message, so any changes made
        ' during CancelRaspred show in that summary.
        intCountPDForAction = gridAuto.ChosenRowCount
        intCountPDFinishedOK = 0
        intCountPDFinishedBAD = 0

        blnStopAction = False
        strSUMMA_ITOGO = 0

        pd_id = ""
        sum_raspr = ""

        For Each row As DataGridViewRow In gridAuto.ChosenRows
            pd_id = CType(row.Cells("A_PD_ID").FormattedValue, String)
            sum_raspr = CType(row.Cells("A_SUM_RASPR_THIS_OPLATA").FormattedValue, String)

            ' True marks this as a batch call, as opposed to the single-row cancel that passes
            ' False.
            CancelRaspred(pd_id, sum_raspr, True)

            If blnStopAction Then
                Exit For
            End If
        Next

        ' The grids are reloaded even when the loop stopped early, so they show what was actually
        ' cancelled.
        ReLoad_AllGrids()

        BCCAS.Message.Information("Отмена распределения завершена.", _
                            "Выбрано ПД для отмены распределения: " & intCountPDForAction.ToString & vbNewLine & _
                            " успешно обработано : " & intCountPDFinishedOK.ToString & vbNewLine & _
                            " отклонено из-за ошибок : " & intCountPDFinishedBAD.ToString, Me.Text)
    End Sub
#End Region

#Region "   **************************************   RASPRED     ****************************************************************"
    ''' <summary>
    ''' Distributes the payment over each chosen not-distributed row in grid order, until the rows
    ''' run out, a stop is signalled or nothing remains on the payment.
    ''' </summary>
    Private Sub btnAutoRasp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutoRasp.Click
        Dim strPD_id As String
        Dim strSumm As String

        If gridAutoN.ChosenRowCount <= 0 Then
            BCCAS.Message.Information("Не выбраны ПД для распределения.", Me.Text)
            Return
        End If

        DisAllBtns()

        intCountPDForAction = gridAutoN.ChosenRowCount
        intCountPDFinishedOK = 0
        intCountPDFinishedBAD = 0

        blnStopAction = False
        strSUMMA_ITOGO = 0

        strPD_id = ""
        strSumm = ""

        For Each row As DataGridViewRow In gridAutoN.ChosenRows
            strPD_id = CType(row.Cells("AN_PD_ID").FormattedValue, String)
            strSumm = CType(row.Cells("AN_SUM_OST").FormattedValue, String)

            ' Each row gets its whole remainder capped by the payment's remainder; for example, a
            ' row remainder of 1000 with 400 left on the payment distributes 400.
            If CDbl(strSumm.Trim) > CDbl(TxtRasp_SUMK_Ostatok.Text.Trim) Then
                strSumm = TxtRasp_SUMK_Ostatok.Text.Trim
            End If

            MakeRaspred(strPD_id, strSumm, True)

            If blnStopAction Then
                Exit For
            End If

            ' The remaining-amount box is re-read after each row; once it reads zero or less, the
            ' later chosen rows are skipped and the user is told the payment is fully distributed.
            If CDbl(TxtRasp_SUMK_Ostatok.Text.Trim) <= 0 Then
                BCCAS.Message.Information("Распределение выполнено: платёж полностью распределён.", Me.Text)
                Exit For
            End If
        Next

        ReLoad_AllGrids()

        BCCAS.Message.Information("Распределение завершено.", _
                            "Выбрано ПД для распределения: " & intCountPDForAction.ToString & vbNewLine & _
                            " успешно обработано : " & intCountPDFinishedOK.ToString & vbNewLine & _
                            " отклонено из-за ошибок : " & intCountPDFinishedBAD.ToString, Me.Text)
    End Sub
#End Region

#Region "   *************************************    AudiT    ****************************************************************"
    ''' <summary>
    ''' Cancels the typed amount for the current gridHand row only when CheckForHandCancelRasp
    ''' accepts it.
    ''' </summary>
    Private Sub btnHandCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHandCancel.Click
        If CheckForHandCancelRasp() Then
            DisAllBtns()
            Dim pd_id As String = CType(gridHand.CurrentRow.Cells("H_PD_ID").FormattedValue, String)
            CancelRaspred(pd_id, TxtSumCancelRasp.Text.Trim(), False)
            ReLoad_AllGrids()
        End If
    End Sub

    ''' <summary>
    ''' Distributes the typed amount onto the current gridHandN row only when CheckForHandRasp
    ''' accepts it.
    ''' </summary>
    Private Sub btnHandRasp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHandRasp.Click
        If CheckForHandRasp() Then
            DisAllBtns()
            Dim pd_id As String = CType(gridHandN.CurrentRow.Cells("HN_PD_ID").FormattedValue, String)
            MakeRaspred(pd_id, TxtSumRasp.Text.Trim(), False)
            ReLoad_AllGrids()
        End If
    End Sub

    ''' <summary>
    ''' Validates the hand-cancel amount: it must be present, numeric and positive, and no more than
    ''' the row's distributed amount.
    ''' </summary>
    Private Function CheckForHandCancelRasp() As Boolean
        If TxtSumCancelRasp.Text.Trim().Length = 0 Then
            BCCAS.Message.Information("Не заполнена Сумма к отмене распределения.", Me.Text)
            TxtSumCancelRasp.Focus()
            Return False
        End If
        Try
            ' CDbl throws on text that is not a number; the Catch turns that into the same message
            ' as a non-positive amount.
            If CDbl(TxtSumCancelRasp.Text) <= 0 Then
                BCCAS.Message.Information("Некорректное значение Суммы к отмене распределения.", Me.Text)
                TxtSumCancelRasp.Focus()
                Return False
            End If
        Catch ex As Exception
            BCCAS.Message.Information("Некорректное значение Суммы к отмене распределения.", Me.Text)
            TxtSumCancelRasp.Focus()
            Return False
        End Try

        With gridHand.CurrentRow
            If CDbl(.Cells("H_SUM_RASPR_THIS_OPLATA").FormattedValue) < CDbl(TxtSumCancelRasp.Text.Trim()) Then
                'функция отмены не позволяет отменить сумму распределения больше, чем сумма распределения по данной строке
                BCCAS.Message.Information("Сумма к отмене распределения не может быть больше распределённой на данный платёж суммы.", Me.Text)
                TxtSumCancelRasp.Focus()
                Return False
            End If
            ' A partial cancel is allowed only when the row's currency matches the payment's; for
            ' example, if 100 is distributed, cancelling 40 needs matching codes, while cancelling
            ' all 100 does not.
            If (CDbl(.Cells("H_SUM_RASPR_THIS_OPLATA").FormattedValue) > CDbl(TxtSumCancelRasp.Text.Trim())) AndAlso
                    (.Cells("H_VALK").FormattedValue <> TxtVALK.Text.Trim()) Then
                'ограничение: при отмене распределения части суммы ПД код валюты цены контракта ПД должен совпадать с кодом валюты цены контракта данного платёжа
                BCCAS.Message.Information("Код валюты цены контракта ПД отличен от кода валюты цены контракта данного платёжа." & vbNewLine & _
                                    "Отменить распределение можно только указав всю распределённую сумму", Me.Text)
                TxtSumCancelRasp.Focus()
                Return False
            End If
        End With

        Return True
    End Function

    ''' <summary>
    ''' Validates the hand-distribution amount against the row's remainder, the payment's remainder,
    ''' the currency code and the contract, and stops at the first failure.
    ''' </summary>
    Private Function CheckForHandRasp() As Boolean
        If TxtSumRasp.Text.Trim().Length = 0 Then
            BCCAS.Message.Information("Не заполнена Сумма к распределению.", Me.Text)
            TxtSumRasp.Focus()
            Return False
        End If
        Try
            If CDbl(TxtSumRasp.Text) <= 0 Then
                BCCAS.Message.Information("Некорректное значение Суммы к распределению.", Me.Text)
                TxtSumRasp.Focus()
                Return False
            End If
        Catch ex As Exception
            BCCAS.Message.Information("Некорректное значение Суммы к распределению.", Me.Text)
            TxtSumRasp.Focus()
            Return False
        End Try
        With gridHandN.CurrentRow
            If CDbl(.Cells("HN_SUM_OST").FormattedValue) < CDbl(TxtSumRasp.Text.Trim()) Then
                'сумма распределения не может быть больше остатка суммы контракта по данной строке
                BCCAS.Message.Information("Сумма к распределению не может быть больше остатка на ПД.", Me.Text)
                TxtSumRasp.Focus()
                Return False
            End If

            ' Even within the row's remainder, the amount cannot exceed what is left on the
            ' payment; for example, 300 on a row with 200 left on the payment is rejected.
            If CDbl(TxtRasp_SUMK_Ostatok.Text.Trim) < CDbl(TxtSumRasp.Text.Trim) Then
                'сумма распределения не может быть больше остатка для распределения
                Beep()
                MsgBox("Сумма к распределению не может быть больше остатка на Платеже.", MsgBoxStyle.Exclamation, Me.Text)
                TxtSumRasp.Focus()
                Return False
            End If

            If .Cells("HN_VALK").FormattedValue <> TxtVALK.Text.Trim() Then
                'ограничение: при распределении код валюты цены контракта ПД должен совпадать с кодом валюты цены контракта данного платёжа 
                BCCAS.Message.Information("Код валюты цены контракта ПД отличен от кода валюты цены контракта данного платёжа." & vbNewLine & _
                                    "Распределение невозможно.", Me.Text)
                TxtSumRasp.Focus()
                Return False
            End If

            ' _dog_id is the contract set by Read_DOGOVOR during load, so only ПД of the payment's
            ' contract can take a hand distribution.
            If .Cells("HN_PD_DOG_ID").FormattedValue <> _dog_id Then
                'ограничение: при распределении контракт ПД должен совпадать с контрактом данного платёжа 
                BCCAS.Message.Information("Контракт ПД отличен от контракта данного платёжа." & vbNewLine & _
                                    "Распределение невозможно.", Me.Text)
                TxtSumRasp.Focus()
                Return False
            End If
        End With

        Return True
    End Function


#End Region

End Class
