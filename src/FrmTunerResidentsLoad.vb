''' <summary>
''' Settings form for loading bank clients, with two parts: a grid of logical checks and three
''' auto-fill options. The grid is filled and saved through TunerLoad, using the grid-style and
''' count fields below. The auto-fill options are read from the LOAD_RESIDENTS_AUTO_FILL group and
''' written back value by value. On load, the form opens the first tab, fills both parts and
''' disables saving for an auditor. The grid's click handler toggles its first two columns and keeps
''' column 1 false whenever column 0 is false.
''' </summary>
Public Class FrmTunerResidentsLoad

    ''' <summary>
    ''' Passed to both TunerLoad.FillParamControl and TunerLoad.SaveParamControl, so the save works
    ''' with the same grid style and counts the fill was given.
    ''' </summary>
    Dim GridControlCount As Integer = 0
    Dim ts As New DataGridTableStyle()
    Dim tsColumnsCount As Integer = 0

    Private Sub FrmTunerResidentsLoad_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Проверки для АУДИТОРА
        If BCCAS.Current.User.IsAUDIT Then
            btnSave.Enabled = False
        End If
        TabTuner.SelectedTab = TabControl ' Панель 1 - "Логический контроль" 
        DefValueParam()
    End Sub

    Private Sub DefValueParam()
        ' The grid is filled first, then the auto-fill controls; the two parts are independent.
        TunerLoad.FillParamControl(GridControl, GridControlCount, ts, tsColumnsCount, _
                                 "Настройка загрузки Клиентов Банка", "LOAD_RESIDENTS_CHECK")
        FillParamAutoFill()
    End Sub

    Private Sub FillParamAutoFill()
        Dim OneRow As Integer
        Dim ds As New DataSet

        Try
            Dim sqlComand As New SqlClient.SqlDataAdapter( _
                "EXECUTE TUNER_DATA_SELECT_BY_GROUP_NAME " & _
                " @BANK_ID                =  " & gBANK_ID.ToString & "," & _
                " @GROUP_NAME             = 'LOAD_RESIDENTS_AUTO_FILL'", gConString)
            sqlComand.SelectCommand.CommandTimeout = gCommandTimeout
            sqlComand.Fill(ds)

            ' An empty result skips the loop, so each control keeps its current state.
            For OneRow = 0 To ds.Tables(0).Rows.Count - 1
                If ds.Tables(0).Rows(OneRow)("P_NAME").ToString = "LOAD_RESIDENTS_AUTO_FILL_INFO_IN_PS" Then
                    ' A value of 0 or below unchecks the option, 1 selects all PS and 2 or more
                    ' selects open PS; e.g. "2" checks the box and picks rbtnMoveToOpenPS. A
                    ' non-numeric value throws, jumps to the Catch and leaves later rows unread.
                    If Convert.ToInt16(ds.Tables(0).Rows(OneRow)("P_VALUE")) > 0 Then
                        chkMoveToPS.Checked = True
                        If Convert.ToInt16(ds.Tables(0).Rows(OneRow)("P_VALUE")) = 1 Then
                            rbtnMoveToAllPS.Checked = True
                        Else
                            rbtnMoveToOpenPS.Checked = True
                        End If
                    Else
                        chkMoveToPS.Checked = False
                    End If
                End If
                If ds.Tables(0).Rows(OneRow)("P_NAME").ToString = "LOAD_RESIDENTS_AUTO_FILL_PLACE_LOCATION" Then
                    ' This is a string comparison, so only exactly "1" checks the box; "01" or "
                    ' 1" leave it unchecked.
                    If ds.Tables(0).Rows(OneRow)("P_VALUE").ToString = "1" Then
                        chkPLACE_LOCATION.Checked = True
                    Else
                        chkPLACE_LOCATION.Checked = False
                    End If
                End If
                If ds.Tables(0).Rows(OneRow)("P_NAME").ToString = "LOAD_RESIDENTS_AUTO_FILL_PLACE_LIVE_ADRESS" Then
                    If ds.Tables(0).Rows(OneRow)("P_VALUE").ToString = "1" Then
                        chkPLACE_LIVE_ADRESS.Checked = True
                    Else
                        chkPLACE_LIVE_ADRESS.Checked = False
                    End If
                End If
            Next OneRow
        Catch ex As Exception
            Common.MsgError("Ошибка при заполнении списка логических проверок." & vbNewLine & ex.Message.ToString, Text)
        Finally
            ' Runs whether the query succeeded or failed.
            gConString.Close()
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' С/ЛОГИЧЕСКИЙ КОНТРОЛЬ 
        TunerLoad.SaveParamControl(GridControlCount, GridControl, ts, tsColumnsCount)

        ' С/АВТОЗАПОЛНЕНИЕ ПОЛЕЙ
        SaveParamAutoFill()
        ' /. С/АВТОЗАПОЛНЕНИЕ ПОЛЕЙ
        MsgBox("Настройки сохранены.", MsgBoxStyle.Information, Text)
    End Sub

    Private Sub SaveParamAutoFill()

        ' Mirrors the load mapping (unchecked "0", all PS "1", open PS "2"), so saved values read
        ' back into the same control state.
        If chkMoveToPS.Checked Then
            If rbtnMoveToAllPS.Checked Then
                TUNER_DATA_SetValue("LOAD_RESIDENTS_AUTO_FILL_INFO_IN_PS", "1")
            Else
                TUNER_DATA_SetValue("LOAD_RESIDENTS_AUTO_FILL_INFO_IN_PS", "2")
            End If
        Else
            TUNER_DATA_SetValue("LOAD_RESIDENTS_AUTO_FILL_INFO_IN_PS", "0")
        End If

        If chkPLACE_LOCATION.Checked Then
            TUNER_DATA_SetValue("LOAD_RESIDENTS_AUTO_FILL_PLACE_LOCATION", "1")
        Else
            TUNER_DATA_SetValue("LOAD_RESIDENTS_AUTO_FILL_PLACE_LOCATION", "0")
        End If

        If chkPLACE_LIVE_ADRESS.Checked Then
            TUNER_DATA_SetValue("LOAD_RESIDENTS_AUTO_FILL_PLACE_LIVE_ADRESS", "1")
        Else
            TUNER_DATA_SetValue("LOAD_RESIDENTS_AUTO_FILL_PLACE_LIVE_ADRESS", "0")
        End If
    End Sub
    Private Sub GridControl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControl.Click

        Dim myHitTest As DataGrid.HitTestInfo
        ' The Click event carries no coordinates, so the current cursor position is converted to
        ' grid coordinates for the hit test.
        Dim pt As Point = GridControl.PointToClient(Control.MousePosition)
        myHitTest = GridControl.HitTest(pt)

        ' Clicks on headers or empty space give a negative row and are ignored.
        If myHitTest.Row >= 0 Then
            If myHitTest.Column = 0 Then
                GridControl(myHitTest.Row, 0) = Not CType(GridControl(myHitTest.Row, 0), Boolean)
            End If
            If myHitTest.Column = 1 Then
                GridControl(myHitTest.Row, 1) = Not CType(GridControl(myHitTest.Row, 1), Boolean)
            End If

            ' Column 1 depends on column 0. Clicking column 1 on a row whose column 0 is false
            ' flips it to true, and this line immediately resets it to false.
            If GridControl(myHitTest.Row, 0) = False Then
                GridControl(myHitTest.Row, 1) = False
            End If

        End If
    End Sub

    Private Sub GridControl_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles GridControl.CurrentCellChanged
        ' CurrentRowIndex is negative when the grid has no current row, and Select would have
        ' nothing to highlight.
        If GridControl.CurrentRowIndex >= 0 Then
            GridControl.Select(GridControl.CurrentRowIndex)
        End If
    End Sub

    Private Sub GridControl_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) _
                                                                                          Handles GridControl.Paint
        ' Re-selecting on every paint keeps the whole current row highlighted after redraws.
        If GridControl.CurrentRowIndex >= 0 Then
            GridControl.Select(GridControl.CurrentRowIndex)
        End If
    End Sub

    Private Sub chkMoveToPS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMoveToPS.CheckedChanged
        ' The radio buttons are usable only while the option is on. The handler also runs when
        ' FillParamAutoFill changes Checked, so loaded settings set the enabled state too.
        If chkMoveToPS.Checked Then
            rbtnMoveToAllPS.Enabled = True
            rbtnMoveToOpenPS.Enabled = True
        Else
            rbtnMoveToAllPS.Enabled = False
            rbtnMoveToOpenPS.Enabled = False
        End If
    End Sub

End Class
