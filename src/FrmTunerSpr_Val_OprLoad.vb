' Edits a group of settings for loading the foreign-currency operations reference data and saves
' them back. On load, a grid is filled through FillParamControl, two date boxes are filled from
' module-level strings, and a checkbox is filled from a stored-procedure query. Save writes the
' grid through SaveParamControl, writes the checkbox through TUNER_DATA_SetValue, and then
' validates and stores the dates. The three fields below are handed to both FillParamControl and
' SaveParamControl, so the grid must be filled before it is saved.
Option Explicit On 

Public Class FrmTunerSpr_Val_OprLoad
    ''' <summary>
    ''' Grid state kept from fill to save: a count, the table style and its column count.
    ''' </summary>
    Dim GridControlCount As Integer = 0
    Dim ts As New DataGridTableStyle
    Dim tsColumnsCount As Integer = 0

    Private Sub FrmTunerSpr_Val_OprLoad_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Audit users can open and view the settings, but they cannot save them.
        If BCCAS.Current.User.IsAUDIT Then
            btnSave.Enabled = False
        End If

        ' The grid page is selected first; disposing the page also removes it from TabTuner, so the
        ' tab strip starts with the grid page.
        TabTuner.SelectedTab = Me.TabControl

        TabNotVisible.Dispose()

        Call DefValueParam()

    End Sub

    Private Sub DefValueParam()

        ' Grid rows come from the settings group LOAD_SPR_VAL_OPR_CHECK.
        Call FillParamControl(GridControl, GridControlCount, ts, tsColumnsCount, "Настройка загрузки СВО (ВО)", "LOAD_SPR_VAL_OPR_CHECK")

        Call FillParamAutoFill()
        Call FillParamOther()

    End Sub

    Private Sub FillParamOther()
        Dim i As Integer
        Dim ds As New DataSet

        Try

            ' The procedure returns rows of P_NAME and P_VALUE for the current bank. If it returns
            ' no table, Tables(0) throws and the Catch shows the error.
            Dim da As New SqlClient.SqlDataAdapter("EXECUTE TUNER_DATA_SELECT_BY_GROUP_NAME  @BANK_ID                =  " & gBANK_ID.ToString & ",  @GROUP_NAME             = 'LOAD_SPR_VAL_OPR_OTHER'", gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(ds)

            For i = 0 To ds.Tables(0).Rows.Count - 1

                ' Only the delete-before-load row is read. Rows with any other P_NAME are ignored.
                Select Case ds.Tables(0).Rows(i)("P_NAME").ToString
                    Case "LOAD_SPR_VAL_OPR_OTHER_DELETE_SPR_BEFOR_LOAD"
                        ' Only the text "1" checks the box. Any other value, including an empty
                        ' one, clears it.
                        If ds.Tables(0).Rows(i)("P_VALUE").ToString = "1" Then chkDelSpr.Checked = True Else chkDelSpr.Checked = False

                End Select

            Next

        Catch ex As Exception
            MsgError("Ошибка при заполнении закладки ""Прочее"".  " & vbNewLine + ex.Message.ToString, Text)
        Finally
            ' Runs whether or not the fill failed.
            gConString.Close()
        End Try
    End Sub

    Private Sub FillParamAutoFill()
        ' These module-level strings are written back only by SaveParamAutoFill.
        tbD_PRED_BANK.Text = sD_PRED_BANK_SPR_VAL_OPR
        tbD_ACCEPT.Text = sD_ACCEPT_SPR_VAL_OPR
    End Sub


    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' The grid and the checkbox are saved before the dates are validated. A date error
        ' therefore stops only the date save and the success message.
        Call SaveParamControl(GridControlCount, GridControl, ts, tsColumnsCount)
        Call SaveParamOther()
        If SaveParamAutoFill() Then
            MsgBox("Настройки сохранены.", MsgBoxStyle.Information, Text)
        End If

    End Sub

    Private Sub SaveParamOther()
        If chkDelSpr.Checked Then
            TUNER_DATA_SetValue("LOAD_SPR_VAL_OPR_OTHER_DELETE_SPR_BEFOR_LOAD", "1")
        Else
            TUNER_DATA_SetValue("LOAD_SPR_VAL_OPR_OTHER_DELETE_SPR_BEFOR_LOAD", "0")
        End If
    End Sub

    Private Function SaveParamAutoFill() As Boolean
        SaveParamAutoFill = False

        ' An empty submission date is allowed and skips the check against the current date.
        If tbD_PRED_BANK.Text.Trim.Length > 0 Then
            If CompareDateGTNow(tbD_PRED_BANK.Text.Trim) = False Then
                Beep()
                MsgBox("Дата представления справки в Банк" & vbCrLf & "превышает текущую системную дату.", MsgBoxStyle.Exclamation, Text)
                tbD_PRED_BANK.Focus()
                Exit Function
            End If
        End If

        ' Stored before the acceptance date is checked, so a rejection below still keeps this
        ' value.
        sD_PRED_BANK_SPR_VAL_OPR = tbD_PRED_BANK.Text.Trim

        ' An acceptance date needs a submission date. It must not be later than gBaseDate or
        ' earlier than the submission date. For example, submission 10.03.2020 with acceptance
        ' 05.03.2020 is rejected.
        If Len(tbD_ACCEPT.Text.Trim) > 0 Then
            If tbD_PRED_BANK.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Дата принятия справки заполняется в том случае, если заполнена Дата представления справки в Банк.", MsgBoxStyle.Exclamation, Text)
                tbD_PRED_BANK.Focus()
                Exit Function
            ElseIf (FormatDateForEqual(tbD_ACCEPT.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy"))) Then
                Beep()
                MsgBox("Дата принятия Банком Справки о валютных операциях превышает текущую дату.", MsgBoxStyle.Exclamation, Text)
                tbD_ACCEPT.Focus()
                Exit Function
            ElseIf (FormatDateForEqual(tbD_ACCEPT.Text.Trim) < FormatDateForEqual(IIf(tbD_PRED_BANK.Text.Trim.Length = 0, tbD_PRED.Text.Trim, tbD_PRED_BANK.Text.Trim))) Then
                Beep()
                MsgBox(IIf(tbD_PRED_BANK.Text.Trim.Length = 0, "Дата Справки о валютных операциях", "Дата представления Справки о валютных операциях в Банк") & " превышает дату принятия Банком Справки о валютных операциях.", MsgBoxStyle.Exclamation, Text)
                tbD_ACCEPT.Focus()
                Exit Function
            End If
        End If

        sD_ACCEPT_SPR_VAL_OPR = tbD_ACCEPT.Text.Trim
        SaveParamAutoFill = True

    End Function

    Private Sub GridControl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControl.Click
        Dim p As Point
        Dim gridHTI As DataGrid.HitTestInfo

        p = GridControl.PointToClient(Control.MousePosition)
        ' HitTest gives a row of -1 for the header and for empty space, and those clicks are
        ' skipped.
        gridHTI = GridControl.HitTest(p)

        'Определям что клик на записи
        'строка  = gridHTI.Row
        'колонка = gridHTI.Column            

        If gridHTI.Row >= 0 Then

            ' Columns 0 and 1 act as checkboxes that toggle on click.
            If gridHTI.Column = 0 Then
                GridControl.Item(gridHTI.Row, 0) = Not CType(GridControl.Item(gridHTI.Row, 0), Boolean)
            End If


            If gridHTI.Column = 1 Then
                GridControl.Item(gridHTI.Row, 1) = Not CType(GridControl.Item(gridHTI.Row, 1), Boolean)
            End If

            ' Column 1 cannot stay True while column 0 is False. For example, clicking column 1
            ' when column 0 is False flips it to True, and this line resets it to False.
            If GridControl.Item(gridHTI.Row, 0) = False Then
                GridControl.Item(gridHTI.Row, 1) = False
            End If

        End If
    End Sub

    Private Sub GridControl_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControl.CurrentCellChanged
        If GridControl.CurrentRowIndex >= 0 Then
            ' Highlights the whole current row when the cell changes.
            GridControl.Select(GridControl.CurrentRowIndex)
        End If
    End Sub

    Private Sub GridControl_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GridControl.Paint
        If GridControl.CurrentRowIndex >= 0 Then
            ' Reselects the row on every repaint so the highlight stays.
            GridControl.Select(GridControl.CurrentRowIndex)
        End If
    End Sub


    Private Sub tbD_PRED_BANK_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_PRED_BANK.TextChanged

        ' Filters typed input as a date.
        FiltrInputDate(tbD_PRED_BANK)

    End Sub

    Private Sub tbD_PRED_BANK_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_PRED_BANK.LostFocus

        ' Formats the date when the box loses focus.
        FormatInputDate(tbD_PRED_BANK, True)

    End Sub

    Private Sub tbD_ACCEPT_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT.GotFocus
        ' Puts the caret in the box without selecting its text.
        tbD_ACCEPT.SelectionLength = 0
    End Sub

    Private Sub tbD_ACCEPT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbD_ACCEPT.KeyPress
        ' Enter is marked as handled so that the box does not process it.
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub tbD_ACCEPT_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT.LostFocus
        FormatInputDate(tbD_ACCEPT, True)
    End Sub

    Private Sub tbD_ACCEPT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT.TextChanged
        FiltrInputDate(tbD_ACCEPT)
    End Sub
End Class
