' Lets the user filter loaded statistical forms by client group, client, PS, form date range, load
' date range and VBK transfer status, then shows the matching rows in a grid. On load the filter
' combos get a leading "< все >" entry, both load dates are set to the base date, and FillGrid
' runs the query at once. ReadSF turns each filter into a SQL literal or the text NULL and runs
' STAT_SELECT_FOR_REPORT; FillGrid binds the result and sets the export and view buttons. Because
' "< все >" sits at index 0, a combo's index minus one is the row in DS_Groups, DS_Residents or
' DS_PS, so each dataset must be filled in the same order as its items. Choosing a client rebuilds
' the PS list through Read_PS_By_Resident, which refills DS_PS.
Imports BCCAS.Data
Imports System.Drawing.Printing

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports System.Data.OleDb
Imports System.Data.SqlClient

Imports ClosedXML.Excel

Partial Public Class FrmSF_LOAD_REPORT
    Inherits System.Windows.Forms.Form

    '-------------------------------------------------------------------------------
    Private Sub FrmSF_LOAD_REPORT_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Items and dataset are cleared before Read_Groups so repeated loads don't stack entries,
        ' and "< все >" is added first so it takes index 0 ahead of the group rows.
        cmbGroups.Items.Clear()
        DS_Groups.Clear()
        cmbGroups.Items.Add("< все >")
        Read_Groups(cmbGroups, DS_Groups)

        cmbGroups.SelectedIndex = 0

        cmbPS.Items.Clear()
        cmbPS.Items.Add("< все >")
        cmbPS.SelectedIndex = 0

        cmbVBK_RESULT.Items.Clear()
        cmbVBK_RESULT.Items.Add("Все статистические формы")
        cmbVBK_RESULT.Items.Add("Информация перенесена в ВБК")
        cmbVBK_RESULT.Items.Add("Информация не перенесена в ВБК")
        cmbVBK_RESULT.Items.Add("Информация исключена из ВБК")
        cmbVBK_RESULT.SelectedIndex = 0


        ' Both ends get the same date, so the first query covers loads of that one day.
        tbD_LOAD_BEG.Text = Format(gBaseDate, "dd.MM.yyyy")
        tbD_LOAD_END.Text = tbD_LOAD_BEG.Text

        ' The grid is filled with these defaults before the user acts, without going through
        ' Check.
        FillGrid()

        SetLabelsBold(Me)

    End Sub
    '-------------------------------------------------------------------------------
    Private Sub cmbResidents_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbResidents.SelectedIndexChanged

        ' Index 0 is "< все >"; any other index maps to DS_Residents row index minus one, e.g.
        ' index 3 reads row 2.
        If cmbResidents.SelectedIndex > 0 Then

            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0
            '---
            Dim iERR As Integer
            ' A client id of zero or less leaves the PS combo with no items at all, and Exit Sub
            ' skips the btnFindPS update below, so the button keeps its earlier state.
            If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")) > 0 Then
                iERR = Read_PS_By_Resident(cmbPS, Convert.ToInt32(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")))
            Else
                cmbPS.Items.Clear()
                Exit Sub
            End If
            ' A nonzero code (8 for no PS rows, 16 for an error) clears the combo, so btnFindPS
            ' ends up disabled.
            If iERR = 0 Then
                cmbPS.SelectedIndex = 0
            Else
                cmbPS.Items.Clear()
            End If
            '---
        Else

            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0

        End If
        '---
        If cmbPS.Items.Count > 1 Then
            ' Enabled only when at least one real PS follows the "< все >" entry.
            btnFindPS.Enabled = True
        Else
            btnFindPS.Enabled = False
        End If
    End Sub
    '-------------------------------------------------------------------------------
    Private Function Read_PS_By_Resident(ByRef targetCombo As ComboBox, ByVal RESIDENT_ID As Integer) As Integer
        ' Returns 0 on success, 8 when the procedure gives no rows and 16 after an exception; a
        ' non-positive id clears the combo and returns the default 0. Items are appended, so the
        ' caller adds "< все >" first to keep the index-minus-one mapping that ReadSF relies on
        ' when it reads PS_ID from DS_PS.
        If RESIDENT_ID > 0 Then
            Try
                '-- PS by RESIDENT_ID -----------------------------------------------
                Dim da As New SqlDataAdapter("EXECUTE PS_SELECT " & _
                                             " @BANK_ID     = " & gBANK_ID & "," & _
                                             " @RESIDENT_ID = " & RESIDENT_ID & "," & _
                                             " @TYPE        = 0", gConString) ' все
                ' DS_PS is emptied before the fill so its rows line up one to one with the combo
                ' items added below.
                DS_PS.Clear()
                da.SelectCommand.CommandTimeout = gCommandTimeout
                da.Fill(DS_PS)

                If DS_PS.Tables(0).Rows.Count <= 0 Then
                    ' No items are added in this case, and the Finally block still closes the
                    ' connection.
                    Return 8
                End If
                Dim i As Integer
                For i = 0 To DS_PS.Tables(0).Rows.Count - 1
                    targetCombo.Items.Add(DS_PS.Tables(0).Rows(i)("N_PS").ToString.Trim)
                Next
                '--------------------------------------------------------------------
                Read_PS_By_Resident = 0
            Catch ex As Exception
                Read_PS_By_Resident = 16
                MsgError("Ошибка чтения информации из таблицы  PS." & vbCrLf & ex.ToString, "Сообщение об ошибке")
            Finally
                gConString.Close()
            End Try
        Else
            targetCombo.Items.Clear()
        End If
    End Function
    '-------------------------------------------------------------------------------
    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click

        ' Resets the combos to "< все >" and empties all four date boxes, unlike Load, which fills
        ' the load dates; it does not rerun the query. Changing the client index can raise
        ' cmbResidents_SelectedIndexChanged, which rebuilds the PS list.
        cmbGroups.SelectedIndex = 0
        If cmbResidents.Items.Count > 0 Then
            cmbResidents.SelectedIndex = 0
        End If
        cmbPS.SelectedIndex = 0
        tbD_LOAD_BEG.Text = ""
        tbD_LOAD_END.Text = ""
        tbD_SF_BEG.Text = ""
        tbD_SF_END.Text = ""
        cmbVBK_RESULT.SelectedIndex = 0

    End Sub
    '-------------------------------------------------------------------------------
    Private Function Check() As Boolean

        ' Returns True only when client text is present and each date pair whose two ends are both
        ' filled is in order; a pair with one empty end is not checked.
        Check = False
        '---
        If Len(Trim(cmbResidents.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует Клиент банка.", vbOKOnly + vbExclamation, Me.Text)
            cmbResidents.Focus()
            Exit Function
        End If
        '---
        If tbD_SF_BEG.Text.Trim.Length > 0 And tbD_SF_END.Text.Trim.Length > 0 Then
            ' Both ends go through FormatDateForEqual before comparison, e.g. 05.03 to 01.03 in
            ' the same year is rejected and focus moves to the start box.
            If FormatDateForEqual(tbD_SF_BEG.Text) > FormatDateForEqual(tbD_SF_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", vbOKOnly + vbExclamation, Me.Text)
                tbD_SF_BEG.Focus()
                Exit Function
            End If
        End If
        '---
        If tbD_LOAD_BEG.Text.Trim.Length > 0 And tbD_LOAD_END.Text.Trim.Length > 0 Then
            If FormatDateForEqual(tbD_LOAD_BEG.Text) > FormatDateForEqual(tbD_LOAD_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", vbOKOnly + vbExclamation, Me.Text)
                tbD_LOAD_BEG.Focus()
                Exit Function
            End If
        End If
        '---
        Check = True

    End Function
    '-------------------------------------------------------------------------------
    Private Function ReadSF() As DataSet
        ' Each filter holds the literal text NULL until set, so unset filters reach the procedure
        ' as SQL NULL.
        Dim RESIDENT_ID As String = "NULL"
        Dim GROUP_ID As String = "NULL"
        Dim PS_ID As String = "NULL"
        Dim VBK_STATUS As String = "NULL"
        Dim D_SF_BEG As String = "NULL"
        Dim D_SF_END As String = "NULL"
        Dim D_LOAD_BEG As String = "NULL"
        Dim D_LOAD_END As String = "NULL"
        ' Nothing compares as 0 against an Integer, so this tests for non-empty text. A chosen
        ' client takes priority: GROUP_ID is only sent when the client is "< все >", so the two
        ' are never passed together.
        If cmbResidents.Text.Trim.Length <> Nothing Then
            If cmbResidents.Text <> "< все >" Then
                RESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString.Trim
            Else
                If cmbGroups.Text <> "< все >" Then
                    GROUP_ID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID").ToString.Trim
                End If
            End If
        End If
        '---
        If cmbPS.SelectedIndex > 0 Then
            ' Same index-minus-one mapping into DS_PS as filled by Read_PS_By_Resident.
            PS_ID = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1)("PS_ID").ToString
        End If
        ' Index 1 sends 0, index 2 sends 10, index 3 sends 20; index 0, all forms, leaves NULL.
        If cmbVBK_RESULT.SelectedIndex = 1 Then
            VBK_STATUS = "0"

        ElseIf cmbVBK_RESULT.SelectedIndex = 2 Then
            VBK_STATUS = "10"

        ElseIf cmbVBK_RESULT.SelectedIndex = 3 Then
            VBK_STATUS = "20"
        End If

        ' Only non-empty date boxes are converted with FormatDateForSQL; empty ones stay NULL.
        If tbD_SF_BEG.Text.Trim.Length > 0 Then
            D_SF_BEG = FormatDateForSQL(tbD_SF_BEG.Text.Trim)
        End If
        If tbD_SF_END.Text.Trim.Length > 0 Then
            D_SF_END = FormatDateForSQL(tbD_SF_END.Text.Trim)
        End If
        If tbD_LOAD_BEG.Text.Trim.Length > 0 Then
            D_LOAD_BEG = FormatDateForSQL(tbD_LOAD_BEG.Text.Trim)
        End If
        If tbD_LOAD_END.Text.Trim.Length > 0 Then
            D_LOAD_END = FormatDateForSQL(tbD_LOAD_END.Text.Trim)
        End If

        Try
            Dim ds As New DataSet
            ' Filter values are joined into the command text; each checkbox sends 1 when checked
            ' and NULL otherwise, and only @NSET is passed as a real parameter.
            Dim da As New SqlDataAdapter("EXECUTE STAT_SELECT_FOR_REPORT " & _
                                         " @BANK_ID      = " & gBANK_ID.ToString & "," & _
                                         " @RESIDENT_ID  = " & RESIDENT_ID & "," & _
                                         " @GROUP_ID     = " & GROUP_ID & "," & _
                                         " @PS_ID        = " & PS_ID & "," & _
                                         " @VBK_STATUS   = " & VBK_STATUS & "," & _
                                         " @D_SF_BEG     = " & D_SF_BEG & "," & _
                                         " @D_SF_END     = " & D_SF_END & "," & _
                                         " @D_LOAD_BEG   = " & D_LOAD_BEG & "," & _
                                         " @D_LOAD_END   = " & D_LOAD_END & "," & _
                                         " @VBK_STATUS_10 = " & IIf(chkNotVBK10.Checked, "1", "NULL") & "," & _
                                         " @VBK_STATUS_11 = " & IIf(chkNotVBK11.Checked, "1", "NULL") & "," & _
                                         " @VBK_STATUS_12 = " & IIf(chkNotVBK12.Checked, "1", "NULL") & "," & _
                                         " @NSET         = @NSET", gConString)

            da.SelectCommand.CommandTimeout = gCommandTimeout
            ' Appending "" turns a Nothing NSet into an empty string, so AddWithValue always gets
            ' a value.
            da.SelectCommand.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet & "")
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgError("Ошибка при выполнении процедуры чтения из базы данных загруженных статистических форм." _
                      & vbCrLf & ex.Message.ToString, Me.Text)
            ' After the message the caller gets Nothing, and FillGrid then leaves the grid as it
            ' was.
            Return Nothing
        Finally
            gConString.Close()
        End Try

    End Function
    '-------------------------------------------------------------------------------
    Private Sub FillGrid()
        Dim ds As DataSet = ReadSF()
        If Not ds Is Nothing Then
            ' Only the first result table is shown.
            gridSF.UpdateDataSource(ds.Tables(0))
        End If
        ' Button state follows the grid's row count, so after a failed query the rows from the
        ' previous result still decide it.
        If gridSF.RowCount > 0 Then
            btnExcel.Enabled = True
            btnShowSF.Enabled = True
        Else
            btnExcel.Enabled = False
            btnShowSF.Enabled = False
        End If
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click

        If Check() Then
            FillGrid()
        End If

    End Sub
    '-------------------------------------------------------------------------------
    Private Sub ShowPD()

        ' Opens up to two dialogs in turn for the current row: the PD form when SPR_CONFIRM_PD_ID
        ' is non-empty, then the VBK confirmation form when SPR_CONFIRM_VBK_PD_VBK_ID is
        ' non-empty; both can appear one after the other.
        If gridSF.CurrentRow Is Nothing Then Exit Sub

        If gridSF.CurrentRow.Cells("SPR_CONFIRM_PD_ID").FormattedValue.ToString.Length > 0 Then
            'Показать распоряжение по базе ПД
            Dim results As New FrmPDD(Action.Edit, gridSF.CurrentRow.Cells("RESIDENT_ID").FormattedValue, gridSF.CurrentRow.Cells("SPR_CONFIRM_PD_ID").FormattedValue, 0)
            results.ShowDialog()
        End If

        ' Passes the row's RESIDENT_ID, PS_ID and VBK PD id as the formatted cell values.
        If gridSF.CurrentRow.Cells("SPR_CONFIRM_VBK_PD_VBK_ID").FormattedValue.ToString.Length > 0 Then
            Dim results As New FrmSPR_CONFIRM_VBKD(gridSF.CurrentRow.Cells("RESIDENT_ID").FormattedValue, gridSF.CurrentRow.Cells("PS_ID").FormattedValue, gridSF.CurrentRow.Cells("SPR_CONFIRM_VBK_PD_VBK_ID").FormattedValue)
            results.ShowDialog()
        End If

    End Sub
    '-------------------------------------------------------------------------------
    Private Sub gridDT_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridSF.CellDoubleClick

        Dim r As DataGridViewRow = gridSF.CurrentRow

    End Sub
    '-------------------------------------------------------------------------------
End Class
