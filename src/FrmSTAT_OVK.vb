''' <summary>
''' Collects a start and end date for a report titled "Статистика работы ОВК" and hands them to
''' FrmReportViewer.Print_STAT_OVK, either shown in a viewer window or sent to the printer. Date
''' boxes are filtered as typed and formatted on leaving, and Check must pass before the shared
''' dates are set. Shared fields carry the chosen range and date mode out of the form instance.
''' </summary>
Public Class FrmSTAT_OVK


    ''' <summary>
    ''' Range handed to reporting code; set only after Check passes, so they keep the previous
    ''' print's values until then.
    ''' </summary>
    Public Shared DBEG, DEND As Date
    ''' <summary>
    ''' Date mode flag: 1 after rbtnD_ENTER changes, 0 after rbtnD_DOC changes; starts at 1 before
    ''' either radio fires.
    ''' </summary>
    Public Shared BY_DATE_ENTER As Integer = 1

    Private Sub FrmSTAT_OVK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both boxes default to the same base date, giving a one-day range that passes Check
        ' unchanged.
        tbBEG.Text = Format(Common.gBaseDate, "dd.MM.yyyy")
        tbEND.Text = Format(Common.gBaseDate, "dd.MM.yyyy")
        SetLabelsBold(Me)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Validation failure leaves DBEG, DEND and any open viewer untouched.
        If Not Check() Then Exit Sub

        ' Dates are assigned before either print call so the report code sees the current range.
        DBEG = FormatDateForCrystalReports(tbBEG.Text.Trim)
        DEND = FormatDateForCrystalReports(tbEND.Text.Trim)

        ' The window branch opens the viewer first and then passes 0 as the first argument; the
        ' printer branch passes 1 and opens no window.
        If RadioBtnPrintWindow.Checked = True Then
            Dim rpt As FrmReportViewer = New FrmReportViewer()
            rpt.Text = "Статистика работы ОВК"
            rpt.Show()
            FrmReportViewer.Print_STAT_OVK(0, "", "", 1)
        End If

        If RadioBtnPrintPrinter.Checked = True Then
            FrmReportViewer.Print_STAT_OVK(1, "", "", 1)
        End If
    End Sub

    Private Function Check() As Boolean
        ' Defaults to True, so the function succeeds unless one of the early returns below fires.
        Check = True

        If Len(tbBEG.Text.Trim) = 0 Then
            Beep()
            MsgBox("Укажите дату начала диапазона.", MsgBoxStyle.Exclamation, Me.Text)
            tbBEG.Focus()
            Return False
        End If

        If Len(tbEND.Text.Trim) = 0 Then
            Beep()
            MsgBox("Укажите дату окончания диапазона.", MsgBoxStyle.Exclamation, Me.Text)
            tbEND.Focus()
            Return False
        End If

        If Len(tbBEG.Text.Trim) <> 0 And Len(tbEND.Text.Trim) <> 0 Then
            ' Compares values from FormatDateForEqual, not the raw text, so the ordering test
            ' depends on that helper's output form.
            If FormatDateForEqual(tbBEG.Text) > FormatDateForEqual(tbEND.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbBEG.Focus()
                Return False
            End If
        End If

        ' Same test as above, except that on failure it focuses tbEND instead of tbBEG.
        If Len(tbBEG.Text.Trim) <> 0 And Len(tbEND.Text.Trim) <> 0 Then
            If FormatDateForEqual(tbBEG.Text) > FormatDateForEqual(tbEND.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbEND.Focus()
                Return False
            End If
        End If

    End Function

    ''' <summary>
    ''' Runs on every text change, including text set by code in Load and by the month picker.
    ''' </summary>
    Private Sub tbBEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBEG.TextChanged
        FiltrInputDate(tbBEG)
    End Sub

    Private Sub tbBEG_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBEG.LostFocus
        FormatInputDate(tbBEG)
    End Sub

    Private Sub tbEND_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbEND.TextChanged
        FiltrInputDate(tbEND)
    End Sub

    Private Sub tbEND_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbEND.LostFocus
        FormatInputDate(tbEND)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub FrmSTAT_OVK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the carriage-return key press as handled so it is not processed further.
        If e.KeyChar = vbCr Then
            e.Handled = True
            Exit Sub
        End If
    End Sub

    Private Sub tbBEG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbBEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Enter in the end box sends focus back to the start box rather than moving on in tab order.
    ''' </summary>
    Private Sub tbEND_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbEND.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbBEG.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub RadioBtnPrintWindow_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnPrintWindow.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbBEG.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub RadioBtnPrintPrinter_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnPrintPrinter.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbBEG.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Sets the flag without reading Checked, so it also runs when this radio is being cleared.
    ''' </summary>
    Private Sub rbtnD_ENTER_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnD_ENTER.CheckedChanged
        BY_DATE_ENTER = 1
    End Sub

    Private Sub rbtnD_DOC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnD_DOC.CheckedChanged
        BY_DATE_ENTER = 0
    End Sub

    Private Sub btnMonth_BEG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_BEG.Click
        Dim frm As New FrmMonth(tbBEG.Text.Trim, False)
        frm.ShowDialog()
        ' Keeps the existing text when the picker's sDate is blank or whitespace; IIf evaluates
        ' both branches before choosing.
        tbBEG.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbBEG.Text)
    End Sub

    Private Sub btnMonth_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_END.Click
        Dim frm As New FrmMonth(tbEND.Text.Trim, False)
        frm.ShowDialog()
        tbEND.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbEND.Text)
    End Sub
End Class
