' Loads the payments list of the current bank and resident into the payments child window through
' a stored procedure, and shows per-currency totals for the listed or chosen payments in a
' collapsible lower panel. RefreshOplata is shared. It reads its search conditions from the shared
' Filter flags or, for the advanced filter, from shared fields of the filter form, then hands the
' result table to the window's grid through the IMDI interface. The Load handler sets row colours,
' hides the totals panel and calls RefreshOplata once. OplataTotalSum opens the panel and calls
' RefreshOplataTotalSum, which sums grid rows by currency and direction and then calls
' AutoSizeBottomTable to fit the splitter. Resizing the form refits the splitter, and moving the
' current row reports the selection to MDI.SelectDocument.
Imports System.Data.SqlClient
Imports BCCAS.Data
Partial Public Class FrmMDI_OPLATA
    Inherits System.Windows.Forms.Form
    Implements MDI.IMDI

    ''' <summary>
    ''' Shared by every instance, so the chosen filter stays in force for each later RefreshOplata
    ''' call. Zero adds no search parameters. A value equal to Advanced alone takes its conditions
    ''' from the filter form. Any other value is read bit by bit, and an Advanced bit combined with
    ''' other bits goes through the bit-by-bit branch.
    ''' </summary>
    Public Shared Filter As FilterOplata

#Region " Функции открытия форм, обновления дочерних таблиц "

    ' --------------------------------------
    '       Обновление платежей
    ' --------------------------------------
    Public Shared Sub RefreshOplata(ByVal type As RowSelect, Optional ByVal oplID As Integer? = Nothing)
        ' Does nothing when the payments window is closed, because the result would have no grid
        ' to go to.
        If VK.FFrmMain.IsMdiFormOpen(MDI.MDIForm.Oplata) = True Then
            Dim dt0 As DateTime = DateTime.Now
            Dim command As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.OPLATA_SELECT_181", CommandType.StoredProcedure)
            ' Bank and resident are always sent, so every filter only narrows within the current
            ' bank and resident.
            command.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID) ' код банка
            command.Parameters.AddWithValue("@RESIDENT_ID", MDI.CurrentID.RESIDENT_ID) ' код резидента
            ' The flag branches below form independent groups. Within each group only the first
            ' set flag in the order written is sent, so Contract together with UK sends only
            ' @FLAG_DOGOVOR=1.
            If Filter <> 0 And (Filter <> FilterOplata.Advanced) Then
                ' No identification is sent as all three flags at zero, and it wins over every
                ' other flag of this group.
                If Filter.HasFlag(FilterOplata.NoIdentification) Then
                    command.Parameters.AddWithValue("@FLAG_DOGOVOR", 0)
                    command.Parameters.AddWithValue("@FLAG_UK", 0)
                    command.Parameters.AddWithValue("@FLAG_OTHER_DOCUMENT", 0)
                Else
                    If Filter.HasFlag(FilterOplata.OtherDocument) Then
                        command.Parameters.AddWithValue("@FLAG_OTHER_DOCUMENT", 1) ' платежи по иным документам
                    Else
                        If Filter.HasFlag(FilterOplata.Contract) Then
                            command.Parameters.AddWithValue("@FLAG_DOGOVOR", 1) ' по контрактам (договорам)
                        Else
                            If Filter.HasFlag(FilterOplata.CurrentContract) Then
                                command.Parameters.AddWithValue("@DOG_ID", MDI.CurrentID.DOG_ID) ' по текущему контракту
                            Else
                                ' Same contract as the branch above but also narrowed by DOG_NPP
                                ' from the current selection; reached only when CurrentContract is
                                ' clear.
                                If Filter.HasFlag(FilterOplata.CurrentContractNpp) Then
                                    command.Parameters.AddWithValue("@DOG_ID", MDI.CurrentID.DOG_ID) ' по текущему контракту
                                    command.Parameters.AddWithValue("@DOG_NPP", MDI.CurrentID.DOG_NPP)
                                Else
                                    If Filter.HasFlag(FilterOplata.UK) Then
                                        command.Parameters.AddWithValue("@FLAG_UK", 1) ' платежи по УК ( ПС )
                                    Else
                                        If Filter.HasFlag(FilterOplata.CurrentUK) Then
                                            command.Parameters.AddWithValue("@PS_ID", MDI.CurrentID.PS_ID) ' платежи по текущей УК ( ПС )
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                ' Contract type group: combined values such as ContractType12349 are checked
                ' before single types, so ContractType12349 together with ContractType1 sends
                ' "12349".
                If Filter.HasFlag(FilterOplata.ContractType12349) Then
                    command.Parameters.AddWithValue("@VID_KONTR", "12349")
                Else
                    If Filter.HasFlag(FilterOplata.ContractType56) Then
                        command.Parameters.AddWithValue("@VID_KONTR", "56")
                    Else
                        If Filter.HasFlag(FilterOplata.ContractType1) Then
                            command.Parameters.AddWithValue("@VID_KONTR", "1")
                        Else
                            If Filter.HasFlag(FilterOplata.ContractType2) Then
                                command.Parameters.AddWithValue("@VID_KONTR", "2")
                            Else
                                If Filter.HasFlag(FilterOplata.ContractType3) Then
                                    command.Parameters.AddWithValue("@VID_KONTR", "3")
                                Else
                                    If Filter.HasFlag(FilterOplata.ContractType4) Then
                                        command.Parameters.AddWithValue("@VID_KONTR", "4")
                                    Else
                                        If Filter.HasFlag(FilterOplata.ContractType5) Then
                                            command.Parameters.AddWithValue("@VID_KONTR", "5")
                                        Else
                                            If Filter.HasFlag(FilterOplata.ContractType6) Then
                                                command.Parameters.AddWithValue("@VID_KONTR", "6")
                                            Else
                                                If Filter.HasFlag(FilterOplata.ContractType9) Then
                                                    command.Parameters.AddWithValue("@VID_KONTR", "9")
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                ' IN wins when both direction flags are set; with neither set, no @FLAG_DIRECTION
                ' is sent.
                If Filter.HasFlag(FilterOplata.DirectionIN) Then
                    command.Parameters.AddWithValue("@FLAG_DIRECTION", 1)
                Else
                    If Filter.HasFlag(FilterOplata.DirectionOUT) Then
                        command.Parameters.AddWithValue("@FLAG_DIRECTION", -1)
                    End If
                End If
                ' Only the set state is sent; with the flag clear the parameter is left out rather
                ' than sent as 0.
                If Filter.HasFlag(FilterOplata.NoAuthorise) Then
                    command.Parameters.AddWithValue("@FLAG_NO_AUTHORISE", 1)
                End If
            End If
            If Filter = FilterOplata.Advanced Then
                ' Each advanced condition is sent only when it is filled in on the filter form.
                ' Empty text, no checked items, a zero or negative pPRIZ_OUT, or a pTypeSchet of
                ' -1 leaves the parameter out.
                Dim pDIRECTION As String = FrmMDI_OPLATA_FILTER.pDirection
                If pDIRECTION <> "" Then
                    command.Parameters.AddWithValue("@DIRECTION", pDIRECTION) ' Направление 
                End If
                '-------------------------------------------------------------------------------------------
                ' В НАИМЕНОВАНИИ ВАЛЮТЫ ОТПРАВИТЕЛЯ (ПОЛУЧАТЕЛЯ) СТАЛИ ИСПОЛЬЗОВАТЬСЯ СИМВОЛЫ СТАНДАРТА ИСО 4217 (ПРИ ИНИЦИАЛИЗАЦИИ)
                '-------------------------------------------------------------------------------------------
                Dim chkLstBoxKVALP As CheckedListBox = FrmMDI_OPLATA_FILTER.pChkLstBoxKVALP
                If chkLstBoxKVALP.CheckedItems.Count > 0 Then
                    ' Keeps the first three characters of each checked item and joins them with #.
                    ' The empty seed puts a # in front, which Remove(0, 1) drops, so items "USD
                    ' ..." and "EUR ..." give "USD#EUR". Every checked item must be at least three
                    ' characters long or Substring throws.
                    command.Parameters.AddWithValue("@VALP_LIST", chkLstBoxKVALP.CheckedItems.Cast(Of String)().Aggregate("", Function(a, b) a & "#" & b.Substring(0, 3)).Remove(0, 1)) ' Список Валют Отправителя
                End If
                Dim chkLstBoxKVALK As CheckedListBox = FrmMDI_OPLATA_FILTER.pChkLstBoxKVALK
                If chkLstBoxKVALK.CheckedItems.Count > 0 Then
                    command.Parameters.AddWithValue("@VALK_LIST", chkLstBoxKVALK.CheckedItems.Cast(Of String)().Aggregate("", Function(a, b) a & "#" & b.Substring(0, 3)).Remove(0, 1)) ' Список Валют Получателя
                End If
                '-------------------------------------------------------------------------------------------
                Dim chkLstBoxKODOP As CheckedListBox = FrmMDI_OPLATA_FILTER.pChkLstBoxKODOP
                If chkLstBoxKODOP.CheckedItems.Count > 0 Then
                    ' Aggregate without a seed joins the full item texts with # and adds no
                    ' leading separator, so no Remove is needed: "A" and "B" give "A#B".
                    command.Parameters.AddWithValue("@KODOP_LIST", chkLstBoxKODOP.CheckedItems.Cast(Of String)().Aggregate(Function(a, b) a & "#" & b)) ' Список Кодов Операций
                End If
                Dim pDREF_C As String = FrmMDI_OPLATA_FILTER.pDREF_C
                If pDREF_C.Length > 0 Then
                    ' Date texts are parsed with the dd.MM.yyyy pattern, so the filter form must
                    ' hold them in that form.
                    command.Parameters.AddWithValue("@D_REFER_BEG", BCCAS.Convert.Date.FromString(pDREF_C, "dd.MM.yyyy")) ' Дата Проверки начало
                End If
                Dim pDREF_PO As String = FrmMDI_OPLATA_FILTER.pDREF_PO
                If pDREF_PO.Length > 0 Then
                    command.Parameters.AddWithValue("@D_REFER_END", BCCAS.Convert.Date.FromString(pDREF_PO, "dd.MM.yyyy")) ' Дата Проверки конец
                End If
                Dim pD_PLAT_C As String = FrmMDI_OPLATA_FILTER.pD_PLAT_C
                If pD_PLAT_C.Length > 0 Then
                    command.Parameters.AddWithValue("@D_PLAT_BEG", BCCAS.Convert.Date.FromString(pD_PLAT_C, "dd.MM.yyyy")) ' Дата Платежа начало
                End If
                Dim pD_PLAT_PO As String = FrmMDI_OPLATA_FILTER.pD_PLAT_PO
                If pD_PLAT_PO.Length > 0 Then
                    command.Parameters.AddWithValue("@D_PLAT_END", BCCAS.Convert.Date.FromString(pD_PLAT_PO, "dd.MM.yyyy")) ' Дата Платежа конец
                End If
                Dim pD_LOAD_C As String = FrmMDI_OPLATA_FILTER.pD_LOAD_C
                If pD_LOAD_C.Length > 0 Then
                    command.Parameters.AddWithValue("@D_LOAD_BEG", BCCAS.Convert.Date.FromString(pD_LOAD_C, "dd.MM.yyyy")) ' Дата Загрузки начало
                End If
                Dim pD_LOAD_PO As String = FrmMDI_OPLATA_FILTER.pD_LOAD_PO
                If pD_LOAD_PO.Length > 0 Then
                    command.Parameters.AddWithValue("@D_LOAD_END", BCCAS.Convert.Date.FromString(pD_LOAD_PO, "dd.MM.yyyy")) ' Дата Загрузки конец
                End If
                Dim pSUMP_C As String = FrmMDI_OPLATA_FILTER.pSUMP_C
                If pSUMP_C.Length > 0 Then
                    ' CDbl converts using the current culture, so the amount text must use that
                    ' culture's decimal separator; text that cannot convert throws
                    ' InvalidCastException.
                    command.Parameters.AddWithValue("@SUMP_BEG", CDbl(pSUMP_C)) ' Сумма в валюте отправителя начало
                End If
                Dim pSUMP_PO As String = FrmMDI_OPLATA_FILTER.pSUMP_PO
                If pSUMP_PO.Length > 0 Then
                    command.Parameters.AddWithValue("@SUMP_END", CDbl(pSUMP_PO)) ' Сумма в валюте отправителя конец
                End If
                Dim pSUMK_C As String = FrmMDI_OPLATA_FILTER.pSUMK_C
                If pSUMK_C.Length > 0 Then
                    command.Parameters.AddWithValue("@SUMK_BEG", CDbl(pSUMK_C)) ' Сумма в валюте получателя начало
                End If
                Dim pSUMK_PO As String = FrmMDI_OPLATA_FILTER.pSUMK_PO
                If pSUMK_PO.Length > 0 Then
                    command.Parameters.AddWithValue("@SUMK_END", CDbl(pSUMK_PO)) ' Сумма в валюте получателя конец
                End If
                Dim pPRIZ_OUT As Integer = FrmMDI_OPLATA_FILTER.pPRIZ_OUT
                If pPRIZ_OUT > 0 Then
                    command.Parameters.AddWithValue("@FLAG_PRIZ_OUT", pPRIZ_OUT) ' Призак инвестиционной прибыли нерезидента
                End If
                Dim chkLstBoxVidUslug As CheckedListBox = FrmMDI_OPLATA_FILTER.pChkLstBoxVidUslug
                If chkLstBoxVidUslug.CheckedItems.Count > 0 Then
                    command.Parameters.AddWithValue("@VID_USLUG_LIST", chkLstBoxVidUslug.CheckedItems.Cast(Of String)().Aggregate(Function(a, b) a & "#" & b)) ' Список видов услуг
                End If
                Dim chkLstBoxUK As CheckedListBox = FrmMDI_OPLATA_FILTER.pChkLstBoxUK
                If chkLstBoxUK.CheckedItems.Count > 0 Then
                    command.Parameters.AddWithValue("@N_PS_LIST", chkLstBoxUK.CheckedItems.Cast(Of String)().Aggregate(Function(a, b) a & "#" & b)) ' Список ЛС УК
                End If
                Dim pTypeSchet As Integer = FrmMDI_OPLATA_FILTER.pTypeSchet
                ' -1 stands for any account type and sends no condition.
                If pTypeSchet <> -1 Then
                    command.Parameters.AddWithValue("@TYPE_SCHET_ID", pTypeSchet) ' Тип счета - 0 транзитный - 1 основной
                End If
                Dim pInPart As String = FrmMDI_OPLATA_FILTER.pInPart
                If pInPart.Length > 0 Then
                    command.Parameters.AddWithValue("@NAMEP", pInPart) ' Наименование партнера
                End If
            End If
            Dim result As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(command)
            ' On failure the error is shown and the grid keeps its previous rows, since the method
            ' leaves before UpdateDataSource.
            If result.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then ' Ошибка чтения информации
                BCCAS.Message.Error("Ошибка чтения информации Платежей.", result.Error, "Платежи")
                Exit Sub
            End If
            '-------------------------------------------------------------------------------------------
            CType(VK.FFrmMain.GetMDIForm(MDI.MDIForm.Oplata), MDI.IMDI).Table.UpdateDataSource(result.DT, type, If(oplID.HasValue, New PrimaryKey From {{"OPL_ID", oplID}}, Nothing), CType(1, UpdateSettings))
            VK.FFrmMain.GetMDIForm(MDI.MDIForm.Oplata).Text = GetFormName()
            ' The logged resident is read back from the command parameter, so the log shows the
            ' value actually sent.
            VK.FFrmMain.FFrmDebug.AddText("MDI: ПЛАТЕЖИ (RESIDENT_ID=" & command.Parameters.Item("@RESIDENT_ID").Value & ")")
        End If
    End Sub

#End Region

    Public ReadOnly Property MDIType As MDI.MDIForm Implements MDI.IMDI.MDIType
        Get
            Return MDI.MDIForm.Oplata
        End Get
    End Property

    ''' <summary>
    ''' GridOplata is the grid RefreshOplata fills through IMDI.Table and whose rows
    ''' RefreshOplataTotalSum sums.
    ''' </summary>
    Public ReadOnly Property Table As BCCAS.Data.GridView Implements MDI.IMDI.Table
        Get
            Return GridOplata
        End Get
    End Property

    Public ReadOnly Property FilterMenu As ContextMenuStrip Implements MDI.IMDI.FilterMenu
        Get
            Return DocumentsContextMenuFilter
        End Get
    End Property

    ' --------------------------------------
    '       Итоги по платежам
    ' --------------------------------------
    ''' <summary>
    ''' Toggles the totals panel.
    ''' </summary>
    Private Sub OplataTotalSum()
        ' When opening, the grid is hidden and DoEvents lets the expanded panel and its caption
        ' paint before summing; the grid is then shown with the new rows. Collapsing does not
        ' recompute, and the next opening sums the rows again.
        If SplitContainerOplata.Panel2Collapsed = True Then
            GridTotalSum.Visible = False
            SplitContainerOplata.Panel2Collapsed = False
            txtTotalSum.Text = "Итоги по платежам"
            Application.DoEvents()
            RefreshOplataTotalSum()
            GridTotalSum.Visible = True
        Else
            SplitContainerOplata.Panel2Collapsed = True
        End If
    End Sub

    Private Sub RefreshOplataTotalSum()
        ' Takes the totals grid of the open payments window through the MDI form list rather than
        ' through this instance's own field.
        Dim totalSumGrid As GridView = CType(VK.FFrmMain.GetMDIForm(MDI.MDIForm.Oplata), FrmMDI_OPLATA).GridTotalSum
        Me.Cursor = Cursors.WaitCursor
        ' A new table is made on each call, so the schema below is built every time. VAL is the
        ' currency code, followed by total, incoming, outgoing and delta for amounts in that code
        ' as sender currency, then the same four as receiver currency.
        TOTAL = New DataTable
        If TOTAL.Columns.Count = 0 Then
            TOTAL.Columns.Add("VAL")
            TOTAL.Columns.Add("VALP_SUM_TOTAL", GetType(Decimal))
            TOTAL.Columns.Add("VALP_SUM_IN", GetType(Decimal))
            TOTAL.Columns.Add("VALP_SUM_OUT", GetType(Decimal))
            TOTAL.Columns.Add("VALP_SUM_DELTA", GetType(Decimal))
            TOTAL.Columns.Add("VALK_SUM_TOTAL", GetType(Decimal))
            TOTAL.Columns.Add("VALK_SUM_IN", GetType(Decimal))
            TOTAL.Columns.Add("VALK_SUM_OUT", GetType(Decimal))
            TOTAL.Columns.Add("VALK_SUM_DELTA", GetType(Decimal))
        Else
            TOTAL.Clear()
        End If
        Dim dt0 As DateTime = DateTime.Now
        ' val and the four sum lists are parallel: index i of every list belongs to currency
        ' val(i). A currency gets a single index whether it first appears as VALP or as VALK.
        Dim val As New List(Of String) ' Список валют К какой валюте выполнить конвертацию (Применяется справочник кодов валют (Признак=0), код которого указывается в поле VALP)
        Dim valp_sum_in As New List(Of Decimal) ' Сумма в валюте отправителя входящих платежей
        Dim valp_sum_out As New List(Of Decimal) ' Сумма в валюте отправителя исходящих платежей
        Dim valk_sum_in As New List(Of Decimal) ' Сумма в валюте получателя входящих платежей
        Dim valk_sum_out As New List(Of Decimal) ' Сумма в валюте получателя исходящих платежей
        ' Sums the chosen rows if any are chosen, otherwise every row of the payments grid. Cells
        ' are read with DirectCast, so VALP, VALK and DIRECTION must hold strings and SUMP and
        ' SUMK must hold decimals.
        For Each row As DataGridViewRow In If(Table.ChosenRowCount = 0, CType(Table, DataGridView).Rows.Cast(Of DataGridViewRow)(), Table.ChosenRows)
            Dim valp As String = DirectCast(row.Cells("VALP").Value, String)
            Dim valk As String = DirectCast(row.Cells("VALK").Value, String)
            Dim direction As String = DirectCast(row.Cells("DIRECTION").Value, String)
            Dim sump As Decimal = DirectCast(row.Cells("SUMP").Value, Decimal)
            Dim sumk As Decimal = DirectCast(row.Cells("SUMK").Value, Decimal)
            ' A first row with VALP=USD and VALK=EUR gives val=[USD, EUR], with USD at 0 and EUR
            ' at 1; a later EUR-to-EUR row reuses index 1 for both sides.
            Dim idx As Integer = val.IndexOf(valp)
            If idx = -1 Then
                val.Add(valp)
                valp_sum_in.Add(0)
                valp_sum_out.Add(0)
                valk_sum_in.Add(0)
                valk_sum_out.Add(0)
                idx = val.Count - 1
            End If
            ' When both sides use the same currency, idx is reused and the second search is
            ' skipped.
            Dim idx_valk As Integer = If(valk = valp, idx, -1)
            If idx_valk = -1 Then
                idx_valk = val.IndexOf(valk)
                If idx_valk = -1 Then
                    val.Add(valk)
                    valp_sum_in.Add(0)
                    valp_sum_out.Add(0)
                    valk_sum_in.Add(0)
                    valk_sum_out.Add(0)
                    idx_valk = val.Count - 1
                End If
            End If
            ' Codes 1, 7, 8 and Ф in either case count as incoming. The sender amount goes under
            ' the sender currency and the receiver amount under the receiver currency, so incoming
            ' USD 100 to EUR 90 adds 100 to USD's valp_sum_in and 90 to EUR's valk_sum_in.
            If direction = "1" Or direction = "7" Or direction = "8" Or direction = "Ф" Or direction = "ф" Then
                valp_sum_in(idx) += sump ' Категория = 1 Входящий перевод
                valk_sum_in(idx_valk) += sumk
            Else
                ' Codes 2, 9 and 0 count as outgoing and are added the same way to the out lists.
                If direction = "2" Or direction = "9" Or direction = "0" Then
                    valp_sum_out(idx) += sump ' Категория = 1 Исходящий перевод
                    valk_sum_out(idx_valk) += sumk
                Else ' неизвестное направление
                    ' Any other code stops the summing at the first such row, after a warning
                    ' naming its NPP, which must be an Integer. Clearing val makes the totals
                    ' table come out empty rather than partial.
                    BCCAS.Message.Warning(String.Format("Неизвестное направление платежа № {0}: {1}.", DirectCast(row.Cells("NPP").Value, Integer), direction), "")
                    val.Clear() : Exit For
                End If
            End If
        Next
        ' Rows come out sorted by currency code, and IndexOf finds each code's slot in the
        ' unsorted parallel lists.
        For Each Valkey As String In val.OrderBy(Function(k) k)
            Dim idx As Integer = val.IndexOf(Valkey)
            ' VAL, VALP_SUM_TOTAL, VALP_SUM_IN, VALP_SUM_OUT, VALP_SUM_DELTA, VALK_SUM_TOTAL, VALK_SUM_IN, VALK_SUM_OUT, VALK_SUM_DELTA
            TOTAL.Rows.Add(val(idx), valp_sum_in(idx) + valp_sum_out(idx), valp_sum_in(idx), valp_sum_out(idx), valp_sum_in(idx) - valp_sum_out(idx), valk_sum_in(idx) + valk_sum_out(idx), valk_sum_in(idx), valk_sum_out(idx), valk_sum_in(idx) - valk_sum_out(idx))
        Next
        ' The caption tells whether the sums cover all rows or only the chosen ones, and gives
        ' their count.
        Me.txtTotalSum.Text = If(Table.ChosenRowCount = 0, "Итоги по платежам", String.Format("Итоги по выбранным платежам ({0})", Table.ChosenRowCount))
        totalSumGrid.UpdateDataSource(TOTAL, CType(10, RowSelect), Nothing)
        ' Refits the splitter, since the number of total rows may have changed.
        AutoSizeBottomTable()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub AutoSizeBottomTable()
        ' No fitting while minimized or while the totals panel is hidden.
        If WindowState = FormWindowState.Minimized Or SplitContainerOplata.Panel2Collapsed Then Exit Sub
        With SplitContainerOplata
            ' Height needed for the headers plus all total rows, counted as at least one row so an
            ' empty table still keeps room for one.
            Dim non_empty_size As Object = (GridTotalSum.ColumnHeadersHeight + GridTotalSum.RowTemplate.Height * Math.Max(GridTotalSum.RowCount, 1))
            ' Places the splitter so the lower panel just holds the needed height, but never above
            ' half the container, so the totals take at most half. With height 600, splitter 4,
            ' grid at Y 20 and 91 needed: 600-4-20-2-91=483, and the max with 300 gives 483.
            Dim Distance As Integer = Math.Max((.Size.Height - .SplitterWidth) - GridTotalSum.Location.Y - 2 - non_empty_size, .Size.Height / 2)
            ' Positions outside the panels' minimum sizes are skipped, and the splitter stays
            ' where it was.
            If (Distance >= .Panel1MinSize) And (Distance <= .Height - .Panel2MinSize) Then
                .SplitterDistance = Distance
                ' When the grid's horizontal scroll bar shows, the splitter moves up by its height
                ' so the last row is not hidden behind it, provided the upper panel still keeps
                ' its minimum size.
                If GridTotalSum.Controls.OfType(Of HScrollBar).First().Visible = True And (Distance - SystemInformation.HorizontalScrollBarHeight) >= .Panel1MinSize Then
                    .SplitterDistance -= SystemInformation.HorizontalScrollBarHeight
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Refits on each resize so the totals keep their height.
    ''' </summary>
    Private Sub FrmMDI_OPLATA_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        AutoSizeBottomTable()
    End Sub

    Private Sub FrmMDI_OPLATA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Legend captions for the four row colours chosen by GetRowColor below.
        Dim aa = New Dictionary(Of System.Drawing.Color, String)
        aa.Add(Color.Black, "Платежи по УК ( ПС )")
        aa.Add(Color.Green, "Платежи по контрактам (договорам) и иным документам")
        aa.Add(Color.Red, "Платежи без идентификации")
        aa.Add(Color.Blue, "Платежи загруженные и неавторизованные")
        Me.GridOplata.Legend = aa
        Me.GridOplata.GetRowColor = Function(index As Integer) As Color

                                        ' Loaded but not authorised takes priority and is blue
                                        ' whatever else is filled.
                                        If Not IsDBNull(GridOplata.Item("D_LOAD", index).Value) And _
                                            IsDBNull(GridOplata.Item("D_AUTHORISE", index).Value) Then
                                            Return Color.Blue
                                        Else
                                            ' Without N_PS, the row is red when both contract
                                            ' number and date are empty and green when either is
                                            ' present. A row with N_PS is black.
                                            If IsDBNull(GridOplata.Item("N_PS", index).Value) Then
                                                If IsDBNull(GridOplata.Item("N_KONTR", index).Value) And _
                                                    IsDBNull(GridOplata.Item("D_KONTR", index).Value) Then
                                                    Return Color.Red
                                                Else
                                                    Return Color.Green
                                                End If
                                            Else
                                                Return Color.Black
                                            End If
                                        End If

                                    End Function

        ' Starts with the totals hidden, so the first OplataTotalSum call opens the panel and
        ' sums.
        Me.SplitContainerOplata.Panel2Collapsed = True
        RefreshOplata(CType(8, RowSelect))
    End Sub

    Private Sub GridOplata_CurrentRowChanged(sender As Object, e As EventArgs) Handles GridOplata.CurrentRowChanged
        ' Reports this window to MDI.SelectDocument only while GridOplata is the active grid.
        If GridOplata.IsActive Then MDI.SelectDocument(MDI.MDIForm.Oplata)
    End Sub

End Class
