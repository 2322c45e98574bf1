' Settings form for one reference-data load. On opening it removes a spare tab, lets TunerLoad
' fill the check grid from the group LOAD_SPR_RUB_CHECK, copies the shared date
' sD_PRED_BANK_SPR_RUB into its box and reads the delete-before-load flag from the database.
' Saving writes back in the same order: grid through TunerLoad, then the flag, then the date.
Option Explicit On

Public Class FrmTunerSpr_RubLoad
    ''' <summary>
    ''' These three fields are filled by TunerLoad.FillParamControl and handed back to
    ''' SaveParamControl, so saving depends on the state the load left here.
    ''' </summary>
    Private GridControlCount As Integer = 0
    Dim ts As New DataGridTableStyle
    Dim tsColumnsCount As Integer = 0

    Private Sub FrmTunerSpr_RubLoad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Audit users can view the settings but cannot save them.
        If BCCAS.Current.User.IsAUDIT Then
            btnSave.Enabled = False
        End If
        TabTuner.SelectedTab = TabControl
        TabNotVisible.Dispose()

        DefValueParam()
    End Sub

    Private Sub DefValueParam()
        ' The grid holds the check parameters of the group LOAD_SPR_RUB_CHECK.
        TunerLoad.FillParamControl(GridControl, GridControlCount, ts, tsColumnsCount, "Настройка загрузки СПВРФ (ПВРФ)", "LOAD_SPR_RUB_CHECK")
        FillParamAutoFill()
        FillParamOther()
    End Sub

    Private Sub FillParamOther()
        Dim i As Integer
        Dim ds As New DataSet

        Try
            ' The bank id is bound as a parameter. The group name is fixed in the command text.
            Dim Sel As New SqlClient.SqlDataAdapter("EXECUTE TUNER_DATA_SELECT_BY_GROUP_NAME " & _
                " @BANK_ID                =  @BANK_ID" & _
                ",  @GROUP_NAME             = 'LOAD_SPR_RUB_OTHER'", _
                gConString)
            Sel.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            Sel.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            Sel.Fill(ds)

            ' Only the delete-before-load row is read. "1" checks the box and any other value
            ' clears it. With no such row, the box keeps its designer state.
            For i = 0 To ds.Tables(0).Rows.Count - 1
                If ds.Tables(0).Rows(i)("P_NAME").ToString = "LOAD_SPR_RUB_OTHER_DELETE_SPR_BEFOR_LOAD" Then
                    If ds.Tables(0).Rows(i)("P_VALUE").ToString = "1" Then
                        chkDelSpr.Checked = True
                    Else
                        chkDelSpr.Checked = False
                    End If
                End If
            Next
        Catch ex As Exception
            MsgError("Ошибка при заполнении закладки ""Прочее""." & vbNewLine & ex.Message.ToString, Me.Text)
        Finally
            ' The shared connection is closed even when the query fails.
            gConString.Close()
        End Try
    End Sub

    Private Sub FillParamAutoFill()
        tbD_PRED_BANK.Text = sD_PRED_BANK_SPR_RUB

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        TunerLoad.SaveParamControl(GridControlCount, GridControl, ts, tsColumnsCount)
        SaveParamOther()
        ' The confirmation depends only on the date check. The grid and flag are already saved
        ' even if the date is rejected.
        If SaveParamAutoFill() Then MsgBox("Настройки сохранены.", MsgBoxStyle.Information, Me.Text)
    End Sub

    Private Sub SaveParamOther()
        If chkDelSpr.Checked Then
            TUNER_DATA_SetValue("LOAD_SPR_RUB_OTHER_DELETE_SPR_BEFOR_LOAD", "1")
        Else
            TUNER_DATA_SetValue("LOAD_SPR_RUB_OTHER_DELETE_SPR_BEFOR_LOAD", "0")
        End If
    End Sub


    Private Function SaveParamAutoFill() As Boolean
        Dim pr As Boolean = False

        ' A blank date is accepted and clears the stored value. A non-blank date for which
        ' CompareDateGTNow returns False is refused. The stored value then stays unchanged.
        If tbD_PRED_BANK.Text.Trim.Length > 0 AndAlso Not CompareDateGTNow(tbD_PRED_BANK.Text.Trim) Then
            Beep()
            MsgBox("Дата представления справки в Банк" & vbNewLine & "превышает текущую системную дату.", MsgBoxStyle.Exclamation, Me.Text)
            tbD_PRED_BANK.Focus()
        Else
            sD_PRED_BANK_SPR_RUB = tbD_PRED_BANK.Text.Trim()
            pr = True
        End If

        Return pr
    End Function

    Private Sub GridControl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControl.Click
        Dim pt As Point = GridControl.PointToClient(Control.MousePosition)
        Dim hti As DataGrid.HitTestInfo = GridControl.HitTest(pt)

        If hti.Row >= 0 Then
            ' Clicking a cell in the first two columns toggles its boolean value.
            If hti.Column = 0 Then GridControl.Item(hti.Row, 0) = Not CBool(GridControl.Item(hti.Row, 0))
            If hti.Column = 1 Then GridControl.Item(hti.Row, 1) = Not CBool(GridControl.Item(hti.Row, 1))
            ' Keeps column 1 false whenever column 0 is false. Example: clicking column 0 on
            ' (True, True) gives (False, False). Clicking column 1 on (False, False) toggles it
            ' and then resets it.
            If GridControl.Item(hti.Row, 0) = False Then GridControl.Item(hti.Row, 1) = False
        End If
    End Sub

    Private Sub GridControl_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControl.CurrentCellChanged
        If GridControl.CurrentRowIndex >= 0 Then
            ' Selects the whole current row, and repainting reapplies this.
            GridControl.Select(GridControl.CurrentRowIndex)
        End If
    End Sub

    Private Sub GridControl_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GridControl.Paint
        If GridControl.CurrentRowIndex >= 0 Then
            GridControl.Select(GridControl.CurrentRowIndex)
        End If
    End Sub

    Private Sub tbD_PRED_BANK_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_BANK.TextChanged
        ' Typed text is filtered on each change and formatted as a date when focus leaves.
        FiltrInputDate(tbD_PRED_BANK)
    End Sub

    Private Sub tbD_PRED_BANK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_BANK.LostFocus
        FormatInputDate(tbD_PRED_BANK, True)
    End Sub

    Private Sub chkDelSpr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

End Class
