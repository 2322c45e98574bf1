' Builds per-row output file names from the file-name template settings and the values in a
' GridDoc row, and wires the form's keyboard navigation, date-field input handling and buttons.
' MakeFileNameUVED walks the template items in order and joins the text of each checked item,
' preferring grid cell values and falling back to template values. Enter in the listed input
' controls moves focus onward instead of being handled by the control. Date text boxes run a
' filter on every text change and a formatting pass when they lose focus, and the calendar buttons
' feed those same boxes. The remaining buttons open the preview, template tuning, help and
' resident-settings dialogs.
Imports BCCAS.Data

Partial Public Class FrmUVED_ALL_VAL
    Inherits System.Windows.Forms.Form

#Region "Поля, используемые в форме"

#End Region

    '''' Создание имен файлов в зависимости от настроек шаблона и реквзитов Резидентов

    Private Function MakeFileNameUVED(ByVal intRowIndex As Integer) As String
        ' Returns the name built from the checked template items for row intRowIndex, passed with
        ' the bank ID and the row's RESIDENT_ID through VK.AddAccountNumber and suffixed with
        ' ".DOC". Pieces are joined with no separator, so any spacing must come from the free-text
        ' items. For example, with INN checked, a blank grid INN, template INN "123" and free text
        ' 1 "_x", str becomes "123_x".
        Dim strResult As String = ""
        Dim intStep As Integer = 0
        Dim str As String = ""
        ' The order of ITEM_NAME sets the order of the pieces in the name, and ITEM_CHEKED at the
        ' same index decides whether an item is used. An item whose name matches no Case adds
        ' nothing.
        For intStep = 0 To UBound(Me.structFileNameUVED_ALL_VAL.ITEM_NAME) - 1
            If (Me.structFileNameUVED_ALL_VAL.ITEM_CHEKED(intStep)) Then
                Select Case Me.structFileNameUVED_ALL_VAL.ITEM_NAME(intStep)
                    Case "Базовый идентификатор Клиента Банка"
                        ' The grid cell wins. A blank cell falls back to the template BASE_NUMBER,
                        ' and if that is also blank nothing is added.
                        If (Me.GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString().Trim.Length = 0) Then
                            If (Me.structFileNameUVED_ALL_VAL.BASE_NUMBER.Trim.Length > 0) Then str = (str & Me.structFileNameUVED_ALL_VAL.BASE_NUMBER.Trim)
                        Else
                            str = (str & Me.GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString().Trim)
                        End If
                    Case "ИНН Клиента Банка"
                        ' Same fallback as the base identifier: the grid INN first, then the
                        ' template INN, otherwise nothing. Neither value is passed through
                        ' GetWriteFileName.
                        If (Me.GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString().Trim.Length = 0) Then
                            If (Me.structFileNameUVED_ALL_VAL.INN.Trim.Length > 0) Then str = (str & Me.structFileNameUVED_ALL_VAL.INN.Trim)
                        Else
                            str = (str & Me.GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString().Trim)
                        End If
                    Case "Текущая дата"
                        ' FORMAT_CURRENT_DATE picks one of eight Common formatters applied to Now.
                        ' A value outside 0–7 adds nothing. Because Now is read at call time, two
                        ' rows processed at different moments can get different names with the
                        ' time-bearing formats 4–7.
                        Select Case Me.structFileNameUVED_ALL_VAL.FORMAT_CURRENT_DATE
                            Case 0
                                str = (str & Common.FormatDateForYYYY_MM_DD(Now))
                            Case 1
                                str = (str & Common.FormatDateForDD_MM_YYYY(Now))
                            Case 2
                                str = (str & Common.FormatDateForYYYYMMDD(Now))
                            Case 3
                                str = (str & Common.FormatDateForDDMMYYYY(Now))
                            Case 4
                                str = (str & Common.FormatDateForYYYY_MM_DD_HH_MM_SS(Now))
                            Case 5
                                str = (str & Common.FormatDateForDD_MM_YYYY_HH_MM_SS(Now))
                            Case 6
                                str = (str & Common.FormatDateForYYYYMMDDHHMMSS(Now))
                            Case 7
                                str = (str & Common.FormatDateForDDMMYYYYHHMMSS(Now))
                        End Select
                    Case "Краткое наименование Клиента Банка"
                        ' Three-level fallback: the grid NAMER_S, then the template NAMER, then
                        ' the grid NAMER. Each of the three goes through Common.GetWriteFileName
                        ' before being appended.
                        If (Me.GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString().Trim.Length = 0) Then
                            If (Me.structFileNameUVED_ALL_VAL.NAMER.Trim.Length > 0) Then
                                str = (str & Common.GetWriteFileName(Me.structFileNameUVED_ALL_VAL.NAMER.Trim))
                            Else
                                str = (str & Common.GetWriteFileName(Me.GridDoc.Rows(intRowIndex).Cells("NAMER").FormattedValue.ToString().Trim))
                            End If
                        Else
                            str = (str & Common.GetWriteFileName(Me.GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString().Trim))
                        End If
                    Case "E-mail Клиента Банка"
                        ' A grid e-mail goes through GetWriteFileName, but the template fallback
                        ' is appended only trimmed, without that call.
                        If (Me.GridDoc.Rows(intRowIndex).Cells("E_MAIL").FormattedValue.ToString().Trim.Length = 0) Then
                            If (Me.structFileNameUVED_ALL_VAL.E_MAIL.Trim.Length > 0) Then str = (str & Me.structFileNameUVED_ALL_VAL.E_MAIL.Trim)
                        Else
                            str = (str & Common.GetWriteFileName(Me.GridDoc.Rows(intRowIndex).Cells("E_MAIL").FormattedValue.ToString().Trim))
                        End If
                    Case "Произвольный текст 1"
                        ' Free-text values are appended exactly as stored, with no trimming and no
                        ' GetWriteFileName call.
                        str = (str & Me.structFileNameUVED_ALL_VAL.FreeText1)
                    Case "Произвольный текст 2"
                        str = (str & Me.structFileNameUVED_ALL_VAL.FreeText2)
                    Case "Произвольный текст 3"
                        str = (str & Me.structFileNameUVED_ALL_VAL.FreeText3)
                    Case "Произвольный текст 4"
                        str = (str & Me.structFileNameUVED_ALL_VAL.FreeText4)
                    Case "Произвольный текст 5"
                        str = (str & Me.structFileNameUVED_ALL_VAL.FreeText5)
                    Case "Произвольный текст 6"
                        str = (str & Me.structFileNameUVED_ALL_VAL.FreeText6)
                    Case "Произвольный текст 7"
                        str = (str & Me.structFileNameUVED_ALL_VAL.FreeText7)
                End Select
            End If
        Next
        ' CInt on the RESIDENT_ID cell value throws if the cell holds DBNull or a non-numeric
        ' value, so every row passed in needs a resident ID.
        strResult = (VK.AddAccountNumber(BCCAS.Current.Bank.ID, CInt(Me.GridDoc.Rows(intRowIndex).Cells("RESIDENT_ID").Value), str) & ".DOC")
        Return strResult
    End Function

#Region "Настройка печатной формы посредством клавиатуры"

    ''' <summary>
    ''' Handles TxtDATE_MAKE. Enter is marked handled so the box does not process it, and focus
    ''' moves to the next tab-stop control, searching nested containers and wrapping at the end.
    ''' </summary>
    Private Sub TxtDATE_Z_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDATE_MAKE.KeyDown

        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    ''' <summary>
    ''' Enter in TxtFIO moves focus forward the same way.
    ''' </summary>
    Private Sub TxtFIO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtFIO.KeyDown

        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    ''' <summary>
    ''' Enter in TxtDOLGNOST moves focus forward the same way.
    ''' </summary>
    Private Sub TxtDOLGNOST_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDOLGNOST.KeyDown

        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    ''' <summary>
    ''' Enter in txtTELEFON moves focus forward the same way.
    ''' </summary>
    Private Sub txtTELEFON_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTELEFON.KeyDown

        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    ''' <summary>
    ''' Enter in the resident combo moves focus forward without being passed on to the combo.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown

        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    ''' <summary>
    ''' Handles txtD_REFER_BEG, the start of the range. Enter moves focus forward.
    ''' </summary>
    Private Sub txtD_DOC_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD_REFER_BEG.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Handles txtD_REFER_END, the end of the range. Enter moves focus forward.
    ''' </summary>
    Private Sub txtD_DOC_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD_REFER_END.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

#End Region

#Region "Ввод дат в форме"

#Region "Обработка событий TextChanged VISIBLE (=true)"
    ''' <summary>
    ''' Each date box pairs two calls: FiltrInputDate runs on every text change, and FormatInputDate
    ''' with True runs when the box loses focus.
    ''' </summary>
    Private Sub txtD_REFER_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD_REFER_BEG.LostFocus
        Common.FormatInputDate(Me.txtD_REFER_BEG, True)
    End Sub

    ''' <summary>
    ''' This also fires when a calendar button assigns new text, so picked dates pass through the
    ''' same filter as typed ones.
    ''' </summary>
    Private Sub txtD_REFER_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD_REFER_BEG.TextChanged
        Common.FiltrInputDate(Me.txtD_REFER_BEG)
    End Sub

    Private Sub txtD_REFER_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD_REFER_END.LostFocus
        Common.FormatInputDate(Me.txtD_REFER_END, True)
    End Sub

    Private Sub txtD_REFER_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD_REFER_END.TextChanged
        Common.FiltrInputDate(Me.txtD_REFER_END)
    End Sub

    Private Sub TxtDATE_MAKE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDATE_MAKE.LostFocus
        Common.FormatInputDate(Me.TxtDATE_MAKE, True)
    End Sub

    Private Sub TxtDATE_MAKE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDATE_MAKE.TextChanged
        Common.FiltrInputDate(Me.TxtDATE_MAKE)
    End Sub
#End Region

#End Region

#Region "ИнтерФейс пользователя"

    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        ' Searches the resident combo against DS_Residents on the "RESIDENT" field.
        ELSANOR.REFRESH.FindInCmb(cmbResidents, True, True, "RESIDENT", DS_Residents)
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Preview()
    End Sub

    Private Sub btnTunerTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerTemplate.Click
        TunerTemplate()
    End Sub

    Private Sub btnTunerHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerHelp.Click
        VK.ViewHelp("TEMPLATE_UVED_ALL_VAL_181I.htm")
    End Sub

    Private Sub btnTunerRekvResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerRekvResident.Click
        ' The dialog receives the form name, the resident and type flags converted to Int16, and
        ' the trimmed report name.
        Dim FORM As New FrmUVED_TunerRekvResident
        FORM.Parent_Form = Me.Name
        FORM.PR_NOTREZ = Convert.ToInt16(PR_NOTREZ)
        FORM.PR_REZ = Convert.ToInt16(PR_REZ)
        FORM.TYPE_B = Convert.ToInt16(TYPE_B)
        FORM.TYPE_F = Convert.ToInt16(TYPE_F)
        FORM.TYPE_I = Convert.ToInt16(TYPE_I)
        FORM.TYPE_P = Convert.ToInt16(TYPE_P)
        FORM.TYPE_U = Convert.ToInt16(TYPE_U)
        FORM.NameReport = NameReport.Trim
        FORM.ShowDialog()
        FORM.Dispose()
        ' Runs only after the modal dialog has closed and been disposed, so the form rereads
        ' resident settings after any edits made there.
        ReadFromIniRekvResident()
    End Sub

    Private Sub btnMonth_DATE_MAKE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_MAKE.Click
        ' The calendar opens on the box's current text. An empty sDate means no date was chosen,
        ' and the existing text is kept.
        Dim dt As FrmMonth = New FrmMonth(Me.TxtDATE_MAKE.Text.Trim, False)
        dt.ShowDialog()
        Me.TxtDATE_MAKE.Text = IIf(dt.sDate.Trim.Length > 0, dt.sDate.Trim, Me.TxtDATE_MAKE.Text)
    End Sub

    Private Sub btnMonth_D_REFER_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_REFER_C.Click
        ' Same calendar flow for the start of the range.
        Dim dt As FrmMonth = New FrmMonth(Me.txtD_REFER_BEG.Text.Trim, False)
        dt.ShowDialog()
        Me.txtD_REFER_BEG.Text = IIf(dt.sDate.Trim.Length > 0, dt.sDate.Trim, Me.txtD_REFER_BEG.Text)
    End Sub

    Private Sub btnMonth_D_REFER_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_REFER_PO.Click
        ' Same calendar flow for the end of the range.
        Dim dt As FrmMonth = New FrmMonth(Me.txtD_REFER_END.Text.Trim, False)
        dt.ShowDialog()
        Me.txtD_REFER_END.Text = IIf(dt.sDate.Trim.Length > 0, dt.sDate.Trim, Me.txtD_REFER_END.Text)
    End Sub

    Private Sub chkboxToFile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxToFile.CheckedChanged
        ' The DOC and PDF choices can be changed only while output to file is checked.
        Me.rbtnDOC.Enabled = Me.chkboxToFile.Checked
        Me.rbtnPDF.Enabled = Me.chkboxToFile.Checked
    End Sub

    Private Sub GridDoc_CurrentCellChanged(sender As Object, e As EventArgs) Handles GridDoc.CurrentCellChanged
        ' IIf evaluates both branches, so the NAMER cell is read even when GridDocCount is 0. The
        ' CurrentRow check is what guards that read. Example: the third row of 10 shows "3 / 10".
        If GridDoc.CurrentRow IsNot Nothing Then
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
            LbNAMER.Text = IIf(GridDocCount = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString)
        End If
    End Sub

#End Region


End Class
