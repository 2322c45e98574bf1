' Lets a user view and save settings for automatic filling of loaded PS data: a checkbox flag and
' two default dates. On load, the dates come from IMPORT_EXPORT_DATA. The flag comes from the
' tuner rows of group LOAD_PS_AUTO_FILL, read for the configured bank. SaveParamAutoFill validates
' both dates, writes the flag back through VK.TUNER_DATA_SetValue, and stores the trimmed dates in
' IMPORT_EXPORT_DATA for later use. Grid handlers keep the whole current row selected and tie a
' row's second checkbox column to its first.
Imports System
Imports PIR.Tuner
Imports BCCAS.Controls
Imports System.Data.SqlClient

Public Class FrmTunerPSLoad

    Dim GridControlCount As Integer = 0
    Dim ts As DataGridTableStyle = New DataGridTableStyle()
    Dim tsColumnsCount As Integer = 0


    ''' <summary>
    ''' Audit users can open and view the form, but btnSave is disabled so they cannot save.
    ''' </summary>
    Private Sub FrmTunerPSLoad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If BCCAS.Current.User.IsAUDIT Then
            btnSave.Enabled = False
        End If

        ' Disposing these two pages leaves TabAutoFill as the only tab; it is selected first
        ' (under Mono a page selected after the selected one is disposed stays hidden).
        TabTuner.SelectedTab = TabAutoFill
        TabNotVisible.Dispose()    'чтобы заголовки основных вкладок отобразились
        TabControl.Dispose()       'как бы в 2 строки
        DefValueParam()
        Common.SetLabelsBold(Me)
    End Sub

    Private Sub DefValueParam()
        FillParamAutoFill()
    End Sub

    Private Sub FillParamAutoFill()
        tbD_PRED_BANK.Text = IMPORT_EXPORT_DATA.sD_PRED_BANK_PS
        tbD_OFORM_PEREOFORM.Text = IMPORT_EXPORT_DATA.sD_OFORM_PEREOFORM_PS

        ' A blank stored date falls back to Common.gBaseDate, written as two-digit day, two-digit
        ' month and four-digit year separated by dots.
        If tbD_PRED_BANK.Text.Trim.Length = 0 Then tbD_PRED_BANK.Text = Format(Common.gBaseDate, "dd.MM.yyyy")
        If tbD_OFORM_PEREOFORM.Text.Trim.Length = 0 Then tbD_OFORM_PEREOFORM.Text = Format(Common.gBaseDate, "dd.MM.yyyy")


        Dim m_DataSet As DataSet = New DataSet
        Dim m_SQLCount As Integer
        Dim m_PParameter As Object
        Dim m_Count As Integer


        Try

            Dim adapter As New SqlDataAdapter("EXECUTE TUNER_DATA_SELECT_BY_GROUP_NAME  @BANK_ID                =  " & Common.gBANK_ID.ToString & ",  @GROUP_NAME             = 'LOAD_PS_AUTO_FILL'", Common.gConString)
            adapter.SelectCommand.CommandTimeout = Common.gCommandTimeout
            adapter.Fill(m_DataSet)

            m_SQLCount = m_DataSet.Tables(0).Rows.Count

            ' Only the row named LOAD_PS_AUTO_FILL_N_PS is used and other rows are ignored. If
            ' that name appears twice, the last row wins. If it is absent, the checkbox keeps its
            ' designer state.
            For m_Count = 0 To m_SQLCount - 1
                'поддержка обратной совместимости
                m_PParameter = m_DataSet.Tables(0).Rows(m_Count).Item("P_NAME").ToString

                If m_PParameter = "LOAD_PS_AUTO_FILL_N_PS" Then
                    ' The "1" written by SaveParamAutoFill reads back as checked and "0" as
                    ' unchecked. A non-numeric value throws, which lands in the Catch and shows
                    ' the error message.
                    If Convert.ToInt16(m_DataSet.Tables(0).Rows(m_Count).Item("P_VALUE")) > 0 Then
                        chkN_PS.Checked = True
                    Else
                        chkN_PS.Checked = False
                    End If
                End If

            Next


        Catch Exc As Exception
            Common.MsgError("Ошибка при заполнении списка логических проверок." & Chr(13) & Chr(10) & Exc.Message.ToString, Me.Text)
        Finally
            ' The connection is closed whether the fill succeeded or threw.
            Common.gConString.Close()
        End Try


    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        SaveParamAutoFill()

    End Sub

    ''' <summary>
    ''' Checks run in order and each failure returns before anything is written. tbD_PRED_BANK may
    ''' be left blank, but if filled it must not fail CompareDateGTNow. tbD_OFORM_PEREOFORM is
    ''' required and must pass the same check.
    ''' </summary>
    Private Sub SaveParamAutoFill()
        If tbD_PRED_BANK.Text.Trim.Length > 0 Then
            If Common.CompareDateGTNow(tbD_PRED_BANK.Text.Trim) = False Then
                Beep()
                MsgBox("Дата представления документов для постановки на учёт (принятия на обслуживание) " & Chr(13) & Chr(10) & "превышает текущую системную дату.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_PRED_BANK.Focus()
                Exit Sub
            End If
        End If


        If tbD_OFORM_PEREOFORM.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Дата постановки на учёт, внесения изменений в УК.", MsgBoxStyle.Exclamation, Me.Text)
            tbD_OFORM_PEREOFORM.Focus()
            Exit Sub
        Else
            If Common.CompareDateGTNow(tbD_OFORM_PEREOFORM.Text.Trim) = False Then
                Beep()
                MsgBox("Дата постановки на учёт, внесения изменений в УК" + Chr(13) + Chr(10) + "превышает текущую системную дату.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_OFORM_PEREOFORM.Focus()
                Exit Sub
            End If
        End If


        ' The flag is written to the tuner store before the dates are copied into
        ' IMPORT_EXPORT_DATA.
        If chkN_PS.Checked Then
            VK.TUNER_DATA_SetValue("LOAD_PS_AUTO_FILL_N_PS", "1")
        Else
            VK.TUNER_DATA_SetValue("LOAD_PS_AUTO_FILL_N_PS", "0")
        End If

        IMPORT_EXPORT_DATA.sD_OFORM_PEREOFORM_PS = tbD_OFORM_PEREOFORM.Text.Trim
        IMPORT_EXPORT_DATA.sD_PRED_BANK_PS = tbD_PRED_BANK.Text.Trim

        MsgBox("Настройки сохранены.", MsgBoxStyle.Information, Me.Text)

    End Sub

    ''' <summary>
    ''' Clicking column 0 or 1 toggles that boolean cell. Clearing column 0 then forces column 1 to
    ''' False. For example, a row of (True, True) clicked in column 0 becomes (False, False). A
    ''' click on column 1 while column 0 is False toggles it to True and immediately resets it, so
    ''' it stays False.
    ''' </summary>
    Private Sub GridControl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControl.Click
        Dim pt As Point = Me.GridControl.PointToClient(MousePosition)
        Dim hti As DataGrid.HitTestInfo = Me.GridControl.HitTest(pt)

        If hti.Row >= 0 Then

            If hti.Column = 0 Then
                GridControl(hti.Row, 0) = Not CType(GridControl(hti.Row, 0), Boolean)
            End If

            If hti.Column = 1 Then
                GridControl(hti.Row, 1) = Not CType(GridControl(hti.Row, 1), Boolean)
            End If

            If GridControl(hti.Row, 0) = False Then
                GridControl(hti.Row, 1) = False
            End If
        End If
    End Sub

    Private Sub GridControl_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControl.CurrentCellChanged
        If GridControl.CurrentRowIndex >= 0 Then
            GridControl.Select(GridControl.CurrentRowIndex)
        End If
    End Sub

    ''' <summary>
    ''' Re-selecting on every repaint keeps the current row highlighted even after the grid redraws.
    ''' </summary>
    Private Sub GridControl_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GridControl.Paint
        If GridControl.CurrentRowIndex >= 0 Then
            GridControl.Select(GridControl.CurrentRowIndex)
        End If
    End Sub


    ''' <summary>
    ''' Every edit of a date box runs through Common.FiltrInputDate, and leaving the box runs
    ''' Common.FormatInputDate. Both happen before SaveParamAutoFill reads the text.
    ''' </summary>
    Private Sub tbD_PRED_BANK_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_PRED_BANK.TextChanged
        Common.FiltrInputDate(tbD_PRED_BANK)
    End Sub

    Private Sub tbD_PRED_BANK_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_PRED_BANK.LostFocus
        Common.FormatInputDate(tbD_PRED_BANK, True)
    End Sub

    Private Sub tbD_OFORM_PEREOFORM_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_OFORM_PEREOFORM.TextChanged
        Common.FiltrInputDate(tbD_OFORM_PEREOFORM)
    End Sub

    Private Sub tbD_OFORM_PEREOFORM_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_OFORM_PEREOFORM.LostFocus
        Common.FormatInputDate(tbD_OFORM_PEREOFORM, True)
    End Sub


End Class
