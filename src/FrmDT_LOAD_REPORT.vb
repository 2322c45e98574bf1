' Builds a filtered report of loaded goods declarations (ДТ) and shows it in gridDT. The filter
' controls (group, client, PS, VBK result, two date ranges, status check boxes) are turned by
' ReadDT into one call to the stored procedure GTD_SELECT_FOR_REPORT, and FillGridDT binds the
' result, applies the PR1_DU filter and enables the buttons. Load fills the lists and runs the
' first query, and btnPrint repeats it only after Check passes. Every combo keeps a "< все >" item
' at index 0, so a selected item maps to data row SelectedIndex - 1 in DS_Groups, DS_Residents or
' DS_PS, and these lists must stay aligned with their tables.
Imports System.Data.SqlClient
Imports BCCAS

Partial Public Class FrmDT_LOAD_REPORT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid column fields. ShowPD reads the current row's cells by the same names as RESIDENT_ID,
    ''' SPR_CONFIRM_PD_ID, SPR_CONFIRM_VBK_PD_VBK_ID and PS_ID.
    ''' </summary>
    Friend WithEvents G091 As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents G097 As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents G221 As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents G222 As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUM_N As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents G28221 As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents G28212 As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents G40 As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GD0 As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GD1 As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DKOR As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DEL_FLAG As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents RESIDENT_ID As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SPR_CONFIRM_PD_ID As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SPR_CONFIRM_VBK_PD_VBK_ID As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PS_ID As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnFindG As System.Windows.Forms.Button
    Friend WithEvents cmbGroups As System.Windows.Forms.ComboBox

    'Курсор в базе данных

    Private Sub FrmDT_LOAD_REPORT_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' Clears the combo and DS_Groups together and adds the placeholder before Read_Groups, so
        ' group rows start at index 1 and ReadDT can use SelectedIndex - 1.
        cmbGroups.Items.Clear()
        DS_Groups.Clear()
        cmbGroups.Items.Add("< все >")
        Read_Groups(cmbGroups, DS_Groups)
        cmbGroups.SelectedIndex = 0

        ' Until a client is chosen, the PS list holds only the placeholder, so sPS_ID stays NULL.
        cmbPS.Items.Clear()
        cmbPS.Items.Add("< все >")
        cmbPS.SelectedIndex = 0

        ' The item order matters: ReadDT maps index 1, 2 and 3 to VBK status 0, 10 and 20, and
        ' index 0 sends NULL.
        cmbVBK_RESULT.Items.Clear()
        cmbVBK_RESULT.Items.Add("Все декларации на товары")
        cmbVBK_RESULT.Items.Add("Информация перенесена в ВБК")
        cmbVBK_RESULT.Items.Add("Информация не перенесена в ВБК")
        cmbVBK_RESULT.Items.Add("Информация исключена из ВБК")
        cmbVBK_RESULT.SelectedIndex = 0


        'Дата загрузки из перечня - текущая
        tbD_LOAD_BEG.Text = Format(gBaseDate, "dd.MM.yyyy")
        ' Beginning and end are the same day, so the first report covers loads of gBaseDate only.
        tbD_LOAD_END.Text = tbD_LOAD_BEG.Text

        ' The first fill runs without Check, so an empty client field is allowed here and both
        ' client and group go to the procedure as NULL.
        FillGridDT()

        SetLabelsBold(Me)

    End Sub

    Private Sub cmbResidents_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        ' Enter moves focus on to the PS list.
        If e.KeyCode = Keys.Enter Then
            cmbPS.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the PS list for the selected client. The placeholder at index 0 sends no client id,
    ''' and a client whose RESIDENT_ID is not positive leaves the list empty.
    ''' </summary>
    Private Sub cmbResidents_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged
        Dim retval As Integer

        If cmbResidents.SelectedIndex > 0 Then
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0
            ' Row SelectedIndex - 1 because index 0 is the placeholder, e.g. the third item (index
            ' 2) reads DS_Residents row 1.
            If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")) > 0 Then
                retval = Read_PS_By_Resident(cmbPS, Convert.ToInt32(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")))
            Else
                cmbPS.Items.Clear()
                Exit Sub
            End If
            ' Read_PS_By_Resident returns 8 when the client has no PS rows and 16 on a read error,
            ' and in both cases the list is emptied, placeholder included.
            If retval = 0 Then
                cmbPS.SelectedIndex = 0
            Else
                cmbPS.Items.Clear()
            End If
        Else
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0
        End If

        ' The search button is useful only when there is at least one real PS beyond the
        ' placeholder.
        btnFindPS.Enabled = cmbPS.Items.Count > 1
    End Sub

    ''' <summary>
    ''' Loads the client's PS rows into DS_PS and appends their N_PS values to the list after
    ''' whatever it already holds. It returns 0 on success, 8 when nothing is found and 16 after
    ''' showing an error. DS_PS stays the source that ReadDT indexes with cmbPS.SelectedIndex - 1.
    ''' </summary>
    Private Function Read_PS_By_Resident(ByRef cmbPSList As ComboBox, ByVal RESIDENT_ID As Integer) As Integer
        Dim i As Integer
        Dim MyCmd As SqlDataAdapter

        Read_PS_By_Resident = 0

        If RESIDENT_ID > 0 Then
            Try
                MyCmd = New SqlDataAdapter("EXECUTE PS_SELECT " & _
                                            " @BANK_ID     = " & gBANK_ID & _
                                            ", @RESIDENT_ID = " & RESIDENT_ID & _
                                            ", @TYPE        = 0", _
                                            gConString)
                ' DS_PS is cleared before Fill, so rows from the previous client do not stay in it
                ' and shift the index mapping.
                DS_PS.Clear()

                MyCmd.SelectCommand.CommandTimeout = gCommandTimeout
                MyCmd.Fill(DS_PS)

                If DS_PS.Tables(0).Rows.Count <= 0 Then
                    ' The Finally block still closes the connection on this early return.
                    Return 8
                End If

                With DS_PS.Tables(0)
                    For i = 0 To .Rows.Count - 1
                        cmbPSList.Items.Add(.Rows(i)("N_PS").ToString.Trim)
                    Next
                End With

                Return 0

            Catch objException As Exception
                Read_PS_By_Resident = 16
                MsgError("Ошибка чтения информации из таблицы  PS." & vbNewLine & _
                         objException.ToString, "Сообщение об ошибке")
                Exit Function
            Finally
                ' Runs on every exit from the Try, including both Return statements and the Exit
                ' Function after an error.
                gConString.Close()
            End Try
        End If

        ' Reached only when RESIDENT_ID is not positive. The list is left empty and the function
        ' returns its default of 0.
        cmbPSList.Items.Clear()

    End Function

    Private Sub btnFindResident_Click(sender As Object, e As System.EventArgs) Handles btnFindResident.Click
        ' The client search gets the extra flags and the "RESIDENT" key. The PS search gets none
        ' of them.
        Call FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub btnFindPS_Click(sender As Object, e As System.EventArgs) Handles btnFindPS.Click
        Call FindInCmb(cmbPS, False, False, "", Nothing)
    End Sub

    Private Sub tbD_LOAD_BEG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_LOAD_BEG.KeyDown
        ' Setting Handled keeps Enter from reaching the text box, and focus moves to the next tab
        ' stop, wrapping after the last one.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbD_LOAD_BEG_LostFocus(sender As Object, e As System.EventArgs) Handles tbD_LOAD_BEG.LostFocus
        ' Each date box is run through FormatInputDate when it loses focus and through
        ' FiltrInputDate on every text change. The three pairs below repeat this for the other
        ' dates.
        Call FormatInputDate(tbD_LOAD_BEG, True)
    End Sub

    Private Sub tbD_LOAD_BEG_TextChanged(sender As Object, e As System.EventArgs) Handles tbD_LOAD_BEG.TextChanged
        Call FiltrInputDate(tbD_LOAD_BEG)
    End Sub

    Private Sub tbD_LOAD_END_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_LOAD_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbD_LOAD_END_LostFocus(sender As Object, e As System.EventArgs) Handles tbD_LOAD_END.LostFocus
        Call FormatInputDate(tbD_LOAD_END, True)
    End Sub

    Private Sub tbD_LOAD_END_TextChanged(sender As Object, e As System.EventArgs) Handles tbD_LOAD_END.TextChanged
        Call FiltrInputDate(tbD_LOAD_END)
    End Sub

    Private Sub tbD_DT_BEG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_DT_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbD_DT_BEG_LostFocus(sender As Object, e As System.EventArgs) Handles tbD_DT_BEG.LostFocus
        Call FormatInputDate(tbD_DT_BEG, True)
    End Sub

    Private Sub tbD_DT_BEG_TextChanged(sender As Object, e As System.EventArgs) Handles tbD_DT_BEG.TextChanged
        Call FiltrInputDate(tbD_DT_BEG)
    End Sub

    Private Sub tbD_DT_END_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_DT_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbD_DT_END_LostFocus(sender As Object, e As System.EventArgs) Handles tbD_DT_END.LostFocus
        Call FormatInputDate(tbD_DT_END, True)
    End Sub

    Private Sub tbD_DT_END_TextChanged(sender As Object, e As System.EventArgs) Handles tbD_DT_END.TextChanged
        Call FiltrInputDate(tbD_DT_END)
    End Sub

    ''' <summary>
    ''' Resets the filters but does not re-query. The grid keeps its rows until btnPrint is pressed.
    ''' </summary>
    Private Sub btnClear_Click(sender As Object, e As System.EventArgs) Handles btnClear.Click

        cmbGroups.SelectedIndex = 0
        ' The client combo may have no items, so its index is set only when it has at least one.
        If cmbResidents.Items.Count > 0 Then cmbResidents.SelectedIndex = 0
        cmbPS.SelectedIndex = 0

        ' Empty date boxes make ReadDT send NULL, which leaves that range end open.
        tbD_LOAD_BEG.Text = ""
        tbD_LOAD_END.Text = ""
        tbD_DT_BEG.Text = ""
        tbD_DT_END.Text = ""

        cmbVBK_RESULT.SelectedIndex = 0
        chkPR1_DU.Checked = False
    End Sub

    ''' <summary>
    ''' Validates the filters before btnPrint re-queries. It returns True only when a client text is
    ''' present and neither date range is reversed, and otherwise it warns and moves focus to the
    ''' first bad field.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False

        If Len(Trim(cmbResidents.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует Клиент банка.", MsgBoxStyle.Exclamation, Me.Text)
            cmbResidents.Focus()
        ElseIf tbD_DT_BEG.Text.Trim.Length > 0 And tbD_DT_END.Text.Trim.Length > 0 AndAlso FormatDateForEqual(tbD_DT_BEG.Text) > FormatDateForEqual(tbD_DT_END.Text) Then
            Beep()
            MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
            tbD_DT_BEG.Focus()
        ElseIf tbD_LOAD_BEG.Text.Trim.Length > 0 And tbD_LOAD_END.Text.Trim.Length > 0 AndAlso FormatDateForEqual(tbD_LOAD_BEG.Text) > FormatDateForEqual(tbD_LOAD_END.Text) Then
            Beep()
            MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
            tbD_LOAD_BEG.Focus()
        Else
            Check = True
        End If

    End Function

    ''' <summary>
    ''' Turns the filter controls into procedure arguments and returns the result set, or Nothing
    ''' after an error message. Each argument starts as the literal NULL and is replaced only when
    ''' its control narrows the query.
    ''' </summary>
    Private Function ReadDT() As DataSet
        Dim DSQ As DataSet
        Dim myCMD As SqlDataAdapter

        Dim RESIDENT_ID As String = "NULL"
        Dim sGROUP_ID As String = "NULL"
        Dim sPS_ID As String = "NULL"
        Dim sVBK_STATUS As String = "NULL"
        Dim sD_DT_BEG As String = "NULL"
        Dim sD_DT_END As String = "NULL"
        Dim sD_LOAD_BEG As String = "NULL"
        Dim sD_LOAD_END As String = "NULL"

        ' An empty client text leaves both client and group NULL. A real client wins over the
        ' group, and the group is sent only when the client is "< все >" and a real group is
        ' selected.
        If cmbResidents.Text.Trim.Length = 0 Then
        ElseIf cmbResidents.Text <> "< все >" Then
            RESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString.Trim
        Else
            'Все клиенты
            If cmbGroups.Text <> "< все >" Then
                'Меняем на группу клиентов
                sGROUP_ID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID").ToString.Trim
            End If
        End If
        ' PS index 0 is the placeholder, so only indexes 1 and above map to DS_PS rows.
        If cmbPS.SelectedIndex > 0 Then sPS_ID = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1)("PS_ID").ToString
        If cmbVBK_RESULT.SelectedIndex = 1 Then
            sVBK_STATUS = "0"
        ElseIf cmbVBK_RESULT.SelectedIndex = 2 Then
            sVBK_STATUS = "10"
        ElseIf cmbVBK_RESULT.SelectedIndex = 3 Then
            sVBK_STATUS = "20"
        End If
        ' Dates are turned into SQL literals by FormatDateForSQL, and a blank box stays NULL.
        If tbD_DT_BEG.Text.Trim.Length > 0 Then sD_DT_BEG = FormatDateForSQL(tbD_DT_BEG.Text.Trim)
        If tbD_DT_END.Text.Trim.Length > 0 Then sD_DT_END = FormatDateForSQL(tbD_DT_END.Text.Trim)
        If tbD_LOAD_BEG.Text.Trim.Length > 0 Then sD_LOAD_BEG = FormatDateForSQL(tbD_LOAD_BEG.Text.Trim)
        If tbD_LOAD_END.Text.Trim.Length > 0 Then sD_LOAD_END = FormatDateForSQL(tbD_LOAD_END.Text.Trim)

        Try
            DSQ = New DataSet()
            myCMD = New SqlDataAdapter("EXECUTE GTD_SELECT_FOR_REPORT " & _
                                          " @BANK_ID      = " & gBANK_ID.ToString & _
                                          ", @RESIDENT_ID  = " & RESIDENT_ID & _
                                          ", @GROUP_ID     = " & sGROUP_ID & _
                                          ", @PS_ID        = " & sPS_ID & _
                                          ", @VBK_STATUS   = " & sVBK_STATUS & _
                                          ", @D_DT_BEG     = " & sD_DT_BEG & _
                                          ", @D_DT_END     = " & sD_DT_END & _
                                          ", @D_LOAD_BEG   = " & sD_LOAD_BEG & _
                                          ", @D_LOAD_END   = " & sD_LOAD_END & _
                                          ", @VBK_STATUS_10 = " & IIf(chkNotVBK10.Checked = True, "1", "NULL") & "," & _
                                          " @VBK_STATUS_11 = " & IIf(chkNotVBK11.Checked = True, "1", "NULL") & "," & _
                                          " @VBK_STATUS_12 = " & IIf(chkNotVBK12.Checked = True, "1", "NULL") & "," & _
                                          " @VBK_STATUS_13 = " & IIf(chkNotVBK13.Checked = True, "1", "NULL") & "," & _
                                          " @VBK_STATUS_14 = " & IIf(chkNotVBK14.Checked = True, "1", "NULL") & "," & _
                                          " @NSET         = @NSET", _
                                       gConString)
            ' Only NSET is a real parameter. A Nothing NSet is sent as an empty string rather than
            ' left unbound.
            myCMD.SelectCommand.Parameters.AddWithValue("@NSET", If(BCCAS.Current.User.NSet, String.Empty))

            myCMD.SelectCommand.CommandTimeout = gCommandTimeout
            myCMD.Fill(DSQ)

            ReadDT = DSQ

            ' Leaves with the filled set. The assignment to Nothing below is reached only after
            ' the Catch.
            Exit Function
        Catch ex As Exception
            MsgError("Ошибка при выполнении процедуры чтения из базы данных загруженных ДТ." & vbNewLine & _
                        ex.Message.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
        ReadDT = Nothing
    End Function

    Private Sub FillGridDT()
        Dim dsDT As DataSet

        dsDT = ReadDT()
        ' When the read fails, the grid keeps its previous rows rather than being emptied.
        If Not dsDT Is Nothing Then
            gridDT.UpdateDataSource(dsDT.Tables(0))
        End If

        ' The PR1_DU condition is applied as a grid filter on the loaded rows, not passed to the
        ' procedure.
        If chkPR1_DU.Checked Then
            gridDT.SetFilter("PR1_DU IS NOT NULL AND PR1_DU = '01'")
        Else
            gridDT.SetFilter("")
        End If

        ' The row count is checked after the filter is set, and the Excel and GTD buttons follow
        ' it.
        If gridDT.RowCount > 0 Then
            btnExcel.Enabled = True
            btnShowGTD.Enabled = True
        Else
            btnExcel.Enabled = False
            btnShowGTD.Enabled = False
        End If

    End Sub

    Private Sub btnPrint_Click(sender As Object, e As System.EventArgs) Handles btnPrint.Click
        If Check() Then
            FillGridDT()
        End If
    End Sub

    ''' <summary>
    ''' Opens up to two modal forms for the current row, one after the other. The PD form opens only
    ''' when SPR_CONFIRM_PD_ID is non-empty, and the VBK form only when SPR_CONFIRM_VBK_PD_VBK_ID is
    ''' non-empty. Each form is disposed after ShowDialog because a closed modal form is not
    ''' disposed by itself.
    ''' </summary>
    Private Sub ShowPD()
        Dim frmObj As System.Windows.Forms.Form

        If Not gridDT.CurrentRow Is Nothing Then
            If gridDT.CurrentRow.Cells("SPR_CONFIRM_PD_ID").FormattedValue.ToString.Length > 0 Then
                frmObj = New FrmPDD(Action.Edit, CInt(gridDT.CurrentRow.Cells("RESIDENT_ID").FormattedValue), CInt(gridDT.CurrentRow.Cells("SPR_CONFIRM_PD_ID").FormattedValue), 0)
                frmObj.ShowDialog()
                frmObj.Dispose()
            End If
            If gridDT.CurrentRow.Cells("SPR_CONFIRM_VBK_PD_VBK_ID").FormattedValue.ToString.Length > 0 Then
                frmObj = New FrmSPR_CONFIRM_VBKD(CInt(gridDT.CurrentRow.Cells("RESIDENT_ID").FormattedValue), CStr(gridDT.CurrentRow.Cells("PS_ID").FormattedValue), CInt(gridDT.CurrentRow.Cells("SPR_CONFIRM_VBK_PD_VBK_ID").FormattedValue))
                frmObj.ShowDialog()
                frmObj.Dispose()
            End If

        End If

    End Sub
    ''' <summary>
    ''' Opens the declaration card for the current row's GTD_ID, which is not always the
    ''' double-clicked row index.
    ''' </summary>
    Private Sub gridDT_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridDT.CellDoubleClick
        Dim frmObj As System.Windows.Forms.Form

        If Not gridDT.CurrentRow Is Nothing Then
            frmObj = New FrmGTD_Info(CStr(gridDT.CurrentRow.Cells("GTD_ID").FormattedValue))
            frmObj.ShowDialog()
            frmObj.Dispose()
        End If
    End Sub

    Private Sub cmbPS_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbPS.KeyDown
        ' Enter on the PS list moves on to the load start date, continuing the keyboard path from
        ' the client list.
        If e.KeyCode = Keys.Enter Then tbD_LOAD_BEG.Focus()
    End Sub

End Class
