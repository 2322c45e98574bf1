' Lets a user view and change the bank-specific settings for loading payments, grouped into four
' tabs: two check grids and two sets of check boxes. On load, the check boxes are filled by the
' stored procedure TUNER_DATA_SELECT_BY_GROUP_NAME for the current bank ID, and the grids are
' filled by the FillParamControl and FillParamDouble helpers. On save, each group is written back
' through the matching Save helper or TUNER_DATA_SetValue, with every flag stored as the string
' "1" or "0". The grid click handlers keep dependent flag columns consistent before anything is
' saved.
Imports System.Data.SqlClient
Imports System.Data.Common
Imports System.Data.OleDb
Imports System.Data
Imports BCCAS.Data.Utilits
Public Class FrmTunerOplataLoad

#Region "Закладка Прочее"
    ''' <summary>
    ''' Row counts for the two grids. They are passed to the fill and save helpers together with
    ''' each grid's table style and column count, and GridDoubleCount also bounds the row loops in
    ''' GridDouble_Click.
    ''' </summary>
    Dim GridControlCount As Integer = 0
    Dim GridDoubleCount As Integer = 0

#End Region
    Dim tsGridControl As New DataGridTableStyle
    Dim tsGridControlColumnsCount As Integer = 0
    Dim tsGridDouble As New DataGridTableStyle
    Dim tsGridDoubleColumnsCount As Integer = 0

    Private Sub FrmTunerOplataLoad_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Audit users can browse the settings but cannot save them.
        If BCCAS.Current.User.IsAUDIT Then
            btnSave.Enabled = False

        End If
        TabTuner.SelectedTab = TabControl
        ' Disposing the tab removes it from TabTuner, so it is never shown.
        TabNotVisible.Dispose()

       

        DefValueParam()
    End Sub
    Private Sub DefValueParam()

        FillParamControl(GridControl, GridControlCount, tsGridControl, tsGridControlColumnsCount, "Настройка загрузки Платежей", "LOAD_OPLATA_CHECK")
        FillParamAutoFill()

        FillParamDouble(GridDouble, GridDoubleCount, tsGridDouble, tsGridDoubleColumnsCount, "Настройка загрузки Платежей", "LOAD_OPLATA_DOUBLE")


        FillParamOther()
    End Sub
   
    ''' <summary>
    ''' Sets the two "Other" check boxes from the LOAD_OPLATA_OTHER group. A P_VALUE of "1" checks a
    ''' box, and any other value unchecks it, including "0", an empty string or a null (ToString
    ''' gives ""). A setting with no returned row leaves its box unchanged.
    ''' </summary>
    Private Sub FillParamOther()
        Dim I As Integer
        Dim ds As New DataSet

        Try

            ' The bank ID is bound as a parameter, while the group name is a literal in the
            ' command text.
            Dim SQL As New SqlDataAdapter("EXECUTE TUNER_DATA_SELECT_BY_GROUP_NAME  @BANK_ID                =  @pBANK_ID,  @GROUP_NAME             = 'LOAD_OPLATA_OTHER'", gConString)
            SQL.SelectCommand.Parameters.AddWithValue("@pBANK_ID", gBANK_ID)
            SQL.SelectCommand.CommandTimeout = gCommandTimeout
            SQL.Fill(ds)
            For I = 0 To ds.Tables(0).Rows.Count - 1
                If ds.Tables(0).Rows(I).Item("P_NAME").ToString = "LOAD_OPLATA_OTHER_D_REFER_AND_N_REFER_UNIQ" Then
                    If ds.Tables(0).Rows(I).Item("P_VALUE").ToString = "1" Then
                        Me.chkD_REFER_AND_N_REFER_UNIQ.Checked = True
                    Else
                        Me.chkD_REFER_AND_N_REFER_UNIQ.Checked = False

                    End If
                End If
                If ds.Tables(0).Rows(I).Item("P_NAME").ToString = "LOAD_OPLATA_OTHER_DELETE_D_REFER_AND_N_REFER_UNIQ" Then
                    If ds.Tables(0).Rows(I).Item("P_VALUE").ToString = "1" Then
                        Me.chkDelUniqD_REFERandN_REFER.Checked = True
                    Else
                        Me.chkDelUniqD_REFERandN_REFER.Checked = False

                    End If
                End If
            Next
        Catch ex As Exception
            MsgError("Ошибка при заполнении закладки ""Прочее"".   " & vbCrLf & ex.Message.ToString, Me.Text)
        Finally
            ' The connection is a shared object. Fill opens a closed connection and closes it
            ' again, and closing here also covers the case where an exception is thrown.
            gConString.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as FillParamOther, for the three auto-fill check boxes in the
    ''' LOAD_OPLATA_AUTO_FILL group.
    ''' </summary>
    Private Sub FillParamAutoFill()
        Dim I As Integer
        Dim ds As New DataSet
        
        Try

            Dim SQL As New SqlDataAdapter("EXECUTE TUNER_DATA_SELECT_BY_GROUP_NAME  @BANK_ID                =  @pBANK_ID,  @GROUP_NAME             = 'LOAD_OPLATA_AUTO_FILL'", gConString)
            SQL.SelectCommand.Parameters.AddWithValue("@pBANK_ID", gBANK_ID)
            SQL.SelectCommand.CommandTimeout = gCommandTimeout
            SQL.Fill(ds)
            For I = 0 To ds.Tables(0).Rows.Count - 1
                If ds.Tables(0).Rows(I).Item("P_NAME").ToString = "LOAD_OPLATA_AUTO_FILL_INPARTNER" Then
                    If ds.Tables(0).Rows(I).Item("P_VALUE").ToString = "1" Then
                        Me.chkInPartner.Checked = True
                    Else
                        Me.chkInPartner.Checked = False

                    End If
                End If
                If ds.Tables(0).Rows(I).Item("P_NAME").ToString = "LOAD_OPLATA_AUTO_FILL_SCHET_TYPE" Then
                    If ds.Tables(0).Rows(I).Item("P_VALUE").ToString = "1" Then
                        Me.chkTypeSchetByMask.Checked = True
                    Else
                        Me.chkTypeSchetByMask.Checked = False

                    End If
                End If
                If ds.Tables(0).Rows(I).Item("P_NAME").ToString = "LOAD_OPLATA_AUTO_FILL_KODS_IN_PART" Then
                    If ds.Tables(0).Rows(I).Item("P_VALUE").ToString = "1" Then
                        Me.chkKODS_IN_PART.Checked = True
                    Else
                        Me.chkKODS_IN_PART.Checked = False

                    End If
                End If


            Next
        Catch ex As Exception
            MsgError("Ошибка при заполнении списка логических проверок.   " & vbCrLf & ex.Message.ToString, Me.Text)
        Finally
            gConString.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Makes each tab current before saving its group, in a fixed order: control grid, auto-fill,
    ''' duplicate grid, then the "Other" boxes. The confirmation message is shown without any check
    ''' in this method of what the saves returned.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click


        TabTuner.SelectedTab = TabControl

        SaveParamControl(GridControlCount, GridControl, tsGridControl, tsGridControlColumnsCount)

        TabTuner.SelectedTab = TabAutoFill

        SaveParamAutoFill()

        TabTuner.SelectedTab = TabDouble

        SaveParamDouble(GridDoubleCount, GridDouble, tsGridDouble, tsGridDoubleColumnsCount)

        SaveParamOther()
        MsgBox("Настройки сохранены.", vbInformation + vbOKOnly, Me.Text)

    End Sub

    ''' <summary>
    ''' Writes each check box as "1" when checked and "0" otherwise, the same encoding
    ''' FillParamOther reads back.
    ''' </summary>
    Private Sub SaveParamOther()
        If chkD_REFER_AND_N_REFER_UNIQ.Checked Then
            TUNER_DATA_SetValue("LOAD_OPLATA_OTHER_D_REFER_AND_N_REFER_UNIQ", "1")
        Else
            TUNER_DATA_SetValue("LOAD_OPLATA_OTHER_D_REFER_AND_N_REFER_UNIQ", "0")
        End If
        If Me.chkDelUniqD_REFERandN_REFER.Checked Then
            TUNER_DATA_SetValue("LOAD_OPLATA_OTHER_DELETE_D_REFER_AND_N_REFER_UNIQ", "1")
        Else
            TUNER_DATA_SetValue("LOAD_OPLATA_OTHER_DELETE_D_REFER_AND_N_REFER_UNIQ", "0")
        End If
    End Sub

    Private Sub SaveParamAutoFill()
        If chkInPartner.Checked Then
            TUNER_DATA_SetValue("LOAD_OPLATA_AUTO_FILL_INPARTNER", "1")
        Else
            TUNER_DATA_SetValue("LOAD_OPLATA_AUTO_FILL_INPARTNER", "0")
        End If
        If chkTypeSchetByMask.Checked Then
            TUNER_DATA_SetValue("LOAD_OPLATA_AUTO_FILL_SCHET_TYPE", "1")
        Else
            TUNER_DATA_SetValue("LOAD_OPLATA_AUTO_FILL_SCHET_TYPE", "0")
        End If
        If chkKODS_IN_PART.Checked Then
            TUNER_DATA_SetValue("LOAD_OPLATA_AUTO_FILL_KODS_IN_PART", "1")
        Else
            TUNER_DATA_SetValue("LOAD_OPLATA_AUTO_FILL_KODS_IN_PART", "0")
        End If


    End Sub
    ''' <summary>
    ''' Opens the named help page through ViewHelp.
    ''' </summary>
    Private Sub btnHelp_TunerOplataDCheckSUMK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ViewHelp("TunerOplataDCheckSUMK.htm")
    End Sub

    Private Sub btnHelp_TunerOplataDCheckDIR_AND_KODOP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ViewHelp("TuneSPR_CONFIRMDCheckDIR_AND_KODOP.htm")

    End Sub


    ''' <summary>
    ''' Toggles the boolean cell in column 0 or 1 under the mouse, then enforces that column 1 can
    ''' only be true while column 0 is true. For example, clicking column 0 of a row holding (True,
    ''' True) gives (False, False), and clicking column 1 of a row holding (False, False) flips it
    ''' to True and then straight back to False.
    ''' </summary>
    Private Sub GridControl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControl.Click
        Dim ClickPoint As Point = GridControl.PointToClient(System.Windows.Forms.Control.MousePosition)
        Dim Grid_HitTestInfo As DataGrid.HitTestInfo = GridControl.HitTest(ClickPoint)

        ' Check if the row is less 0, then  exit function
        If Grid_HitTestInfo.Row < 0 Then Exit Sub

        If Grid_HitTestInfo.Column = 0 Then
            GridControl(Grid_HitTestInfo.Row, 0) = Not CBool(GridControl(Grid_HitTestInfo.Row, 0))
        End If

        If Grid_HitTestInfo.Column = 1 Then
            GridControl(Grid_HitTestInfo.Row, 1) = Not CBool(GridControl(Grid_HitTestInfo.Row, 1))
        End If
        If GridControl(Grid_HitTestInfo.Row, 0) = False Then
            GridControl(Grid_HitTestInfo.Row, 1) = False
        End If
    End Sub

    Private Sub GridControl_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControl.CurrentCellChanged

        ' Re-selects the current row so the whole row stays highlighted after the cell focus
        ' moves. The Paint handler repeats this after each redraw.
        If GridControl.CurrentRowIndex >= 0 Then GridControl.Select(GridControl.CurrentRowIndex)

    End Sub

    Private Sub GridControl_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GridControl.Paint

        If GridControl.CurrentRowIndex >= 0 Then GridControl.Select(GridControl.CurrentRowIndex)

    End Sub

    ''' <summary>
    ''' Columns are looked up by name in the table style, so this works whatever the column order.
    ''' MARK_ERR is kept equal across all rows where MARK_SEL is set.
    ''' </summary>
    Private Sub GridDouble_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDouble.Click
        Dim iColNumerMARK_SEL As Integer = GetColNumberByName(tsGridDouble, tsGridDoubleColumnsCount, "MARK_SEL")
        Dim iColNumerMARK_ERR As Integer = GetColNumberByName(tsGridDouble, tsGridDoubleColumnsCount, "MARK_ERR")
        Dim ClickPoint As Point = GridDouble.PointToClient(System.Windows.Forms.Control.MousePosition)
        Dim Grid_HitTestInfo As DataGrid.HitTestInfo = GridDouble.HitTest(ClickPoint)
        Dim bNoChecked As Boolean = False
        Dim iRow As Integer

        If Grid_HitTestInfo.Row < 0 Then Exit Sub

        If Grid_HitTestInfo.Column = iColNumerMARK_SEL Then
            GridDouble(Grid_HitTestInfo.Row, iColNumerMARK_SEL) = Not CBool(GridDouble(Grid_HitTestInfo.Row, iColNumerMARK_SEL))

            ' Clearing MARK_SEL also clears that row's MARK_ERR. Setting it makes the row's
            ' MARK_ERR true if any selected row already has MARK_ERR set; the clicked row counts
            ' too, since it is now selected.
            If Not CBool(GridDouble(Grid_HitTestInfo.Row, iColNumerMARK_SEL)) Then
                GridDouble(Grid_HitTestInfo.Row, iColNumerMARK_ERR) = False
            Else
                bNoChecked = False
                For iRow = 0 To GridDoubleCount - 1
                    If CBool(GridDouble(iRow, iColNumerMARK_SEL)) And CBool(GridDouble(iRow, iColNumerMARK_ERR)) Then
                        bNoChecked = True
                    End If
                Next iRow
                GridDouble(Grid_HitTestInfo.Row, iColNumerMARK_ERR) = bNoChecked
            End If

        End If

        ' The clicked row's MARK_ERR is inverted, and the new value is copied to every selected
        ' row. For example, if rows A and B are selected with MARK_ERR True and row C is not
        ' selected, clicking A's MARK_ERR sets A and B to False and leaves C alone. If the clicked
        ' row is not selected, its own MARK_ERR does not change.
        If Grid_HitTestInfo.Column = iColNumerMARK_ERR Then
            bNoChecked = Not CBool(GridDouble(Grid_HitTestInfo.Row, iColNumerMARK_ERR))
            For iRow = 0 To GridDoubleCount - 1
                If CBool(GridDouble(iRow, iColNumerMARK_SEL)) Then
                    GridDouble(iRow, iColNumerMARK_ERR) = bNoChecked
                End If
                ' Clears the row highlight on every row so that only the clicked row is
                ' highlighted afterwards.
                GridDouble.UnSelect(iRow)
            Next iRow
            GridDouble.CurrentRowIndex = Grid_HitTestInfo.Row
            GridDouble.Select(Grid_HitTestInfo.Row)
        End If
    End Sub

    Private Sub GridDouble_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDouble.CurrentCellChanged

        If GridDouble.CurrentRowIndex >= 0 Then GridDouble.Select(GridDouble.CurrentRowIndex)

    End Sub

    Private Sub GridDouble_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GridDouble.Paint

        If GridDouble.CurrentRowIndex >= 0 Then GridDouble.Select(GridDouble.CurrentRowIndex)

    End Sub

End Class
