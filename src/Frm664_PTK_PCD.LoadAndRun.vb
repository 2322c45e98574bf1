' Builds the exchange file for form 0409664 from the user's chosen banks. Load fills the month,
' year and decade lists, defaulting to the previous month. It also derives the output path from
' gPathF664, restores the signatories and the bank-identifier option from saved settings, and
' calls Load_Grid. Load_Grid binds the banks that have the chosen identifier and belong to the
' user, and sets lngBANKSCount, ts and tsColumnsCount. btnRun_Click reads those three values to
' count marked rows. btnRun_Click then checks the cutoff, identifier, path, marks and period in
' that order, saves the signatories, and runs one of two export routines depending on rbtnPeriod.
Imports System.Data.SqlClient

Partial Public Class Frm664_PTK_PCD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' As Frm402_PTK_PCD_Load: the period lists, the default file path and the saved signatories
    ''' (the keys SaveRekvizite writes), then the bank grid.
    ''' </summary>
    Private Sub Frm664_PTK_PCD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim iYear As Integer

        LblMsg.Text = "Данный режим предназначен для создания файла обмена с программно-технологическим комплексом подготовки и сбора данных (ПТК ПСД). " & _
                      "Файл обмена может быть использован ПТК ПСД для формирования отчёта по форме 0409664."

        With cmbMonth
            .Items.Clear()
            .Items.AddRange(New Object() {"Январь", "Февраль", "Март", "Апрель", "Май", "Июнь", "Июль", "Август", "Сентябрь", "Октябрь", "Ноябрь", "Декабрь"})
            ' The previous month: December in January.
            If Now.Month = 1 Then
                .SelectedIndex = 11
            Else
                ' SelectedIndex is zero-based, so in March (Now.Month = 3) the index is 1, which
                ' is February.
                .SelectedIndex = Now.Month - 2
            End If
        End With

        With cmbYear
            .Items.Clear()
            ' The years are listed in ascending order, so the last item is the current year. In
            ' January the previous year is found by its text instead, which matches the December
            ' default for the month.
            For iYear = 2004 To Now.Year
                .Items.Add(CStr(iYear))
            Next
            If Now.Month = 1 Then
                .SelectedIndex = .FindStringExact(CStr(Now.Year - 1).Trim)
            Else
                .SelectedIndex = .Items.Count - 1
            End If
        End With

        cmbDec.Items.Clear()
        cmbDec.Items.AddRange(New Object() {"1", "2", "3"})
        DefButton()

        tbPath.Text = gPathF664.Trim
        ' A fixed file name is appended to the saved folder, with a backslash added only when the
        ' folder lacks one. An empty setting leaves the path empty for btnRun_Click to reject.
        If tbPath.Text.Trim.Length > 0 Then
            If tbPath.Text.Trim.EndsWith("\") Then
                tbPath.Text = tbPath.Text.Trim & "F664_PTKPCD.txt"
            Else
                tbPath.Text = tbPath.Text.Trim & "\F664_PTKPCD.txt"
            End If
        End If

        ' Each of the three signatory lists is filled with the persons flagged PR_664. Its text is
        ' then set to the saved name, which is shown even if that name is not in the list.
        ReadUpolnomB(cmbFIO_BOSS, DS_FIO_BOSS, "FIO", "PR_664")
        cmbFIO_BOSS.Text = ReadValueFromSetFileByBank_ID("FIO_PTK_PCD_664_OTV")
        tbDOL_BOSS.Text = ReadValueFromSetFileByBank_ID("DOL_PTK_PCD_664_OTV")

        ReadUpolnomB(cmbFIO_ISPOLNITEL, DS_FIO_ISPOLNITEL, "FIO", "PR_664")
        cmbFIO_ISPOLNITEL.Text = ReadValueFromSetFileByBank_ID("FIO_PTK_PCD_664_ISP")
        tbDOL_ISPOLNITEL.Text = ReadValueFromSetFileByBank_ID("DOL_PTK_PCD_664_ISP")

        ReadUpolnomB(cmbFIO_ACC, DS_FIO_ACC, "FIO", "PR_664")
        cmbFIO_ACC.Text = ReadValueFromSetFileByBank_ID("FIO_PTK_PCD_664_ACC")
        tbDOL_ACC.Text = ReadValueFromSetFileByBank_ID("DOL_PTK_PCD_664_ACC")
        tbTELEFON.Text = ReadValueFromSetFileByBank_ID("PTK_PCD_664_TEL")

        ' SaveRekvizite stores "*" for the "other value" option.
        If ReadValueFromSetFileByBank_ID("OTHER_PTK_PCD_664").Trim.Length > 0 Then
            rbtnOther.Checked = True
        End If
        tbBIK_REGNB.Text = ReadValueFromSetFileByBank_ID("BIK_REGNB_PTK_PCD_664")
        ' The identifier box can only be edited when the "other value" option is chosen.
        tbBIK_REGNB.Enabled = rbtnOther.Checked

        tbDATA.Text = Format(DateTime.Now, "dd.MM.yyyy")

        Load_Grid()

        SetLabelsBold(Me)
    End Sub

    ''' <summary>
    ''' As Frm402_PTK_PCD.Load_Grid: the banks of the user's list that have the chosen identifier,
    ''' with the MARK column the export reads.
    ''' </summary>
    Public Sub Load_Grid()
        Dim ds As New DataSet
        Dim dv As DataView
        ' The count is reset before the Try, so a failed read leaves it at 0 and btnRun_Click then
        ' finds no marked bank.
        lngBANKSCount = 0

        Try
            Dim da As New SqlDataAdapter("EXECUTE BANKS_SELECT_WITHOUT_MARK", gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(ds, "BANKS_")

            dv = ds.Tables(0).DefaultView
            Dim sFilter As String
            ' The filter first drops rows without the chosen identifier. It then keeps only the
            ' user's banks: for banks 5 and 7 it ends with "(BANK_ID in (5,7))". An empty bank
            ' list gives "(1 = 0)", which matches no row, instead of an empty IN list.
            If rbtnBIK.Checked Then
                sFilter = "(Isnull(BIK,'Null Column') <> 'Null Column') AND "
            Else
                sFilter = "(Isnull(REGNB,'Null Column') <> 'Null Column') AND "
            End If
            sFilter = sFilter & If(BCCAS.Current.User.Banks.Any(), String.Format("(BANK_ID in ({0}))", String.Join(",", BCCAS.Current.User.Banks)), "(1 = 0)")
            dv.RowFilter = sFilter

            grdBANKS.TableStyles.Clear()
            grdBANKS.DataSource = dv
            ' The filtered row count, not the table's row count, bounds the marking loop in
            ' btnRun_Click.
            lngBANKSCount = dv.Count

            ' ts is reused on each call, so its column styles and tsColumnsCount are cleared
            ' before they are rebuilt.
            tsColumnsCount = 0
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = True
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = False
            ts.MappingName = "BANKS_"
            ts.RowHeadersVisible = True
            With ts
                .AlternatingBackColor = Color.LightGray
                .BackColor = Color.WhiteSmoke
                .PreferredRowHeight = 19
            End With

            ' BANK_ID then MARK come first: the click handler marks column 1.
            For I As Integer = 0 To ds.Tables(0).Columns.Count - 1
                Dim tc1 As New DataGridTextBoxColumn
                tc1.ReadOnly = True
                tc1.NullText = ""
                Dim sName As String = Trim(ds.Tables(0).Columns.Item(I).ColumnName)
                Select Case sName
                    Case "MARK"
                        Dim tc2 As New DataGridBoolColumn
                        tc2.ReadOnly = True
                        tc2.NullText = ""
                        tc2.AllowNull = False
                        tc2.HeaderText = ""
                        tc2.MappingName = "MARK"
                        tc2.Width = 30
                        ts.GridColumnStyles.Add(tc2)
                        tsColumnsCount += 1
                    Case "BANK_ID", "NAMEB", "REGNB", "BIK", "OKPOB"
                        tc1.HeaderText = sName
                        tc1.MappingName = sName
                        ' Only MARK and these five columns get styles, and other columns are not
                        ' displayed. BANK_ID gets width 0, which keeps it in the style but hides
                        ' it.
                        tc1.Width = If(sName = "BANK_ID", 0, If(sName = "NAMEB", 300, 100))
                        ts.GridColumnStyles.Add(tc1)
                        tsColumnsCount += 1
                End Select
            Next

            grdBANKS.TableStyles.Clear()
            grdBANKS.TableStyles.Add(ts)
            If lngBANKSCount > 0 Then grdBANKS.Select(0)

            ' Switching the current bank makes sense only when more than one bank is listed.
            btnCurBank.Enabled = lngBANKSCount > 1
        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы BANKS. " & vbNewLine & ex.ToString, Text)
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Saves the signatories (SaveRekvizite) and writes the exchange file: a report for a period
    ''' (checked by CheckPeriod) in the format of 28.02.2022, a month or ten days in the format of 01.01.2019.
    ''' </summary>
    Private Sub btnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRun.Click
        Dim bRet As Boolean

        ' The month is zero-padded from the index: index 2 gives "03" and index 11 gives "12".
        sMonth = CStr(IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1)))
        sYear = cmbYear.Text.Trim

        ' Проверяем отказ ЦБ от технической поддержки АС ВКБ
        If gPR_OTKAZ And (sYear & sMonth >= gDateOTKAZMakeReports) Then
            Beep()
            MsgBox("Из-за отказа от технической поддержки Вы не можете формировать отчёт по форме 0409664 начиная с 01." & gDateOTKAZMakeReports.Trim.Substring(4, 2) & "." & gDateOTKAZMakeReports.Trim.Substring(0, 4), MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Сообщение")
            Exit Sub
        End If

        If rbtnOther.Checked And tbBIK_REGNB.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите значение для идентификации Банка в ПТК ПСД.", MsgBoxStyle.Information, Text)
            Exit Sub
        End If
        ' The signatories are saved before the path, mark and period checks, so they are kept even
        ' if the run stops later.
        SaveRekvizite()

        If tbPath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите путь и имя файла экспорта.", MsgBoxStyle.Information, Text)
            tbPath.Focus()
            Exit Sub
        End If

        Dim iMarked As Integer = 0
        For k As Integer = 0 To lngBANKSCount - 1
            ' Only the first lngBANKSCount grid rows are read, and the MARK column is looked up by
            ' name each time through ts.
            If Convert.ToBoolean(grdBANKS(k, GetColNumberByName(ts, tsColumnsCount, "MARK"))) Then iMarked += 1
        Next
        If iMarked = 0 Then
            Beep()
            MsgBox("Не выбран Банк/Филиал.", MsgBoxStyle.Information, Text)
            Exit Sub
        End If

        If Not CheckPeriod() Then Exit Sub

        Cursor.Current = Cursors.WaitCursor
        ' The period option uses the 2022 format. Month and decade reports use the 2019 format.
        If rbtnPeriod.Checked Then
            bRet = ExportToPTKPCD_2022_02_28()
        Else
            bRet = ExportToPTKPCD_2019_01_01()
        End If
        Cursor.Current = Cursors.Default

        ' When the export returns False, nothing is shown here.
        If bRet Then
            MsgBox("Файл экспорта сформирован:" & vbNewLine & tbPath.Text.Trim, MsgBoxStyle.Information, Text)
        End If
    End Sub

End Class
