Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.VAL
Imports BCCAS.VALW
Imports BCCAS.STRNA
Public Class Frm664DetailsCalc

    ''' <summary>
    ''' Operation-code data filled together with cmbKODOP by Read_VIDOP_DS. The tooltip code reads
    ''' its first table by the combo's item index, so its row order must match the combo's item
    ''' order.
    ''' </summary>
    Dim DS_KODOP As New DataSet
    ''' <summary>
    ''' Two-digit month such as "09". Only Dec_Enabled writes it, and every report call reads it, so
    ''' it stays empty until a month or year selection change has run.
    ''' </summary>
    Dim sMonth As String
    ''' <summary>
    ''' Year text copied from cmbYear by Dec_Enabled alongside sMonth.
    ''' </summary>
    Dim sYear As String

    Private Sub Frm664DetailsCalc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Month mode is the default. Checking it raises rbtnMon_CheckedChanged, which enables the
        ' month group through DefButton.
        rbtnMon.Checked = True
        ' Список месяцев 
        cmbMonth.Items.Clear()
        cmbMonth.Items.Add("Январь")
        cmbMonth.Items.Add("Февраль")
        cmbMonth.Items.Add("Март")
        cmbMonth.Items.Add("Апрель")
        cmbMonth.Items.Add("Май")
        cmbMonth.Items.Add("Июнь")
        cmbMonth.Items.Add("Июль")
        cmbMonth.Items.Add("Август")
        cmbMonth.Items.Add("Сентябрь")
        cmbMonth.Items.Add("Октябрь")
        cmbMonth.Items.Add("Ноябрь")
        cmbMonth.Items.Add("Декабрь")
        ' Preselects the previous month. In March (Now.Month 3) the index is 1, Февраль; in
        ' January it wraps to index 11, Декабрь, and the year below moves back too. Changing the
        ' index raises cmbMonth_SelectedIndexChanged, so Dec_Enabled already runs here.
        If Now.Month = 1 Then cmbMonth.SelectedIndex = 11 Else cmbMonth.SelectedIndex = Now.Month - 2

        'Формирование списка значений в "cmbYear"
        Dim i As Integer
        cmbYear.Items.Clear()
        ' Years run from 2006 through the current year, oldest first, so the last item is always
        ' the current year.
        For i = 2006 To Now.Year
            cmbYear.Items.Add(CType(i, String))
        Next
        ' In January the previous year is chosen to match the December picked above; otherwise the
        ' last item, the current year. This selection runs Dec_Enabled again, now with a year
        ' present.
        If Now.Month = 1 Then cmbYear.SelectedIndex = cmbYear.FindStringExact(CType(Now.Year - 1, String).Trim) Else cmbYear.SelectedIndex = cmbYear.Items.Count - 1

        'Список кодов валют 
        cmbVAL.Items.Clear()
        ' The remaining setup runs only when VALWRead returns 0. On any other result the
        ' operation-code list is not loaded and the labels are not made bold.
        If VALWRead(cmbVAL) = 0 Then
            cmbVAL.SelectedIndex = -1 'устанавливаем пустое значение
            cmbMonth.Focus() ' установка фокуса
            cmbKODOP.Items.Clear()
            ' DS_KODOP is cleared before refilling so its rows line up again with the freshly
            ' cleared combo items.
            DS_KODOP.Clear()
            If Read_VIDOP_DS(cmbKODOP, DS_KODOP, "") = 0 Then
                cmbKODOP.SelectedIndex = -1 'устанавливаем пустое значение
            End If
            SetLabelsBold(Me)
        End If
    End Sub

    '--------------------------------------------------
    '-- Процедуры обработки событий cmbVAL 
    '--------------------------------------------------
    '-- Процедура обработки события cmbVAL LostFocus   
    Private Sub cmbVAL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVAL.LostFocus
        ' Only clears the shown name when the code box is empty; a nonempty code is checked in
        ' cmbVALW_Validated instead.
        If cmbVAL.Text.Trim.Length = 0 Then tbNameVal.Text = ""
    End Sub

    '-- Процедура обработки события cmbVAL SelectedIndexChanged   
    Private Sub cmbVALW_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVAL.SelectedIndexChanged
        Dim sName As String = ""
        ' VALW_GetName returns 0 when the code is found and fills sName by reference. Any other
        ' result blanks the name box.
        If VALW_GetName(cmbVAL.Text.Trim, sName) = 0 Then tbNameVal.Text = sName Else tbNameVal.Text = ""
    End Sub

    '-- Процедура обработки события cmbVAL_Validated   
    Private Sub cmbVALW_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVAL.Validated
        Dim sName As String = ""
        If cmbVAL.Text.Trim.Length <> 0 Then
            If VALW_GetName(cmbVAL.Text.Trim, sName) = 0 Then
                ' если нет ошибок, читаем наименование 
                tbNameVal.Text = sName
            Else
                ' иначе устанавливаем пустое значение 
                tbNameVal.Text = ""
                ' An unknown code shows a warning, and focus returns so the user can correct it.
                ' An empty code skips the check entirely.
                MsgBox("Код валюты отсутствует в справочнике", MsgBoxStyle.Exclamation, "Сообщение")
                cmbVAL.Focus()
            End If
        End If
    End Sub

    '-- Процедура обработки события cmbMonth KeyDown   
    Private Sub cmbMonth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbMonth.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter acts like Tab here. SelectNextControl moves forward among tab stops, includes
            ' nested controls and wraps past the last one.
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    '-- Процедура обработки события cmbYear KeyDown   
    Private Sub cmbYear_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbYear.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True ' событие обработано
            ' переходим к следующему контролу
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    '-- Процедура обработки события cmbVAL_KeyDown   
    Private Sub cmbVAL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVAL.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True ' событие обработано
            ' переходим к следующему контролу
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    '-- Процедура обработки события btnExit_Click   
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    '-- Процедура обработки события btnClear_Click
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Clear resets only the mode, currency and operation code. Month, year and decade are not
        ' reset here.
        rbtnMon.Checked = True
        cmbVAL.Text = ""
        ' Both Text and SelectedIndex are reset because a typed code that is not in the list has
        ' text but no selected index.
        cmbVAL.SelectedIndex = -1
        cmbKODOP.SelectedIndex = -1
    End Sub

    '-- Процедура обработки события btnRun_Click
    Private Sub btnRun_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRun.Click
        ' Period mode must pass CheckPeriod before any viewer opens. Month and decade modes both
        ' go to F664_DetailsCalc_012019, with the decade carried in cmbDec.Text.
        If rbtnPeriod.Checked Then
            If CheckPeriod() Then
                F664_DetailsCalc_022022()
            End If
        Else
            F664_DetailsCalc_012019()
        End If

    End Sub

    Private Function CheckPeriod() As Boolean
        ' The checks apply only in period mode; in other modes the function returns True at once.
        If rbtnPeriod.Checked Then
            '======================================================================================================================
            '=== Проверяем, чтобы период был заполнен 
            '======================================================================================================================
            If tbD_BEG.Text.Trim.Length = 0 Then
                Message.Information("Укажите дату начала временного периода.", "", Me.Text)
                tbD_BEG.Focus()
                Return False
            End If
            If tbD_END.Text.Trim.Length = 0 Then
                Message.Information("Укажите дату окончания временного периода.", "", Me.Text)
                tbD_END.Focus()
                Return False
            End If

            ' Both dates go through FormatDateForEqual before the comparison. An equal start and
            ' end passes, so a one-day range is allowed.
            If FormatDateForEqual(tbD_BEG.Text.Trim) > FormatDateForEqual(tbD_END.Text.Trim) Then
                Message.Information("Начальная дата интервала превышает конечную.", "", Me.Text)
                tbD_BEG.Focus()
                Return False
            End If

            '======================================================================================================================
            '=== Согласно письму ЦБ № ИН-019-12/18 от 28.02.2022 начальная дата периода не ранее 28.02.2022
            '======================================================================================================================
            If FormatDateForEqual(tbD_BEG.Text.Trim) < FormatDateForEqual("28.02.2022") Then
                ' Rejects a start earlier than the fixed cutoff. The end needs no separate check
                ' because the step above already keeps it from preceding the start.
                Message.Information("Согласно письму ЦБ № ИН-019-12/18 от 28.02.2022 г. начальный период возможен не ранее 28.02.2022 г.", "", Me.Text)
                tbD_BEG.Focus()
                Return False
            End If
            '=========================================================================

        End If


        Return True
    End Function
    '-- Просмотр подробностей расчёта за указанный отчётный период
    Private Sub F664_DetailsCalc_022022()
        ' A free period produces only section I; the other section objects are used only in month
        ' and decade mode.
        Dim frm_F664_3_DETAILS_I As New F664_3_DETAILS_I

        ' Empty operation and currency codes are passed to the report as empty strings.
        Dim sKODOP As String
        If cmbKODOP.Text.Trim.Length > 0 Then sKODOP = cmbKODOP.Text.Trim Else sKODOP = ""
        Dim sVAL As String
        If cmbVAL.Text.Trim.Length > 0 Then sVAL = cmbVAL.Text.Trim Else sVAL = ""

        '== Открываем окно просмотра отчёта ===========================================================================================
        Dim FrmOpen As FrmReportViewer = New FrmReportViewer
        FrmOpen.Text = "Подробности расчёта I раздела отчёта по форме 0409664. Временной период с " & tbD_BEG.Text & " по " & tbD_END.Text

        ' The viewer is shown before the print call. That call is made through the FrmReportViewer
        ' class with the report object, not through FrmOpen.
        FrmOpen.Show()

        '===========================================================================================
        ' Print the report.
        '===========================================================================================

        '=== Задача: 81-4526,  Возможность "Расширить временные рамки формируемого отчёта по форме 0409664"
        '=== 27.05.2021
        Dim dDateNextD_CtrlO_4526_END As Date
        ' The upper bound given to the report is the day after the typed end: an end on the 31st
        ' of a month becomes the 1st of the next month, formatted back to dd.MM.yyyy. The typed
        ' start and end are also passed unchanged as the last two arguments.
        dDateNextD_CtrlO_4526_END = Convert_DDdotMMdotYYYY_To_Date(tbD_END.Text)
        dDateNextD_CtrlO_4526_END = DateAdd(DateInterval.Day, 1, dDateNextD_CtrlO_4526_END)
        ' sMonth, sYear and cmbDec still carry whatever values were last set for month mode, even
        ' though the range comes from the typed dates.
        FrmReportViewer.Print_F664_3_DETAILS_I_II_III_IV(frm_F664_3_DETAILS_I, tbD_BEG.Text, Format(dDateNextD_CtrlO_4526_END, "dd.MM.yyyy"), sKODOP, sVAL, sMonth, sYear, cmbDec.Text.Trim, tbD_BEG.Text, tbD_END.Text)

    End Sub

    '-- Просмотр подробностей расчёта за месяц (декаду)
    Private Sub F664_DetailsCalc_012019()
        Dim frm_F664_3_DETAILS_I As New F664_3_DETAILS_I
        Dim frm_F664_3_DETAILS_II As New F664_3_DETAILS_II
        Dim frm_F664_3_DETAILS_III As New F664_3_DETAILS_III
        Dim frm_F664_3_DETAILS_IV As New F664_3_DETAILS_IV
        Dim frm_F664_3_DETAILS_V_BN As New F664_3_DETAILS_V_BN
        Dim frm_F664_3_DETAILS_V_UN As New F664_3_DETAILS_V_UN
        Dim frm_F664_3_DETAILS_VI_BN As New F664_3_DETAILS_VI_BN
        Dim frm_F664_3_DETAILS_VI_UN As New F664_3_DETAILS_VI_UN

        Dim dBEG_DATE As Date
        Dim dEND_DATE As Date
        Dim sKODOP As String
        Dim sVAL As String

        Dim iCurX As Integer = 100

        ' Derives the begin and end dates from the year text and sMonth and returns them through
        ' dBEG_DATE and dEND_DATE. Every report opened below shares that range.
        Calc_dBEG_dEND_Dates(cmbYear.Text.Trim, sMonth, dBEG_DATE, dEND_DATE)

        If cmbKODOP.Text.Trim.Length > 0 Then
            sKODOP = cmbKODOP.Text.Trim
        Else
            sKODOP = ""
        End If

        If cmbVAL.Text.Trim.Length > 0 Then
            sVAL = cmbVAL.Text.Trim
        Else
            sVAL = ""
        End If

        '=== Задача:   4_007, Возможно  сделать новую форму по печати интервала расчета (Письмо ЦБ N 100-40/795,796)
        If cmbVAL.Text.Trim.Length = 0 Or cmbVAL.Text.Trim = "643" Then

            '== Открываем окно просмотра отчёта ===========================================================================================
            iCurX += 20
            Dim FrmOpen As FrmReportViewer = New FrmReportViewer
            ' A manual start position makes the Location below take effect instead of the default
            ' placement.
            FrmOpen.StartPosition = FormStartPosition.Manual
            FrmOpen.Location = New System.Drawing.Point(iCurX, iCurX)
            FrmOpen.Text = "Подробности расчёта VI раздела отчёта по форме 0409664 (счет ЮН)"
            FrmOpen.Show()

            '===========================================================================================
            ' Print the report.
            '===========================================================================================
            FrmReportViewer.Print_F664_3_DETAILS_V_VI(frm_F664_3_DETAILS_VI_UN, Format(dBEG_DATE, "dd.MM.yyyy"), Format(dEND_DATE, "dd.MM.yyyy"), sKODOP, sMonth, sYear, cmbDec.Text.Trim)

            '== Открываем окно просмотра отчёта ===========================================================================================
            iCurX += 20
            ' FrmOpen is reused for the next window. The previous viewer stays open, since only
            ' the variable is reassigned.
            FrmOpen = New FrmReportViewer
            FrmOpen.StartPosition = FormStartPosition.Manual
            FrmOpen.Location = New System.Drawing.Point(iCurX, iCurX)
            FrmOpen.Text = "Подробности расчёта VI раздела отчёта по форме 0409664 (счет БН)"
            FrmOpen.Show()

            '===========================================================================================
            ' Print the report.
            '===========================================================================================
            FrmReportViewer.Print_F664_3_DETAILS_V_VI(frm_F664_3_DETAILS_VI_BN, Format(dBEG_DATE, "dd.MM.yyyy"), Format(dEND_DATE, "dd.MM.yyyy"), sKODOP, sMonth, sYear, cmbDec.Text.Trim)

            '== Открываем окно просмотра отчёта ===========================================================================================
            iCurX += 20
            ' The section VI and V calls use Print_F664_3_DETAILS_V_VI, which takes no currency
            ' argument. Within each section the ЮН window opens before the БН one.
            FrmOpen = New FrmReportViewer
            FrmOpen.StartPosition = FormStartPosition.Manual
            FrmOpen.Location = New System.Drawing.Point(iCurX, iCurX)
            FrmOpen.Text = "Подробности расчёта V раздела отчёта по форме 0409664 (счет ЮН)"
            FrmOpen.Show()

            '===========================================================================================
            ' Print the report.
            '===========================================================================================
            FrmReportViewer.Print_F664_3_DETAILS_V_VI(frm_F664_3_DETAILS_V_UN, Format(dBEG_DATE, "dd.MM.yyyy"), Format(dEND_DATE, "dd.MM.yyyy"), sKODOP, sMonth, sYear, cmbDec.Text.Trim)

            '== Открываем окно просмотра отчёта ===========================================================================================
            iCurX += 20
            FrmOpen = New FrmReportViewer
            FrmOpen.StartPosition = FormStartPosition.Manual
            FrmOpen.Location = New System.Drawing.Point(iCurX, iCurX)
            FrmOpen.Text = "Подробности расчёта V раздела отчёта по форме 0409664 (счет БН)"
            FrmOpen.Show()

            '===========================================================================================
            ' Print the report.
            '===========================================================================================
            FrmReportViewer.Print_F664_3_DETAILS_V_VI(frm_F664_3_DETAILS_V_BN, Format(dBEG_DATE, "dd.MM.yyyy"), Format(dEND_DATE, "dd.MM.yyyy"), sKODOP, sMonth, sYear, cmbDec.Text.Trim)
        End If

        '========================================================================================
        '== Открываем окно просмотра отчёта ===========================================================================================
        iCurX += 20
        Dim FrmOpen4 As FrmReportViewer = New FrmReportViewer
        FrmOpen4.StartPosition = FormStartPosition.Manual
        FrmOpen4.Location = New System.Drawing.Point(iCurX, iCurX)
        FrmOpen4.Text = "Подробности расчёта IV раздела отчёта по форме 0409664"
        FrmOpen4.Show()

        '===========================================================================================
        ' Print the report.
        '===========================================================================================
        FrmReportViewer.Print_F664_3_DETAILS_I_II_III_IV(frm_F664_3_DETAILS_IV, Format(dBEG_DATE, "dd.MM.yyyy"), Format(dEND_DATE, "dd.MM.yyyy"), sKODOP, sVAL, sMonth, sYear, cmbDec.Text.Trim, "", "")

        '========================================================================================
        '== Открываем окно просмотра отчёта ===========================================================================================
        iCurX += 20
        Dim FrmOpen3 As FrmReportViewer = New FrmReportViewer
        FrmOpen3.StartPosition = FormStartPosition.Manual
        FrmOpen3.Location = New System.Drawing.Point(iCurX, iCurX)
        FrmOpen3.Text = "Подробности расчёта III раздела отчёта по форме 0409664"
        FrmOpen3.Show()

        '===========================================================================================
        ' Print the report.
        '===========================================================================================
        FrmReportViewer.Print_F664_3_DETAILS_I_II_III_IV(frm_F664_3_DETAILS_III, Format(dBEG_DATE, "dd.MM.yyyy"), Format(dEND_DATE, "dd.MM.yyyy"), sKODOP, sVAL, sMonth, sYear, cmbDec.Text.Trim, "", "")

        '========================================================================================
        '== Открываем окно просмотра отчёта ===========================================================================================
        iCurX += 20
        Dim FrmOpen2 As FrmReportViewer = New FrmReportViewer
        FrmOpen2.StartPosition = FormStartPosition.Manual
        FrmOpen2.Location = New System.Drawing.Point(iCurX, iCurX)
        FrmOpen2.Text = "Подробности расчёта II раздела отчёта по форме 0409664"
        FrmOpen2.Show()
        '===========================================================================================
        ' Print the report.
        '===========================================================================================
        FrmReportViewer.Print_F664_3_DETAILS_I_II_III_IV(frm_F664_3_DETAILS_II, Format(dBEG_DATE, "dd.MM.yyyy"), Format(dEND_DATE, "dd.MM.yyyy"), sKODOP, sVAL, sMonth, sYear, cmbDec.Text.Trim, "", "")

        '========================================================================================
        '== Открываем окно просмотра отчёта ===========================================================================================
        iCurX += 20
        ' The two trailing empty strings take the place of the typed period dates that period mode
        ' passes.
        Dim FrmOpen1 As FrmReportViewer = New FrmReportViewer
        FrmOpen1.StartPosition = FormStartPosition.Manual
        FrmOpen1.Location = New System.Drawing.Point(iCurX, iCurX)
        FrmOpen1.Text = "Подробности расчёта I раздела отчёта по форме 0409664"
        FrmOpen1.Show()
        '========================================================================================
        ' Print the report.
        '======================================================================================
        FrmReportViewer.Print_F664_3_DETAILS_I_II_III_IV(frm_F664_3_DETAILS_I, Format(dBEG_DATE, "dd.MM.yyyy"), Format(dEND_DATE, "dd.MM.yyyy"), sKODOP, sVAL, sMonth, sYear, cmbDec.Text.Trim, "", "")

    End Sub

    '-- Разрешение выбора декадной отчётности в зависимости от отчётного месяца и года
    Private Sub Dec_Enabled()
        ' Builds a two-digit month from the zero-based index: index 5 gives "6", padded to "06",
        ' and index 10 gives "11", kept as is. With no month selected the index is -1 and the
        ' result is "00".
        sMonth = IIf(CType(cmbMonth.SelectedIndex + 1, String).Length < 2, "0" & CType(cmbMonth.SelectedIndex + 1, String), CType(cmbMonth.SelectedIndex + 1, String))
        sYear = cmbYear.Text.Trim
        ' Months before the fixed cutoff month cannot use decade reporting, so the option is
        ' unchecked and disabled, and month mode is forced. From the cutoff on it is only enabled,
        ' and the current choice stays.
        If FormatDateForEqual("01" & "." & sMonth & "." & sYear) < FormatDateForEqual("01.07.2015") Then
            rbtnDec.Checked = False
            rbtnDec.Enabled = False
            rbtnMon.Checked = True
        Else
            rbtnDec.Enabled = True
        End If
    End Sub

    '-- Процедура обработки события KeyDown ComboBox-а cmbKODOP
    Private Sub cmbKODOP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKODOP.KeyDown
        If e.KeyCode = Keys.Enter Then
            'нажата клавиша "Enter"
            e.Handled = True     'событие обработано
            ' Unlike the other combos, Enter here jumps straight to cmbMonth rather than to the
            ' next tab stop.
            cmbMonth.Focus()     'установка фокуса
        End If
    End Sub

    '-- Процедура обработки события KeyPress ComboBox-а cmbKODOP
    Private Sub cmbKODOP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKODOP.KeyPress
        'отмена обработки символа Enter
        If e.KeyChar = vbCr Then
            ' Swallowing the carriage return keeps Enter from reaching the combo as typed input.
            ' The focus move itself happens in cmbKODOP_KeyDown.
            e.Handled = True
        End If
    End Sub

    '-- Процедура обработки события LostFocus ComboBox-а cmbKODOP
    Private Sub cmbKODOP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODOP.LostFocus
        ' An empty code is left alone. Otherwise the typed text selects its exact match, or index
        ' -1 when there is none.
        If Len(cmbKODOP.Text.Trim) = 0 Then Exit Sub

        'Читаем код из ComboBox-а cmbKODOP.Text
        cmbKODOP.SelectedIndex = cmbKODOP.FindStringExact(cmbKODOP.Text.Trim)
    End Sub

    '-- Процедура обработки события SelectedIndexChanged ComboBox-а cmbKODOP
    Private Sub cmbKODOP_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODOP.SelectedIndexChanged
        Dim i As Integer
        'Читаем код из ComboBox-а cmbKODOP.Text
        i = cmbKODOP.FindStringExact(cmbKODOP.Text.Trim)
        ' The matched index also serves as the row index into DS_KODOP's first table, so the
        ' tooltip shows the NAMEOP of the same entry. Text with no match leaves the tooltip
        ' untouched.
        If i >= 0 Then
            'Код есть в списке
            ToolTipKODOP.Active = False
            ToolTipKODOP.SetToolTip(cmbKODOP, DS_KODOP.Tables(0).Rows(i).Item("NAMEOP"))
            ToolTipKODOP.Active = True
        End If
    End Sub

    '-- Процедура обработки события TextChanged ComboBox-а cmbKODOP
    Private Sub cmbKODOP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODOP.TextChanged
        ' Any edit drops the tooltip. SelectedIndexChanged sets it again once the text matches a
        ' list entry.
        ToolTipKODOP.SetToolTip(cmbKODOP, "")
    End Sub

    '-- Процедура обработки события Validated ComboBox-а cmbKODOP
    Private Sub cmbKODOP_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODOP.Validated
        If cmbKODOP.Text.Trim.Length > 0 Then
            'Код вида операции не пустой 
            cmbKODOP.SelectedIndex = cmbKODOP.FindStringExact(cmbKODOP.Text.Trim)
            ' A nonempty code missing from the list shows a warning and takes focus back. An empty
            ' code is allowed and reaches the reports as an empty string.
            If cmbKODOP.SelectedIndex < 0 Then
                'Код вида операции отсутствует в списке
                MsgBox("Код вида валютной операции отсутствует в справочнике.", MsgBoxStyle.Information, "Предупреждающее сообщение")
                cmbKODOP.Focus()
            End If
        End If
    End Sub

    '-- Процедура обработки события rbtnMon KeyDown
    Private Sub rbtnMon_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbtnMon.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True ' событие обработано
            ' переходим к следующему контролу
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    '-- Процедура обработки события rbtnMon CheckedChanged
    Private Sub rbtnMon_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnMon.CheckedChanged
        ' Runs on both checking and unchecking, so DefButton always sees the final state of the
        ' radio buttons.
        DefButton()
    End Sub

    '-- Процедура обработки события rbtnDec KeyDown
    Private Sub rbtnDec_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbtnDec.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True ' событие обработано
            ' переходим к следующему контролу
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    '-- Процедура обработки события cmbMonth SelectedIndexChanged
    Private Sub cmbMonth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMonth.SelectedIndexChanged
        ' Month and year changes both recompute sMonth, sYear and whether the decade option is
        ' available.
        Dec_Enabled()
    End Sub

    '-- Процедура обработки события cmbYear SelectedIndexChanged
    Private Sub cmbYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbYear.SelectedIndexChanged
        Dec_Enabled()
    End Sub

    '-- Процедура обработки события rbtnPeriod CheckedChanged
    Private Sub rbtnPeriod_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnPeriod.CheckedChanged
        ' Period mode also fills the dates from F664GetCurPeriod when it is checked, and
        ' FillPeriod clears them when it is unchecked.
        DefButton()
        FillPeriod()
    End Sub

    '-- Процедура обработки события rbtnDec CheckedChanged
    Private Sub rbtnDec_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnDec.CheckedChanged
        DefButton()
    End Sub

    '-- Процедура обработки события cmbDec EnabledChanged
    Private Sub cmbDec_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDec.EnabledChanged
        ' Does nothing when EnabledChangedByForm returns True. Otherwise a disabled decade combo
        ' loses its selection, so no decade stays chosen while it is unavailable.
        If EnabledChangedByForm() Then Exit Sub
        If cmbDec.Enabled = False Then cmbDec.SelectedIndex = -1
    End Sub

    '-- Установка доступности элементов в зависимости от вида отчётности
    Public Sub DefButton()
        '=== разрешаем выбор месяца и года 
        If rbtnMon.Checked = True Then
            ' Month mode enables grMon only.
            grMon.Enabled = True
            grDec.Enabled = False
            grbPeriod.Enabled = False
        End If

        '=== разрешаем выбор месяца и года и декады
        If rbtnDec.Checked = True Then
            grMon.Enabled = True
            grDec.Enabled = True
            grbPeriod.Enabled = False

            '== Определение декады 
            '== Задача:   4_007, Пункт 1, строка 153 Пункт 3.4 Указания 5427-У Расчет объема сделок (требований) с отчетным периодом - один месяц (декада)
            If (gBaseDate.Day >= 1) And (gBaseDate.Day <= 15) Then
                ' The default decade follows the day of gBaseDate: days 1–15 pick "1", 16–25 pick
                ' "2" and 26–31 pick "3", so day 20 selects "2". This runs whenever DefButton
                ' finds decade mode checked and replaces any earlier choice. If the text is not in
                ' the list, FindStringExact yields -1 and the selection is cleared.
                cmbDec.SelectedIndex = cmbDec.FindStringExact("1")
            ElseIf (gBaseDate.Day >= 16) And (gBaseDate.Day <= 25) Then
                cmbDec.SelectedIndex = cmbDec.FindStringExact("2")
            ElseIf (gBaseDate.Day >= 26) And (gBaseDate.Day <= 31) Then
                cmbDec.SelectedIndex = cmbDec.FindStringExact("3")
            Else
                cmbDec.SelectedIndex = 0
            End If
        End If

        '=== разрешаем выбор периода
        If rbtnPeriod.Checked = True Then
            ' Period mode disables both month and decade groups and enables only the date range.
            grMon.Enabled = False
            grDec.Enabled = False
            grbPeriod.Enabled = True
        End If
    End Sub

    ''======================================================================
    Private Sub btnMonth_D_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_C.Click
        Dim frmMonth_D_C As FrmMonth
        ' The picker starts from the current start text. An empty sDate on return keeps the old
        ' value.
        frmMonth_D_C = New FrmMonth(tbD_BEG.Text.Trim, False)
        frmMonth_D_C.ShowDialog()
        tbD_BEG.Text = IIf(frmMonth_D_C.sDate.Trim.Length > 0, frmMonth_D_C.sDate.Trim, tbD_BEG.Text)
    End Sub

    ''======================================================================
    Private Sub btnMonth_D_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_PO.Click
        Dim frmMonth_D_PO As FrmMonth
        ' Works like the start-date picker, but for the end date.
        frmMonth_D_PO = New FrmMonth(tbD_END.Text.Trim, False)
        frmMonth_D_PO.ShowDialog()
        tbD_END.Text = IIf(frmMonth_D_PO.sDate.Trim.Length > 0, frmMonth_D_PO.sDate.Trim, tbD_END.Text)
    End Sub

    ''======================================================================
    Private Sub tbD_BEG_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_BEG.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        ' Unless EnabledChangedByForm returns True, disabling the start box empties it.
        If tbD_BEG.Enabled = False Then tbD_BEG.Text = ""
    End Sub

    ''=============================================================
    Private Sub tbD_BEG_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_BEG.LostFocus
        ' Runs FormatInputDate on the box when focus leaves; FiltrInputDate runs on every text
        ' change.
        FormatInputDate(tbD_BEG, True)
    End Sub

    ''=============================================================
    Private Sub tbD_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_BEG.TextChanged
        FiltrInputDate(tbD_BEG)
    End Sub

    ''======================================================================
    Private Sub tbD_END_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_END.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        ' Unless EnabledChangedByForm returns True, disabling the end box empties it, matching the
        ' start box.
        If tbD_END.Enabled = False Then tbD_END.Text = ""
    End Sub

    ''=============================================================
    Private Sub tbD_END_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_END.LostFocus
        FormatInputDate(tbD_END, True)
    End Sub

    ''=============================================================
    Private Sub tbD_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_END.TextChanged
        FiltrInputDate(tbD_END)
    End Sub

    Private Sub FillPeriod()
        ' Leaving period mode empties both dates.
        If Not rbtnPeriod.Checked Then
            tbD_BEG.Text = ""
            tbD_END.Text = ""
            Exit Sub
        End If

        Dim sPeriod() As String

        sPeriod = F664GetCurPeriod()
        ' Only a two-element result, start then end, is applied; any other length leaves the boxes
        ' unchanged.
        If sPeriod.Length = 2 Then
            tbD_BEG.Text = sPeriod(0)
            tbD_END.Text = sPeriod(1)
        End If


    End Sub

    Private Sub btnPeriodSelect_Click(sender As Object, e As EventArgs) Handles btnPeriodSelect.Click
        '== Задача: 4_007 2022-03-26
        Dim FRM664_PeriodSelect As Frm664_PeriodSelect
        FRM664_PeriodSelect = New Frm664_PeriodSelect()
        FRM664_PeriodSelect.ShowDialog()

        ' An empty PERIOD_BEG means no period came back, so both boxes keep their values.
        ' Otherwise start and end are copied together.
        If FRM664_PeriodSelect.PERIOD_BEG.Length > 0 Then
            tbD_BEG.Text = FRM664_PeriodSelect.PERIOD_BEG
            tbD_END.Text = FRM664_PeriodSelect.PERIOD_END
        End If
        FRM664_PeriodSelect = Nothing
    End Sub

End Class
