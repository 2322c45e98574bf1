' Drives a form for viewing how report 0409665 was calculated for a chosen month, year, optional
' PS and optional currency code. On load and on each month or year change, Read_PS_For_665_Details
' runs a stored procedure into DS_PS and lists its N_PS values after the "< все >" entry.
' FillChkListGrafs then fills the checklist of report columns into DS_GRAFS, keyed by the kind of
' PS selected. The fields sMonth and sYear are shared and rewritten from the combos by the loader
' and by btnRun_Click. btnRun_Click checks the period and the user's network number, then
' F665_3_DetailsCalc opens one viewer per report section that has a checked column.
Imports System.Data.SqlClient
Imports BCCAS.BankOutCommon

Public Class Frm665DetailsCalc

    ''' <summary>
    ''' Its first table holds one row per listed PS, so row i matches cmbPS item i + 1, because
    ''' index 0 is "&lt; все &gt;".
    ''' </summary>
    Dim DS_PS As New DataSet
    ''' <summary>
    ''' Its first table is expected to hold one row per checklist item in the same order, and the
    ''' first character of GRAFA names the report section.
    ''' </summary>
    Dim DS_GRAFS As New DataSet
    ''' <summary>
    ''' sMonth is always two digits, such as "03", and sYear is four digits taken from cmbYear.
    ''' </summary>
    Dim sMonth, sYear As String

    Public Sub New()
        MyBase.New()

        'Этот вызов является обязательным для конструктора форм Windows Forms.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Setting SelectedIndex on the month and year combos raises their SelectedIndexChanged
    ''' handlers, so the PS list is rebuilt there as well as below.
    ''' </summary>
    Private Sub Frm665DetailsCalc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim year_ As Int32

        '... задание элементов комбобокса по заполнению месяцев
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

        '... задание предыдущего месяца по умолчанию
        If Now.Month = 1 Then
            cmbMonth.SelectedIndex = 11
        Else
            cmbMonth.SelectedIndex = Now.Month - 2
        End If

        '... задание лет по умолчанию
        cmbYear.Items.Clear()
        ' Years are listed from 2012 to the current year, so the last item is the current year.
        For year_ = 2012 To Now.Year
            cmbYear.Items.Add(CStr(year_))
        Next
        If Now.Month = 1 Then
            cmbYear.SelectedIndex = cmbYear.FindStringExact(CStr(Now.Year - 1).Trim)
        Else
            cmbYear.SelectedIndex = cmbYear.Items.Count - 1
        End If

        '... наполнить COMBO: счета или ПС
        cmbPS.Items.Clear()
        cmbPS.Items.Add("< все >")

        '... проверка наличия ПС у Резидента
        Dim iRes As Integer
        iRes = Read_PS_For_665_Details()
        ' Read_PS_For_665_Details returns 0 when rows were loaded or the period is blank, 8 when
        ' the query returns no rows, and 16 on an exception. Any nonzero result removes even "<
        ' все >", which leaves the PS combo empty.
        If iRes = 0 Then
            cmbPS.SelectedIndex = 0
        Else
            cmbPS.Items.Clear()
        End If

        ' The search button is only useful when at least one real PS follows "< все >".
        If cmbPS.Items.Count > 1 Then
            btnFindPS.Enabled = True
        Else
            btnFindPS.Enabled = False
        End If

        '... заполняем комбик по коду валюты и считываем наименование в текстбокс
        cmbVALW.Items.Clear()
        Dim iResVALW As Integer
        iResVALW = VK.VALWRead(cmbVALW)
        ' The columns are only loaded when the currency list was read without error, and no
        ' currency is preselected.
        If iResVALW = 0 Then
            cmbVALW.SelectedIndex = -1
            FillChkListGrafs()
            cmbMonth.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Picks the column set from the selected PS and passes it, with the period combos, to
    ''' VK.Read_Grafs_F665. The set is "1" when the text is a contract number, "5" or "6" from the
    ''' PS text otherwise, and "0" for "&lt; все &gt;" or empty text.
    ''' </summary>
    Public Sub FillChkListGrafs()
        ChkListGrafs.Items.Clear()

        '... заполнить графы отчета
        If cmbPS.SelectedIndex > 0 And cmbPS.Text.Trim.Length > 0 Then
            If VK.IsNumberPSKontract(cmbPS.Text.Trim) = True Then
                VK.Read_Grafs_F665(ChkListGrafs, "1", DS_GRAFS, cmbYear, cmbMonth)
            Else
                ' The PS text must be at least 20 characters long here, because its 20th
                ' character, at offset 19, chooses between set "5" and set "6".
                If CStr(cmbPS.Text.Trim.Substring(19, 1)) = "5" Then
                    VK.Read_Grafs_F665(ChkListGrafs, "5", DS_GRAFS, cmbYear, cmbMonth)
                Else
                    VK.Read_Grafs_F665(ChkListGrafs, "6", DS_GRAFS, cmbYear, cmbMonth)
                End If

                '... заполняем комбик по коду валюты для прилинкованных ПС с <1>
                VK.PSVALWReadForCmb_2(CInt(DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1).Item("RESIDENT_ID").ToString), _
                CInt(DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1).Item("PS_ID").ToString), cmbVALW)
                cmbVALW.SelectedIndex = -1
            End If
        Else
            VK.Read_Grafs_F665(ChkListGrafs, "0", DS_GRAFS, cmbYear, cmbMonth)
        End If
    End Sub

    Private Sub btnFindPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPS.Click
        Call ELSANOR.REFRESH.FindInCmb(CObj(cmbPS), False, False, "", Nothing)
    End Sub

    Private Sub cmbVALW_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALW.LostFocus
        ' An empty currency code also clears the displayed currency name.
        If cmbVALW.Text.Trim.Length = 0 Then
            tbNameValw.Text = ""
        End If
    End Sub

    Private Sub cmbVALW_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVALW.SelectedIndexChanged
        Dim sBufr As String = ""
        ' A return of 0 means the code was found and sBufr now holds its name.
        If VK.VALW_GetName(cmbVALW.Text.Trim, sBufr) = 0 Then
            tbNameValw.Text = sBufr
        Else
            tbNameValw.Text = ""
        End If
    End Sub

    Private Sub cmbVALW_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVALW.Validated
        Dim sBufr As String = ""

        ' An empty code is allowed and means no currency filter, so it is not checked.
        If cmbVALW.Text.Trim.Length = 0 Then
            Exit Sub
        End If

        If VK.VALW_GetName(cmbVALW.Text.Trim, sBufr) = 0 Then
            tbNameValw.Text = sBufr
        Else
            tbNameValw.Text = ""
            ' An unknown code keeps focus in the combo until it is corrected or cleared.
            MsgBox("Код валюты отсутствует в справочнике", MsgBoxStyle.Exclamation, "Список УК")
            cmbVALW.Focus()
        End If
    End Sub

    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        VK.ChkLstBoxSelectAll(ChkListGrafs)
    End Sub

    Private Sub btnUnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click
        VK.ChkLstBoxUnSelectAll(ChkListGrafs)
    End Sub

    Private Sub cmbMonth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbMonth.KeyDown
        ' Enter acts like Tab. Handled is set so the combo itself does not process the key.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbYear_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbYear.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbVALW_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVALW.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter in the last field returns to the month combo, so the input fields form a loop.
            cmbMonth.Focus()
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Resetting to "< все >" raises cmbPS_SelectedIndexChanged, which reloads the currencies
        ' and the columns before the currency is cleared below.
        If cmbPS.Items.Count > 0 Then
            cmbPS.SelectedIndex = 0
        End If
        cmbVALW.SelectedIndex = -1
        cmbVALW.Text = ""
        tbNameValw.Text = ""
    End Sub

    Private Sub cmbMonth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMonth.SelectedIndexChanged
        ' Any change of period invalidates the listed PS, so the list is rebuilt. Unlike the load
        ' path, "< все >" is kept even when the read fails or returns no rows.
        cmbPS.Items.Clear()
        cmbPS.Items.Add("< все >")
        ' проверка наличия ПС у Резидента
        Read_PS_For_665_Details()
        cmbPS.SelectedIndex = 0
        If cmbPS.Items.Count > 1 Then
            btnFindPS.Enabled = True
        Else
            btnFindPS.Enabled = False
        End If
        FillChkListGrafs()
    End Sub

    Private Sub cmbYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbYear.SelectedIndexChanged

        '... наполнить COMBO: счета или ПС
        cmbPS.Items.Clear()
        cmbPS.Items.Add("< все >")
        ' проверка наличия ПС у Резидента
        Read_PS_For_665_Details()
        cmbPS.SelectedIndex = 0
        If cmbPS.Items.Count > 1 Then
            btnFindPS.Enabled = True
        Else
            btnFindPS.Enabled = False
        End If
        FillChkListGrafs()
    End Sub

    ''' <summary>
    ''' Builds sMonth and sYear from the combos and runs F665_DETAILS_LIST_PS for the bank, the
    ''' user's network number and the period. It appends each N_PS to cmbPS, which the caller must
    ''' first seed with "&lt; все &gt;". It returns 0, 8 or 16 as described in the load handler.
    ''' </summary>
    Private Function Read_PS_For_665_Details() As Integer
        Read_PS_For_665_Details = 0
        Try

            '... наполнение комбика платежных систем
            Dim j As Integer
            ' The month number is padded to two digits: index 2 gives "3", which becomes "03",
            ' while index 10 gives "11" unchanged.
            sMonth = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" + CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
            sYear = cmbYear.Text.Trim

            ' A blank year, for example before the year combo is filled during load, skips the
            ' query and leaves the result at 0.
            If (sMonth.Trim.Length > 0 And sYear.Trim.Length > 0) Then

                Dim sSQL_PS = "EXECUTE F665_DETAILS_LIST_PS  @BANK_ID     = @BANK_ID" & _
                                                    ", @NSET        = @NSET" & _
                                                    ",  @YEAR        = @YEAR" & _
                                                    ", @MONTH       = @MONTH"

                Dim command_ As New SqlDataAdapter(sSQL_PS, Common.gConString)
                command_.SelectCommand.Parameters.AddWithValue("@BANK_ID", Common.gBANK_ID)
                ' A null network number is sent as an empty string.
                command_.SelectCommand.Parameters.AddWithValue("@NSET", If(Common.gUserNSet, ""))
                command_.SelectCommand.Parameters.AddWithValue("@YEAR", sYear)
                command_.SelectCommand.Parameters.AddWithValue("@MONTH", sMonth)
                ' Reset drops the old tables and their schema, so Fill builds Tables(0) fresh from
                ' this query's result.
                DS_PS.Reset()
                DS_PS.Clear()
                command_.SelectCommand.CommandTimeout = CInt(Common.gCommandTimeout)
                command_.Fill(DS_PS)

                For j = 0 To DS_PS.Tables(0).Rows.Count - 1
                    cmbPS.Items.Add(DS_PS.Tables(0).Rows(j).Item("N_PS"))
                Next j
                If DS_PS.Tables(0).Rows.Count <= 0 Then Read_PS_For_665_Details = 8

            End If

        Catch objExcept As Exception
            Read_PS_For_665_Details = 16
            Common.MsgError("Ошибка чтения информации из таблицы PS." & vbNewLine & _
            objExcept.ToString, "Сообщение об ошибке")
            Exit Function
        Finally
            ' This runs even after Exit Function in the Catch block, so the shared connection is
            ' closed on every path.
            Common.gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Every PS change reloads the full currency list and the columns. FillChkListGrafs may then
    ''' narrow the currencies to that PS.
    ''' </summary>
    Private Sub cmbPS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPS.SelectedIndexChanged
        Dim iResVALW As Integer

        cmbVALW.Items.Clear()
        iResVALW = VK.VALWRead(cmbVALW)
        cmbVALW.SelectedIndex = -1
        FillChkListGrafs()
    End Sub

    Private Sub btnRun_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRun.Click
        Dim iFictiveRes As Integer

        sMonth = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" + CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
        sYear = cmbYear.Text.Trim

        ' This is a string comparison, which works because the year has four digits and the month
        ' two. "201209" is below "201210" and is rejected, while "201301" passes.
        If (sYear + sMonth) < "201210" Then
            Beep()
            MsgBox("Подробности расчета отчёта по форме 0409665" & vbCrLf & _
            "возможно просмотреть, начиная с отчетной информации " & vbCrLf & "за октябрь 2012 года.", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        '... проверка сетевого номера пользователя на признак доступа ко всей инфе
        If Common.gUserNSet <> "000" Then
            iFictiveRes = MsgBox("Внимание !!!" & vbCrLf & vbCrLf & _
                                "Вы не имеете доступа ко всей информации." & vbCrLf & _
                                "Ваш сетевой номер - " & Chr(34) & Common.gUserNSet & Chr(34) & vbCrLf & vbCrLf & _
                                "Подробности расчёта отчёта, содержащие всю информацию, " & _
                                "формируются Пользователем с сетевым номером - " & Chr(34) & "000" & Chr(34) & "." & vbCrLf & vbCrLf & _
                                "Продолжить формирование подробностей расчёта отчёта ?", _
                    MsgBoxStyle.OkCancel Or MsgBoxStyle.Information, Me.Text)
            If iFictiveRes <> MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If

        '... формируем отчет, начиная с 10.2012
        If Common.FormatDateForEqual("01." + sMonth + "." + sYear) >= Common.FormatDateForEqual("01.10.2012") Then
            F665_3_DetailsCalc()
        End If

    End Sub

    ''' <summary>
    ''' Opens one report viewer for each section, 1 to 4, that has at least one checked column.
    ''' Every viewer receives the same period, PS filter, currency filter, checklist and DS_GRAFS.
    ''' </summary>
    Private Sub F665_3_DetailsCalc()
        Dim ii As Integer
        Dim RD1 As New F665_3_DETAILS_1
        Dim RD2 As New F665_3_DETAILS_2
        Dim RD3 As New F665_3_DETAILS_3
        Dim RD4 As New F665_3_DETAILS_4
        Dim bR1, bR2, bR3, bR4 As Boolean
        Dim sPS, sVaLw As String
        Dim FormX As Form
        ' Each opened viewer is shifted by 20 pixels, so the first appears at (120,120) and the
        ' second at (140,140).
        Dim iFrmX_X As Integer = 100
        bR1 = False : bR2 = False : bR3 = False : bR4 = False

        sMonth = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" + CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
        Dim dBeg As Date, dEnd As Date

        If ChkListGrafs.CheckedItems.Count > 0 Then
            ' Common.Calc_dBEG_dEND_Dates fills dBeg and dEnd for the selected year and month
            ' through ByRef arguments.
            Call Common.Calc_dBEG_dEND_Dates(CStr(cmbYear.Text.Trim), sMonth, dBeg, dEnd)

            ' "< все >" or an empty text is passed as an empty PS string. The same applies to the
            ' currency when no code is entered.
            If cmbPS.SelectedIndex > 0 And cmbPS.Text.Trim.Length > 0 Then
                sPS = cmbPS.Text.Trim
            Else
                sPS = ""
            End If
            If cmbVALW.Text.Trim.Length > 0 Then
                sVaLw = cmbVALW.Text.Trim
            Else
                sVaLw = ""
            End If

            For ii = 0 To ChkListGrafs.Items.Count - 1
                If ChkListGrafs.GetItemCheckState(ii) = CheckState.Checked Then
                    ' Checklist item ii is taken to match DS_GRAFS row ii. Checking several
                    ' columns of one section still opens that section only once.
                    Select Case DS_GRAFS.Tables(0).Rows(ii).Item("GRAFA").ToString.Trim.Substring(0, 1)
                        Case "1"
                            bR1 = True
                        Case "2"
                            bR2 = True
                        Case "3"
                            bR3 = True
                        Case "4"
                            bR4 = True
                    End Select
                End If
            Next ii

            If bR1 = True Then
                FormX = New FrmReportViewer
                iFrmX_X = iFrmX_X + 20
                With FormX
                    .StartPosition = FormStartPosition.Manual
                    .Location = New Point(iFrmX_X, iFrmX_X)
                    .Text = "Подробности расчёта раздела 1 отчёта по форме 0409665"
                    .Show()
                End With
                ' The dates are passed as dd.MM.yyyy strings. sYear is the value btnRun_Click set
                ' just before this call.
                FrmReportViewer.Print_F665_3_DETAILS_1(RD1, Format(dBeg, "dd.MM.yyyy"), Format(dEnd, "dd.MM.yyyy"), sPS, sVaLw, _
                                             ChkListGrafs, DS_GRAFS, sMonth, sYear)
            End If
            If bR2 = True Then
                FormX = New FrmReportViewer
                iFrmX_X = iFrmX_X + 20
                With FormX
                    .StartPosition = FormStartPosition.Manual
                    .Location = New Point(iFrmX_X, iFrmX_X)
                    .Text = "Подробности расчёта раздела 2 отчёта по форме 0409665"
                    .Show()
                End With
                FrmReportViewer.Print_F665_3_DETAILS_2(RD2, Format(dBeg, "dd.MM.yyyy"), Format(dEnd, "dd.MM.yyyy"), sPS, sVaLw, _
                                             ChkListGrafs, DS_GRAFS, sMonth, sYear)
            End If

            If bR3 = True Then
                FormX = New FrmReportViewer
                iFrmX_X = iFrmX_X + 20
                With FormX
                    .StartPosition = FormStartPosition.Manual
                    .Location = New Point(iFrmX_X, iFrmX_X)
                    .Text = "Подробности расчёта раздела 3 отчёта по форме 0409665"
                    .Show()
                End With
                FrmReportViewer.Print_F665_3_DETAILS_3(RD3, Format(dBeg, "dd.MM.yyyy"), Format(dEnd, "dd.MM.yyyy"), sPS, sVaLw, _
                                             ChkListGrafs, DS_GRAFS, sMonth, sYear)
            End If

            If bR4 = True Then
                FormX = New FrmReportViewer
                iFrmX_X = iFrmX_X + 20
                With FormX
                    .StartPosition = FormStartPosition.Manual
                    .Location = New Point(iFrmX_X, iFrmX_X)
                    .Text = "Подробности расчёта раздела 4 отчёта по форме 0409665"
                    .Show()
                End With
                FrmReportViewer.Print_F665_3_DETAILS_4(RD4, Format(dBeg, "dd.MM.yyyy"), Format(dEnd, "dd.MM.yyyy"), sPS, sVaLw, _
                                             ChkListGrafs, DS_GRAFS, sMonth, sYear)
            End If
        Else
            ' Without any checked column no viewer is opened, and focus moves to the list.
            MsgBox("Не выбраны строки отчёта.", MsgBoxStyle.Information, Me.Text)
            ChkListGrafs.Focus()
        End If

    End Sub


End Class
