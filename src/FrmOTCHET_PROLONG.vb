''' <summary>
''' Filters a list of contracts read through the UK_SELECT_FOR_PROLONG stored procedure and sends
''' the rows the user picks to a report window, the printer or Excel. FillGridPS reads the filter
''' controls and FillListPS runs the query. After a successful query, SaveParam snapshots the filter
''' into the Old_ fields. Before printing, ChangeFilter compares the controls with that snapshot, so
''' output always matches the filter the grid was built from. Printing first replaces the stored
''' marks for this form with the chosen grid rows, keyed by the form's upper-case Name. It then
''' passes the Old_ values on to the report or Excel export.
''' </summary>
Public Class FrmOTCHET_PROLONG

    ''' <summary>
    ''' Rows of the resident and group combos are offset by one from these tables, because index 0
    ''' of each combo holds "&lt; все &gt;": combo index 3 maps to table row 2.
    ''' </summary>
    Dim DS_Residents As New DataSet
    Dim DS_Groups As New DataSet

    ''' <summary>
    ''' Filter snapshot written by SaveParam after each successful query; ChangeFilter compares it
    ''' with the controls, and btnPrint_Click passes the number, type and date parts to the report.
    ''' </summary>
    Private Old_GROUP_ID As String = "" 'Искомая Группа Клиентов Банка
    Private Old_RESIDENT_ID As String = "" 'Искомый Клиент Банка
    Private Old_N_PS_C As String = "" 'Номер УК ( ПС ) (1-8 разряд)
    Private Old_N_PS_PO As String = "" 'Номер УК ( ПС ) 1-8 разряд
    Private Old_TYPE_PS As String = "" 'Тип контракта (договора)
    Private Old_D_END_C As String = ""  'Дата завершения исполнения обязательств по контракту/кредитному договору/договору
    Private Old_D_END_PO As String = "" 'Дата завершения исполнения обязательств по контракту/кредитному договору/договору

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FrmOTCHET_PROLONG_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Настройка интерфейса
        Dim lLegend As New Dictionary(Of Color, String)
        lLegend.Add(Color.Black, "Список контрактов (договоров)")
        lLegend.Add(Color.Red, "Список контрактов (договоров) с истёкшей датой завершения исполнения обязательств")
        gridPS.Legend = lLegend

        ' A row is drawn red when its KOL_DAY value is below zero and black otherwise, matching
        ' the two legend entries above.
        gridPS.GetRowColor = Function(index As Integer) If(CInt(gridPS("KOL_DAY", index).Value) < 0, Color.Red, Color.Black)

        cmbGroups.Items.Clear()
        DS_Groups.Clear()
        cmbGroups.Items.Add("< все >")
        Read_Groups(cmbGroups, DS_Groups)

        ' Setting the index raises cmbGroups_SelectedIndexChanged, which runs FillResidents, so
        ' the resident combo and DS_Residents are filled before FillGridPS reads them below.
        cmbGroups.SelectedIndex = 0

        cmbKodContract.Items.Clear()
        cmbKodContract.Items.Add("< все >")

        ' A nonzero result from Vid_KontrRead empties the combo and leaves Load early, so the
        ' labels are not bolded and the grid is not filled until the user presses the filter
        ' button.
        If Vid_KontrRead(cmbKodContract, 0) <> 0 Then
            cmbKodContract.Items.Clear()
            Exit Sub
        Else
            cmbKodContract.SelectedIndex = 0
        End If

        SetLabelsBold(Me)

        FillGridPS()
    End Sub

    ''' <summary>
    ''' Gathers the current filter values and reloads the grid; an empty string in any of them means
    ''' no filter for that field.
    ''' </summary>
    Private Sub FillGridPS()
        Dim DS As DataSet = Nothing

        Dim lGROUP_ID As String = ""
        Dim lRESIDENT_ID As String = ""
        Dim lTYPE_PS As String = ""
        Dim lN_PS_S As String = ""
        Dim lN_PS_PO As String = ""
        Dim lD_END_C As String = ""
        Dim lD_END_PO As String = ""

        'Фильтр по Клиентам банка
        If cmbResidents.Text.Trim.Length <> 0 Then
            ' A chosen resident takes precedence: the group ID is sent only when the resident
            ' combo shows "< все >" and a real group is selected.
            If cmbResidents.Text <> "< все >" Then
                lRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim
            Else
                If cmbGroups.Text <> "< все >" Then
                    lGROUP_ID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID").ToString.Trim
                End If
            End If
        End If

        'Фильтр по Тип контракта
        If cmbKodContract.SelectedIndex > 0 Then
            ' The type code is the first character of the combo text, so a text starting with "2"
            ' sends "2".
            lTYPE_PS = Mid(cmbKodContract.Text.Trim, 1, 1)
        End If

        If tbN_PS_BEG.Text.Trim.Length <> 0 Then
            lN_PS_S = tbN_PS_BEG.Text.Trim
        End If

        If tbN_PS_END.Text.Trim.Length <> 0 Then
            lN_PS_PO = tbN_PS_END.Text.Trim
        End If

        If tbD_END_C.Text.Trim.Length > 0 Then
            lD_END_C = tbD_END_C.Text.Trim
        Else
            lD_END_C = ""
        End If

        If tbD_END_PO.Text.Trim.Length > 0 Then
            lD_END_PO = tbD_END_PO.Text.Trim
        Else
            lD_END_PO = ""
        End If

        FillListPS(lRESIDENT_ID, DS, lGROUP_ID, lN_PS_S, lN_PS_PO, lTYPE_PS, lD_END_C, lD_END_PO)
        ' FillListPS leaves DS as Nothing when the query throws, so the grid keeps its previous
        ' rows after an error.
        If DS Is Nothing Then Exit Sub
        gridPS.UpdateDataSource(DS.Tables(0))

        'проверка помеченных пользователем строк в таблице выбора
        For i As Integer = 0 To gridPS.RowCount - 1
            ' Marks as chosen each row whose PR_SELECT cell formats as True, so the selection
            ' returned by the query is shown again.
            gridPS.ChooseRow(i, CBool(gridPS.Rows(i).Cells("PR_SELECT").FormattedValue))
        Next
    End Sub

    ''' <summary>
    ''' Runs the stored procedure and returns its result through DS_PS. A filter that is empty after
    ''' trimming is written into the command text as NULL, otherwise as a named parameter; the two
    ''' dates are formatted into the text by FormatDateForSQL.
    ''' </summary>
    Private Sub FillListPS(ByVal pRESIDENT_ID As String, _
                           ByRef DS_PS As DataSet, _
                           ByVal pGROUP_ID As String, _
                           ByVal pN_PS_S As String, _
                           ByVal pN_PS_PO As String, _
                           ByVal pTYPE_PS As String, _
                           ByVal pD_END_C As String, _
                           ByVal pD_END_PO As String)

        Dim DS As New DataSet

        Try
            Cursor.Current = Cursors.WaitCursor

            ' The shared connection is opened here and closed in Finally, so it is closed again
            ' even when Fill throws.
            gConString.Open()

            Dim SelectDataAdapter As New SqlClient.SqlDataAdapter("EXECUTE UK_SELECT_FOR_PROLONG " & _
                "        @BANK_ID        = " & gBANK_ID.ToString() & ", " & _
                "        @GROUP_ID       = " & IIf(pGROUP_ID.Trim.Length = 0, "NULL", "@pGROUP_ID") & ", " & _
                "        @UID            = " & BCCAS.Current.User.UID.ToString() & "," & _
                "        @RESIDENT_ID    = " & IIf(pRESIDENT_ID.Trim.Length = 0, "NULL", "@pRESIDENT_ID") & ", " & _
                "        @TYPE_UK        = " & CStr(IIf(pTYPE_PS.Trim.Length > 0, "@pTYPE_UK", "NULL")) & ", " & _
                "        @N_PS_S         = " & IIf(pN_PS_S.Trim.Length = 0, "NULL", "@pN_PS_S") & ", " & _
                "        @N_PS_PO        = " & IIf(pN_PS_PO.Trim.Length = 0, "NULL", "@pN_PS_PO") & ", " & _
                "        @D_END_BEG      =  " & CStr(IIf(pD_END_C.Trim.Length > 0, FormatDateForSQL(pD_END_C), "NULL")) & ", " & _
                "        @D_END_END      =  " & CStr(IIf(pD_END_PO.Trim.Length > 0, FormatDateForSQL(pD_END_PO), "NULL")), gConString)

            ' All five parameters are always added; those replaced by NULL in the command text are
            ' just not referenced by it.
            SelectDataAdapter.SelectCommand.Parameters.AddWithValue("@pGROUP_ID", pGROUP_ID)
            SelectDataAdapter.SelectCommand.Parameters.AddWithValue("@pRESIDENT_ID", pRESIDENT_ID)
            SelectDataAdapter.SelectCommand.Parameters.AddWithValue("@pTYPE_UK", pTYPE_PS)
            SelectDataAdapter.SelectCommand.Parameters.AddWithValue("@pN_PS_S", pN_PS_S)
            SelectDataAdapter.SelectCommand.Parameters.AddWithValue("@pN_PS_PO", pN_PS_PO)

            SelectDataAdapter.SelectCommand.CommandTimeout = CInt(gCommandTimeout)

            SelectDataAdapter.Fill(DS)

            DS_PS = DS

            ' The snapshot is taken only after Fill succeeds, so a failed query leaves the
            ' previous Old_ values in place.
            SaveParam()

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы PS." & Chr(13) & Chr(10) & ex.ToString, "Сообщение об ошибке")

        Finally
            Cursor.Current = Cursors.Default
            gConString.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Resets every snapshot field, then copies each filter control that has a value, using the
    ''' same index offset and first-character rule as FillGridPS and ChangeFilter.
    ''' </summary>
    Private Sub SaveParam()
        Old_GROUP_ID = "" 'Искомая Группа Клиентов Банка
        Old_RESIDENT_ID = "" 'Искомый Клиент Банка
        Old_N_PS_C = "" 'Номер УК ( ПС ) (1-8 разряд)
        Old_N_PS_PO = "" 'Номер УК ( ПС ) 1-8 разряд
        Old_TYPE_PS = "" 'Тип контракта (договора)
        Old_D_END_C = ""  'Дата завершения исполнения обязательств по контракту/кредитному договору/договору
        Old_D_END_PO = "" 'Дата завершения исполнения обязательств по контракту/кредитному договору/договору


        If cmbGroups.SelectedIndex > 0 Then
            Old_GROUP_ID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID").ToString
        End If

        If cmbResidents.SelectedIndex > 0 Then
            Old_RESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString
        End If

        If tbN_PS_BEG.Text.Trim.Length > 0 Then
            Old_N_PS_C = tbN_PS_BEG.Text.Trim
        End If

        If tbN_PS_END.Text.Trim.Length > 0 Then
            Old_N_PS_PO = tbN_PS_END.Text.Trim
        End If

        If cmbKodContract.SelectedIndex > 0 Then
            Old_TYPE_PS = Mid(cmbKodContract.Text.Trim, 1, 1)
        End If

        If tbD_END_C.Text.Trim.Length > 0 Then
            Old_D_END_C = tbD_END_C.Text.Trim
        End If

        If tbD_END_PO.Text.Trim.Length > 0 Then
            Old_D_END_PO = tbD_END_PO.Text.Trim
        End If


    End Sub

    ''' <summary>
    ''' Returns True only when every check passes. Each failure beeps, shows a message and puts
    ''' focus on the control at fault.
    ''' </summary>
    Private Function Check() As Boolean

        Check = False
        Dim lErrorMessage As String = ""

        ' The resident combo is empty only when FillResidents could not load residents, so
        ' filtering is blocked in that case.
        If cmbResidents.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Клиент банка.", MsgBoxStyle.Exclamation, Text.ToString)
            cmbResidents.Focus()
            Exit Function
        End If

        If tbN_PS_BEG.Text.Trim.Length > 0 Then
            ' Check_Format_PS_by_Part fills lErrorMessage when the format is rejected, and that
            ' text becomes the message shown.
            If Not Check_Format_PS_by_Part(tbN_PS_BEG.Text, "N_PS", lErrorMessage) Then
                Beep()
                MsgBox(lErrorMessage & ".", MsgBoxStyle.Exclamation, Text.ToString)
                tbN_PS_BEG.Focus()
                Exit Function
            End If
        End If

        If tbN_PS_END.Text.Trim.Length > 0 Then
            If Not Check_Format_PS_by_Part(tbN_PS_END.Text, "N_PS", lErrorMessage) Then
                Beep()
                MsgBox(lErrorMessage & ".", MsgBoxStyle.Exclamation, Text.ToString)
                tbN_PS_END.Focus()
                Exit Function
            End If
        End If

        'введен начальный и конечный номер УК ( ПС ), проверки на корректный диапазон
        If tbN_PS_BEG.Text.Trim.Length > 0 And tbN_PS_END.Text.Trim.Length > 0 Then
            ' If either number does not convert to Int32, the exception is caught and the range
            ' check is skipped without a message. For example, begin 00000020 and end 00000010 is
            ' rejected.
            Try
                Dim TMPN_PS_S As Integer = Convert.ToInt32(tbN_PS_BEG.Text)
                Dim TMPN_PS_PO As Integer = Convert.ToInt32(tbN_PS_END.Text)

                'проверка на корректный диапазон
                If (TMPN_PS_S > TMPN_PS_PO) Then
                    Beep()
                    MsgBox("Неверный диапазон номеров УК ( ПС ) (1-8 разряд).", MsgBoxStyle.Exclamation, Text.ToString)
                    tbN_PS_BEG.Focus()
                    Exit Function
                End If

            Catch ex As Exception
            End Try
        End If

        'проверка на корректный периодов дат
        If tbD_END_C.Text.Trim.Length > 0 And tbD_END_PO.Text.Trim.Length > 0 Then
            ' The two dates are compared through the values FormatDateForEqual returns, not as the
            ' raw text in the boxes.
            If FormatDateForEqual(tbD_END_C.Text) > FormatDateForEqual(tbD_END_PO.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Text.ToString)
                tbD_END_C.Focus()
                Exit Function
            End If
        End If

        Return True

    End Function

    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub BtnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFilter.Click
        ' The grid is reloaded only when the filter passes validation, so SaveParam never records
        ' rejected input.
        If Check() Then
            FillGridPS()
        End If
    End Sub

    ''' <summary>
    ''' Returns True when any filter control differs from the snapshot in the Old_ fields. Values
    ''' are built exactly as SaveParam builds them, so an unchanged form compares equal.
    ''' </summary>
    Private Function ChangeFilter() As Boolean
        ChangeFilter = False

        Dim lGROUP_ID As String = ""
        Dim lRESIDENT_ID As String = ""
        Dim lTYPE_PS As String = ""
        Dim lN_PS_S As String = ""
        Dim lN_PS_PO As String = ""
        Dim lD_END_C As String = ""
        Dim lD_END_PO As String = ""

        ChangeFilter = False
        If cmbGroups.SelectedIndex > 0 Then
            lGROUP_ID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID").ToString
        End If

        If cmbResidents.SelectedIndex > 0 Then
            lRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString
        End If

        If tbN_PS_BEG.Text.Trim.Length > 0 Then
            lN_PS_S = tbN_PS_BEG.Text.Trim
        End If

        If tbN_PS_END.Text.Trim.Length > 0 Then
            lN_PS_PO = tbN_PS_END.Text.Trim
        End If

        If cmbKodContract.SelectedIndex > 0 Then
            lTYPE_PS = Mid(cmbKodContract.Text.Trim, 1, 1)
        End If

        If tbD_END_C.Text.Trim.Length > 0 Then
            lD_END_C = tbD_END_C.Text.Trim
        Else
            lD_END_C = ""
        End If

        If tbD_END_PO.Text.Trim.Length > 0 Then
            lD_END_PO = tbD_END_PO.Text.Trim
        Else
            lD_END_PO = ""
        End If

        If Old_GROUP_ID <> lGROUP_ID _
        Or Old_RESIDENT_ID <> lRESIDENT_ID _
        Or Old_N_PS_C <> lN_PS_S _
        Or Old_N_PS_PO <> lN_PS_PO _
        Or Old_TYPE_PS <> lTYPE_PS _
        Or Old_D_END_C <> lD_END_C _
        Or Old_D_END_PO <> lD_END_PO Then
            ChangeFilter = True
        End If

    End Function

    ''' <summary>
    ''' Only resets the controls and does not reload the grid, so ChangeFilter reports a change
    ''' until the filter is applied again.
    ''' </summary>
    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        cmbGroups.SelectedIndex = 0
        If cmbResidents.Items.Count > 0 Then cmbResidents.SelectedIndex = 0
        If cmbKodContract.Items.Count > 0 Then
            cmbKodContract.SelectedIndex = 0
        Else
            cmbKodContract.SelectedIndex = -1
        End If

        tbN_PS_BEG.Text = ""
        tbN_PS_END.Text = ""
        tbD_END_C.Text = ""
        tbD_END_PO.Text = ""
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        ' Output must use the same filter as the grid; otherwise the chosen rows and the report
        ' parameters could disagree.
        If ChangeFilter() Then
            BCCAS.Message.Warning("Были изменены условия отбора информации. Необходимо применить условия отбора.", Text.ToString)
            BtnFilter.Focus()
            Exit Sub
        End If

        If gridPS.ChosenRowCount = 0 Then
            BCCAS.Message.Warning("Выберите УК.", Text.ToString)
            gridPS.Focus()
            Exit Sub
        End If

        Dim lGroup_ID As String = ""
        Dim lResident_ID As String = ""

        ' The group ID is used only when no specific resident is chosen. With group 5 and resident
        ' "< все >", lGroup_ID is "5" and lResident_ID is empty.
        If cmbGroups.SelectedIndex > 0 And cmbResidents.SelectedIndex <= 0 Then
            lGroup_ID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID").ToString.Trim
        End If

        If cmbResidents.SelectedIndex > 0 Then
            lResident_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim
        End If


        'Очищаем от старых отметок для данного "КЛИЕНТА БАНКА"
        Dim lDel As Boolean = True

        ' With no group and no resident, every mark for this form name is deleted; otherwise only
        ' the marks for that resident or group are deleted.
        If lGroup_ID.Length = 0 And lResident_ID.Length = 0 Then
            lDel = TunerReportsDelete(Name.ToUpper)
        Else
            lDel = TunerReportsDeleteByResidets(Name.ToUpper, lResident_ID, lGroup_ID)
        End If

        ' New marks are written only if the delete step succeeded, so old and new marks are not
        ' mixed.
        If lDel Then PSCheckedSave(lGroup_ID)

        'Печать в окно
        If RadioBtnView.Checked Then
            Dim lViewer As New FrmReportViewer
            lViewer.Text = Text
            lViewer.Show()
            ' Mode 0 sends the report to the viewer window; mode 1 below sends it to the printer.
            FrmReportViewer.Print_UK_PROLONG(0, lResident_ID, Old_N_PS_C, Old_N_PS_PO, lGroup_ID, Old_TYPE_PS, Old_D_END_C, Old_D_END_PO)
        End If

        ' Печать на принтер
        If RadioBtnPrint.Checked Then
            FrmReportViewer.Print_UK_PROLONG(1, lResident_ID, Old_N_PS_C, Old_N_PS_PO, lGroup_ID, Old_TYPE_PS, Old_D_END_C, Old_D_END_PO)
        End If

        'Вывод в EXCEL
        If rbExcel.Checked Then
            ' Empty IDs are passed to the Excel export as 0; non-empty IDs must convert with CInt.
            ExcelReports.Excel_UK_PROLONG_OTCHET( _
                If(lResident_ID.Length = 0, 0, CInt(lResident_ID)), _
                Old_N_PS_C, _
                Old_N_PS_PO, _
                If(lGroup_ID.Length = 0, 0, CInt(lGroup_ID)), _
                Old_TYPE_PS, _
                Old_D_END_C, _
                Old_D_END_PO, _
                "")
        End If


    End Sub

    ''' <summary>
    ''' Stores one mark per chosen grid row, holding that row's RESIDENT_ID and PS_ID, the form's
    ''' upper-case Name and the group passed in.
    ''' </summary>
    Private Sub PSCheckedSave(ByVal pGROUP_ID As String)

        For Each row In gridPS.ChosenRowsIndex
            Dim lRESIDENT_ID As String = gridPS.Rows(row).Cells("RESIDENT_ID").FormattedValue.Trim
            Dim lPS_ID As String = gridPS.Rows(row).Cells("PS_ID").FormattedValue.Trim

            TunerReportsInsert(lRESIDENT_ID, Name.ToUpper, pGROUP_ID, lPS_ID)
        Next

    End Sub

    Private Sub FrmOTCHET_PROLONG_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Swallows the Enter character so it is not processed further; moving focus on Enter is
        ' done by the KeyDown handlers.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        ' Enter moves focus along a fixed order: residents, contract type, first number, last
        ' number, start date, end date, and back to residents.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbKodContract.Focus()
        End If
    End Sub

    Private Sub cmbResidents_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbResidents.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbKodContract_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKodContract.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbN_PS_BEG.Focus()
        End If
    End Sub

    Private Sub cmbKodContract_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKodContract.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbKodContract_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKodContract.SelectedIndexChanged
        ' The tooltip shows the full text of the selected item and is cleared when nothing is
        ' selected.
        If cmbKodContract.SelectedIndex >= 0 Then
            TTForcmbKodContract.SetToolTip(cmbKodContract, cmbKodContract.Text.Trim)
        Else
            TTForcmbKodContract.SetToolTip(cmbKodContract, "")
        End If
    End Sub

    Private Sub tbN_PS_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_PS_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbN_PS_END.Focus()
        End If
    End Sub

    Private Sub tbN_PS_BEG_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_PS_BEG.Validated
        ' A number shorter than 8 characters triggers a warning and refocuses the box, but the
        ' text is kept. The text is upper-cased whether or not the warning fires.
        If tbN_PS_BEG.Text.Trim.Length > 0 Then
            If tbN_PS_BEG.Text.Trim.Length < 8 Then
                Beep()
                MsgBox("Укажите 8 разрядов в № УК ( ПС ).", MsgBoxStyle.Exclamation, Text.ToString)
                tbN_PS_BEG.Focus()
            End If
        End If
        tbN_PS_BEG.Text = tbN_PS_BEG.Text.ToUpper
    End Sub

    Private Sub tbN_PS_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_PS_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbD_END_C.Focus()
        End If
    End Sub

    Private Sub tbN_PS_END_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_PS_END.Validated
        If tbN_PS_END.Text.Trim.Length > 0 Then
            If tbN_PS_END.Text.Trim.Length < 8 Then
                Beep()
                MsgBox("Укажите 8 разрядов в № УК ( ПС ).", MsgBoxStyle.Exclamation, Text.ToString)
                tbN_PS_END.Focus()
            End If
        End If
        tbN_PS_END.Text = tbN_PS_END.Text.ToUpper
    End Sub

    Private Sub tbD_KONTR_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_END_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbD_END_PO.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each date box is filtered on every text change and reformatted when focus leaves it, so
    ''' Check and FillListPS receive the text these helpers produce.
    ''' </summary>
    Private Sub tbD_KONTR_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END_C.LostFocus
        FormatInputDate(tbD_END_C, True)
    End Sub

    Private Sub tbD_KONTR_C_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END_C.TextChanged
        FiltrInputDate(tbD_END_C)
    End Sub

    Private Sub tbD_KONTR_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_END_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub

    Private Sub tbD_KONTR_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END_PO.LostFocus
        FormatInputDate(tbD_END_PO, True)
    End Sub

    Private Sub tbD_KONTR_PO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END_PO.TextChanged
        FiltrInputDate(tbD_END_PO)
    End Sub

    Private Sub cmbGroups_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbGroups.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Unlike the other boxes, the group combo moves to the next control in tab order
            ' rather than to a fixed control.
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGroups.SelectedIndexChanged
        FillResidents()
    End Sub

    ''' <summary>
    ''' Reloads the resident combo for the selected group, passing -1 when "&lt; все &gt;" is
    ''' selected.
    ''' </summary>
    Private Sub FillResidents()
        Dim GROUP_ID As Integer = -1

        'формирование группы клиентов банка
        If cmbGroups.SelectedIndex > 0 Then
            GROUP_ID = CInt(DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID"))
        End If

        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")


        DS_Residents.Clear()

        ' A nonzero result leaves the combo empty and disables the search button; Check then
        ' refuses to filter.
        If Read_Residents(cmbResidents, DS_Residents, True, GROUP_ID) <> 0 Then
            cmbResidents.Items.Clear()
            btnFindResident.Enabled = False
        Else
            cmbResidents.SelectedIndex = 0
            btnFindResident.Enabled = True
        End If
    End Sub

    Private Sub btnFindG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindG.Click
        FindInCmb(cmbGroups, False, False, "", Nothing)
    End Sub

    Private Sub btnMonth_D_END_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_END_C.Click
        Dim sOldD_END_C As String = tbD_END_C.Text.Trim
        Dim FrmM_OtChet As New FrmMonth(sOldD_END_C, False)
        FrmM_OtChet.ShowDialog()
        ' An empty date from the dialog means nothing was picked, so the box keeps its previous
        ' text.
        tbD_END_C.Text = IIf(FrmM_OtChet.sDate.Trim.Length > 0, FrmM_OtChet.sDate.Trim, tbD_END_C.Text)
    End Sub

    Private Sub btnMonth_D_END_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_END_PO.Click
        Dim sOldD_END_PO As String = tbD_END_PO.Text.Trim
        Dim FrmM_OtChet As New FrmMonth(sOldD_END_PO, False)
        FrmM_OtChet.ShowDialog()
        tbD_END_PO.Text = IIf(FrmM_OtChet.sDate.Trim.Length > 0, FrmM_OtChet.sDate.Trim, tbD_END_PO.Text)
    End Sub

End Class
