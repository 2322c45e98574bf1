' Builds output file names for notification documents from the rows of GridDoc and wires the
' form's input controls. MakeFileNameUVED walks the ordered, checkable list of name parts held in
' structFileNameUVED_ENDPS. For each checked part it appends a value from the row, falling back to
' catalogue settings when the row value is blank, then lets AddAccountNumber finish the name. The
' remaining handlers move focus on Enter, pair a per-edit filter with a format-on-leave step for
' each date box, and fill dates from the FrmMonth picker. Other buttons open the template tuner,
' help, resident search and the resident-requisites tuner.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports BCCAS.Data
Imports System.Runtime.InteropServices
Imports System.ComponentModel.Container
Imports System.Resources
Imports System.Data.OleDb

Partial Public Class FrmUVED_ENDPS
    Inherits System.Windows.Forms.Form

#Region " Windows | Form "

#End Region

#Region " Процедуры | обработчики Форм "

    ''' <summary>
    ''' Returns a file name for the grid row at intRowIndex; the row must exist, since every part
    ''' reads its cells directly.
    ''' </summary>
    Private Function MakeFileNameUVED(ByVal intRowIndex As Integer) As String
        MakeFileNameUVED = "" : Dim ind As Integer = 0
        Dim FileName As String = ""

        Dim Nom_Doc As String = ""

        ' Parts are appended in array order with nothing between them, so any separator must come
        ' from a free-text part. ITEM_CHEKED is read at the same index as ITEM_NAME and must be at
        ' least as long.
        For ind = 0 To UBound(structFileNameUVED_ENDPS.ITEM_NAME) - 1
            If structFileNameUVED_ENDPS.ITEM_CHEKED(ind) Then
                Select Case structFileNameUVED_ENDPS.ITEM_NAME(ind)
                    Case "Номер УК"
                        ' The trimmed N_PS text must be at least 22 characters, or Substring
                        ' throws ArgumentOutOfRangeException.
                        Nom_Doc = Me.GridDoc.Rows(intRowIndex).Cells("N_PS").FormattedValue.ToString.Trim
                        ' Keeps characters 0-7, 9-12, 14-17, 19 and 21 and replaces characters 8,
                        ' 13, 18 and 20 with "_", "_", "_" and a space; anything after index 21 is
                        ' dropped. For example, "AAAAAAAA/BBBB/CCCC/D/E" becomes
                        ' "AAAAAAAA_BBBB_CCCC_D E".
                        Nom_Doc = Nom_Doc.Substring(0, 8) & "_" & _
                                  Nom_Doc.Substring(9, 4) & "_" & _
                                  Nom_Doc.Substring(14, 4) & "_" & _
                                  Nom_Doc.Substring(19, 1) & " " & _
                                  Nom_Doc.Substring(21, 1)
                        FileName = FileName & Nom_Doc
                    Case "Базовый идентификатор Клиента Банка"
                        ' The row's TELEX value wins; when it is blank the catalogue BASE_NUMBER
                        ' is used; when both are blank this part adds nothing. Neither value goes
                        ' through GetWriteFileName.
                        If Me.GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString.Trim.Length = 0 Then      'взять из реестра
                            If structFileNameUVED_ENDPS.BASE_NUMBER.Trim.Length > 0 Then
                                FileName = FileName & structFileNameUVED_ENDPS.BASE_NUMBER.Trim                                   'из каталога расчетов
                            End If
                        Else
                            FileName = FileName & Me.GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString.Trim        'взять из реестра
                        End If
                    Case "ИНН Клиента Банка"
                        ' Same precedence as the identifier part: the row INN first, then the
                        ' catalogue INN, else nothing.
                        If Me.GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString.Trim.Length = 0 Then      'взять из реестра
                            If structFileNameUVED_ENDPS.INN.Trim.Length > 0 Then
                                FileName = FileName & structFileNameUVED_ENDPS.INN.Trim                                   'из каталога расчетов
                            End If
                        Else
                            FileName = FileName & Me.GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString.Trim        'взять из реестра
                        End If
                    Case "Текущая дата"
                        ' Values 0 to 7 select one of the date formatters; any other value adds
                        ' nothing. Now is read separately for each row, so names built in one run
                        ' can carry different times in the formats with seconds.
                        Select Case structFileNameUVED_ENDPS.FORMAT_CURRENT_DATE
                            Case 0 : FileName = FileName & FormatDateForYYYY_MM_DD(Now)
                            Case 1 : FileName = FileName & FormatDateForDD_MM_YYYY(Now)
                            Case 2 : FileName = FileName & FormatDateForYYYYMMDD(Now)
                            Case 3 : FileName = FileName & FormatDateForDDMMYYYY(Now)
                            Case 4 : FileName = FileName & FormatDateForYYYY_MM_DD_HH_MM_SS(Now)
                            Case 5 : FileName = FileName & FormatDateForDD_MM_YYYY_HH_MM_SS(Now)
                            Case 6 : FileName = FileName & FormatDateForYYYYMMDDHHMMSS(Now)
                            Case 7 : FileName = FileName & FormatDateForDDMMYYYYHHMMSS(Now)
                        End Select
                    Case "Краткое наименование Клиента Банка"
                        ' Uses a three-step fallback: row NAMER_S, then catalogue NAMER, then the
                        ' row's NAMER column. This part is always appended, even if empty, and
                        ' always passes through GetWriteFileName.
                        If Me.GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString.Trim.Length = 0 Then   'взять из реестра
                            If structFileNameUVED_ENDPS.NAMER.Trim.Length > 0 Then
                                FileName = FileName & GetWriteFileName(structFileNameUVED_ENDPS.NAMER.Trim)                             'из каталога расчетов
                            Else
                                FileName = FileName & GetWriteFileName(Me.GridDoc.Rows(intRowIndex).Cells("NAMER").FormattedValue.ToString.Trim)     'из карточки резидента
                            End If
                        Else
                            FileName = FileName & GetWriteFileName(Me.GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString.Trim)   'взять из реестра
                        End If
                    Case "E-mail Клиента Банка"
                        ' Only the row's E_MAIL value is passed through GetWriteFileName; the
                        ' catalogue fallback is appended exactly as stored.
                        If Me.GridDoc.Rows(intRowIndex).Cells("E_MAIL").FormattedValue.ToString.Trim.Length = 0 Then      'взять из реестра E_MAIL
                            If structFileNameUVED_ENDPS.E_MAIL.Trim.Length > 0 Then
                                FileName = FileName & structFileNameUVED_ENDPS.E_MAIL.Trim                                   'из каталога расчетов
                            End If
                        Else
                            FileName = FileName & GetWriteFileName(Me.GridDoc.Rows(intRowIndex).Cells("E_MAIL").FormattedValue.ToString.Trim)        'взять из реестра
                        End If
                    ' Free-text parts are appended untrimmed and without fallback.
                    Case "Произвольный текст 1" : FileName = FileName & structFileNameUVED_ENDPS.FreeText1
                    Case "Произвольный текст 2" : FileName = FileName & structFileNameUVED_ENDPS.FreeText2
                    Case "Произвольный текст 3" : FileName = FileName & structFileNameUVED_ENDPS.FreeText3
                    Case "Произвольный текст 4" : FileName = FileName & structFileNameUVED_ENDPS.FreeText4
                    Case "Произвольный текст 5" : FileName = FileName & structFileNameUVED_ENDPS.FreeText5
                    Case "Произвольный текст 6" : FileName = FileName & structFileNameUVED_ENDPS.FreeText6
                    Case "Произвольный текст 7" : FileName = FileName & structFileNameUVED_ENDPS.FreeText7
                End Select
            End If
        Next ind

        'добавить бух счет
        MakeFileNameUVED = AddAccountNumber(BCCAS.Current.Bank.ID, Me.GridDoc.Rows(intRowIndex).Cells("RESIDENT_ID").Value, FileName) & ".DOC"

        ' The name goes to AddAccountNumber with the current bank ID and the row's RESIDENT_ID,
        ' and ".DOC" is appended. With no parts checked, the name passed in is empty.
        Return MakeFileNameUVED
    End Function

    ''' <summary>
    ''' Despite its name, this handler is bound by its Handles clause to TxtDATE_MAKE. Setting
    ''' Handled stops the default Enter processing. SelectNextControl then moves forward through
    ''' tab-stop controls, including nested ones, wrapping at the end.
    ''' </summary>
    Private Sub TxtDATE_Z_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDATE_MAKE.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True : Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub TxtFIO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtFIO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True : Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub TxtDOLGNOST_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDOLGNOST.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True : Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtTELEFON_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTELEFON.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True : Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True : Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Bound to txtD_END_BEG by its Handles clause, whatever the method name says.
    ''' </summary>
    Private Sub txtD_DOC_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD_END_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True : Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Each date box pairs FiltrInputDate on every text change with FormatInputDate when focus
    ''' leaves.
    ''' </summary>
    Private Sub txtD_END_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD_END_BEG.LostFocus
        FormatInputDate(txtD_END_BEG, True)
    End Sub

    Private Sub txtD_END_BEG_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD_END_BEG.TextChanged
        FiltrInputDate(txtD_END_BEG)
    End Sub

    Private Sub TxtDATE_MAKE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDATE_MAKE.LostFocus
        FormatInputDate(TxtDATE_MAKE, True)
    End Sub

    Private Sub TxtDATE_MAKE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDATE_MAKE.TextChanged
        FiltrInputDate(TxtDATE_MAKE)
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        ELSANOR.REFRESH.FindInCmb(cmbResidents, True, True, "RESIDENT", DS_Residents)
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Preview()
    End Sub

    Private Sub btnTunerTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerTemplate.Click
        TunerTemplate()
    End Sub

    Private Sub btnTunerHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerHelp.Click
        ViewHelp("TEMPLATE_UVED_ENDPS_181I.htm")
    End Sub

    Private Sub cmbKodContract_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKodContract.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True : Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtD_END_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD_END_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True : Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter here skips tab order and jumps straight to txtD_CALC, whose own handler then jumps to
    ''' TxtFIO; reordering controls will not change this chain.
    ''' </summary>
    Private Sub CmbStatusUved_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbStatusUved.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True : Me.txtD_CALC.Focus()
        End If
    End Sub

    Private Sub txtD_END_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD_END_END.LostFocus
        FormatInputDate(txtD_END_END, True)
    End Sub

    Private Sub txtD_END_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD_END_END.TextChanged
        FiltrInputDate(txtD_END_END)
    End Sub

    ''' <summary>
    ''' The dialog receives the form's resident and type flags as Int16 and the report name.
    ''' ShowDialog blocks until it closes, and ReadFromIniRekvResident then rereads the requisites
    ''' settings. The reread happens however the dialog was closed, so changes saved there take
    ''' effect at once.
    ''' </summary>
    Private Sub btnTunerRekvResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerRekvResident.Click
        Dim FrmTunerRekv As New FrmUVED_TunerRekvResident
        With FrmTunerRekv
            .Parent_Form = Me.Name
            .PR_NOTREZ = Convert.ToInt16(PR_NOTREZ)
            .PR_REZ = Convert.ToInt16(PR_REZ)
            .TYPE_B = Convert.ToInt16(TYPE_B)
            .TYPE_F = Convert.ToInt16(TYPE_F)
            .TYPE_I = Convert.ToInt16(TYPE_I)
            .TYPE_P = Convert.ToInt16(TYPE_P)
            .TYPE_U = Convert.ToInt16(TYPE_U)

            .NameReport = Me.NameReport.Trim

            .ShowDialog()
        End With
        ReadFromIniRekvResident()
    End Sub

    Private Sub txtD_CALC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD_CALC.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True : Me.TxtFIO.Focus()
        End If
    End Sub

    Private Sub txtD_CALC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD_CALC.LostFocus
        FormatInputDate(txtD_CALC, True)
    End Sub

    Private Sub txtD_CALC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD_CALC.TextChanged
        FiltrInputDate(txtD_CALC)
    End Sub

    ''' <summary>
    ''' The picker opens on the current text. After it closes, a blank sDate leaves the box
    ''' unchanged. A new value raises TextChanged, which runs the filter for that box.
    ''' </summary>
    Private Sub btnMonth_D_END_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_END_C.Click
        Dim FrmMonthNew As FrmMonth
        Dim s_Date As String = Me.txtD_END_BEG.Text.Trim : FrmMonthNew = New FrmMonth(s_Date, False)
        FrmMonthNew.ShowDialog()
        Me.txtD_END_BEG.Text = IIf(FrmMonthNew.sDate.Trim.Length > 0, FrmMonthNew.sDate.Trim, Me.txtD_END_BEG.Text)
    End Sub

    Private Sub btnMonth_D_END_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_END_PO.Click
        Dim FrmMonthNew As FrmMonth
        Dim s_Date As String = Me.txtD_END_END.Text.Trim : FrmMonthNew = New FrmMonth(s_Date, False)
        FrmMonthNew.ShowDialog()
        Me.txtD_END_END.Text = IIf(FrmMonthNew.sDate.Trim.Length > 0, FrmMonthNew.sDate.Trim, Me.txtD_END_END.Text)
    End Sub

    Private Sub btnMonth_DATE_MAKE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_MAKE.Click
        Dim FrmMonthNew As FrmMonth
        Dim s_Date As String = Me.TxtDATE_MAKE.Text.Trim : FrmMonthNew = New FrmMonth(s_Date, False)
        FrmMonthNew.ShowDialog()
        Me.TxtDATE_MAKE.Text = IIf(FrmMonthNew.sDate.Trim.Length > 0, FrmMonthNew.sDate.Trim, Me.TxtDATE_MAKE.Text)
    End Sub

    ''' <summary>
    ''' The DOC and PDF choices are usable only while output to file is checked; unchecking leaves
    ''' their selection as it was.
    ''' </summary>
    Private Sub chkboxToFile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxToFile.CheckedChanged
        Me.rbtnDOC.Enabled = Me.chkboxToFile.Checked : Me.rbtnPDF.Enabled = Me.chkboxToFile.Checked
    End Sub

    Private Sub GridDoc_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        ' There may be no current row, for example while the grid is empty or being rebound; the
        ' labels are then left as they were.
        If Me.GridDoc.CurrentRow Is Nothing Then Exit Sub

        ' The counter is 1-based over the total, so the third row of 10 shows "3 / 10". IIf
        ' evaluates both branches, so the row index and the NAMER cell are read even when
        ' GridDocCount is 0.
        LbCount.Text = IIf(GridDocCount = 0, "0", (Me.GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
        LbNAMER.Text = IIf(GridDocCount = 0, "", Me.GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString)
    End Sub

#End Region

End Class
