' Loads per-resident record lists from stored procedures into six grids and copies the current row
' of the active grid into shared violation fields: currency, sum, passport, contract number and
' dates. Each FillGridFor method runs one procedure with the bank ID and the resident chosen in
' cmbResident, then rebinds its grid. It stores the row count in GridCount, then either fills the
' fields from the current row or clears them through ClearViolationsRekvizite. The
' CurrentCellChanged handlers repeat that fill as the user moves between rows. Every grid except
' GridOplata selects a passport in cmbPS and then calls ChangeValueFieldsFromPS. That method reads
' DS_PS by the combo's index, so cmbPS items and DS_PS rows must stay in the same order.
Option Explicit On

Imports System.Data.SqlClient
Imports BCCAS.Current

Partial Public Class Frm4498U_ADD
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region

    ''' <summary>
    ''' Opens the month picker seeded with the trimmed current text. The field is overwritten only
    ''' when the picker's sDate is non-blank after trimming, so a blank or all-space sDate keeps the
    ''' old text.
    ''' </summary>
    Private Sub btnMonth_DATE_DEF_VIOLATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_DEF_VIOLATION.Click

        Dim d As String = tbDATE_DEF_VIOLATION.Text.Trim
        Dim f As New FrmMonth(d, False)

        f.ShowDialog()

        tbDATE_DEF_VIOLATION.Text = IIf(f.sDate.Trim.Length > 0, f.sDate.Trim, tbDATE_DEF_VIOLATION.Text)
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here,
        ' after sDate has been read.
        f.Dispose()

    End Sub

    ''' <summary>
    ''' Same picker flow as the violation-date button, applied to the contract date field.
    ''' </summary>
    Private Sub btnMonth_D_KONTR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_KONTR.Click

        Dim d As String = tbD_KONTR.Text.Trim
        Dim f As New FrmMonth(d, False)

        f.ShowDialog()

        tbD_KONTR.Text = IIf(f.sDate.Trim.Length > 0, f.sDate.Trim, tbD_KONTR.Text)
        f.Dispose()

    End Sub

    ''' <summary>
    ''' Fills GridOplata for the selected resident. GridCount is reset first, so it reads 0 if the
    ''' query fails or throws before the grid is rebound.
    ''' </summary>
    Private Sub FillGridForOplata()

        GridCount = 0

        Try

            Dim cmd As SqlCommand = Sql.NewSqlCommand("dbo.OPLATA_SELECT", CommandType.StoredProcedure)
            Dim prms As SqlParameterCollection = cmd.Parameters

            prms.AddWithValue("@BANK_ID", Bank.ID)
            ' The resident is found by cmbResident.SelectedIndex, so the combo items must match
            ' DS_Residents table 0 row for row. With no selection the index is -1, and the
            ' exception is reported by the Catch below.
            prms.AddWithValue("@RESIDENT_ID", DS_Residents.Tables(0).Rows(cmbResident.SelectedIndex)("RESIDENT_ID"))

            Dim Result As BCCAS.Security.ExecuteQueryInfo

            Result = BCCAS.Security.Sql.ExecuteQuery(cmd)

            ' A non-zero Status means the query failed. Exit Sub leaves the grid with its previous
            ' data and GridCount at 0; the Finally block still runs.
            If Result.Status <> 0 Then

                BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", Result.Error, Me.Text)
                Exit Sub

            End If

            ' When the form-level Row is set, the grid is rebound in single-row mode with a key
            ' built from Row's RESIDENT_ID and OPL_ID. If either cell is blank, the key is
            ' Nothing. Without Row, the data is rebound plainly.
            If Row IsNot Nothing Then

                GridOplata.UpdateDataSource(Result.DT, BCCAS.Data.RowSelect.Single, If(Row.Cells("RESIDENT_ID").FormattedValue.ToString.Trim.Length > 0 And Row.Cells("OPL_ID").FormattedValue.ToString.Trim.Length > 0, _
                                            New BCCAS.Data.PrimaryKey() From {{"RESIDENT_ID", CInt(Row.Cells("RESIDENT_ID").FormattedValue)}, {"OPL_ID", CInt(Row.Cells("OPL_ID").FormattedValue)}}, Nothing), BCCAS.Data.UpdateSettings.Default)

            Else

                GridOplata.UpdateDataSource(Result.DT)

            End If

            ' GridCount is taken from the rebound grid and decides below whether fields are filled
            ' or cleared.
            GridCount = GridOplata.RowCount

            ' The violation dates are blanked before copying, because the grid row supplies no
            ' values for them and old dates would otherwise remain.
            If GridCount > 0 Then

                tbDATE_VIOLATION.Text = ""
                tbDATE_DEF_VIOLATION.Text = ""

                ChangeFieldsFromCurrentRowGridOplata()

            Else

                ClearViolationsRekvizite()

            End If

        Catch ex As Exception

            ' Reports the full exception text, stack trace included, through the shared error box.
            Common.MsgError("Ошибка при выполнении хранимой процедуры OPLATA_SELECT." & vbCrLf & ex.ToString, Me.Text)

        Finally

            ' Runs on success, on failure and on the early Exit Sub. It closes the shared
            ' connection and restores the default cursor.
            Common.gConString.Close()

            Cursor.Current = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Copies currency, sum, passport and contract data from GridOplata's current row. The contract
    ''' number and date prefer the _PS_DOG columns, then fall back to N_KONTR or D_KONTR, then to
    ''' empty. For example, a null N_KONTR_PS_DOG with N_KONTR "A-1" gives "A-1". This method does
    ''' not call ChangeValueFieldsFromPS, so tbD_PS is left as it was.
    ''' </summary>
    Private Sub ChangeFieldsFromCurrentRowGridOplata()

        ' FindStringExact returns -1 when no item matches, so an unknown currency clears the
        ' selection instead of keeping the previous one.
        cmbKOD_VAL.SelectedIndex = cmbKOD_VAL.FindStringExact(GridOplata.CurrentRow.Cells("VALP").FormattedValue.ToString)

        tbSUM_VIOLATION.Text = GridOplata.CurrentRow.Cells("SUMP").FormattedValue.ToString
        ' Reformats the sum text in place. GridRF does the same, while GridVO, GridPD, GridUK and
        ' GridMOD show the cell text as it is.
        Common.FormatInputSum(tbSUM_VIOLATION, 22)

        ' Nulls are tested on Value, because FormattedValue turns a database null into display
        ' text.
        If Not IsDBNull(GridOplata.CurrentRow.Cells("N_PS").Value) Then

            cmbPS.SelectedIndex = cmbPS.FindStringExact(GridOplata.CurrentRow.Cells("N_PS").FormattedValue.ToString)

        Else

            cmbPS.SelectedIndex = -1

        End If

        If Not IsDBNull(GridOplata.CurrentRow.Cells("N_KONTR_PS_DOG").Value) Then

            tbN_KONTR.Text = GridOplata.CurrentRow.Cells("N_KONTR_PS_DOG").FormattedValue.ToString

        Else

            If Not IsDBNull(GridOplata.CurrentRow.Cells("N_KONTR").Value) Then

                tbN_KONTR.Text = GridOplata.CurrentRow.Cells("N_KONTR").FormattedValue.ToString

            Else

                tbN_KONTR.Text = ""

            End If

        End If

        If Not IsDBNull(GridOplata.CurrentRow.Cells("D_KONTR_PS_DOG").Value) Then

            tbD_KONTR.Text = GridOplata.CurrentRow.Cells("D_KONTR_PS_DOG").FormattedValue.ToString

        Else

            If Not IsDBNull(GridOplata.CurrentRow.Cells("D_KONTR").Value) Then

                tbD_KONTR.Text = GridOplata.CurrentRow.Cells("D_KONTR").FormattedValue.ToString

            Else

                tbD_KONTR.Text = ""

            End If

        End If

    End Sub

    ''' <summary>
    ''' Sets currency, sum and passport from the VO_ columns. ChangeValueFieldsFromPS then fills the
    ''' passport date and contract fields from DS_PS, not from the grid.
    ''' </summary>
    Private Sub ChangeFieldsFromCurrentRowGridVO()

        cmbKOD_VAL.SelectedIndex = cmbKOD_VAL.FindStringExact(GridVO.CurrentRow.Cells("VO_VALP").FormattedValue.ToString)

        tbSUM_VIOLATION.Text = GridVO.CurrentRow.Cells("VO_SUMP").FormattedValue.ToString

        cmbPS.SelectedIndex = cmbPS.FindStringExact(GridVO.CurrentRow.Cells("VO_N_PS").FormattedValue.ToString)

        ChangeValueFieldsFromPS()

    End Sub

    ''' <summary>
    ''' Same mapping as the VO grid, using the PD_ columns of GridPD.
    ''' </summary>
    Private Sub ChangeFieldsFromCurrentRowGridPD()

        cmbKOD_VAL.SelectedIndex = cmbKOD_VAL.FindStringExact(GridPD.CurrentRow.Cells("PD_VALP").FormattedValue.ToString)

        tbSUM_VIOLATION.Text = GridPD.CurrentRow.Cells("PD_SUMP").FormattedValue.ToString

        cmbPS.SelectedIndex = cmbPS.FindStringExact(GridPD.CurrentRow.Cells("PD_N_PS").FormattedValue.ToString)

        ChangeValueFieldsFromPS()

    End Sub

    ''' <summary>
    ''' Sets the currency by assigning the fixed text "643" instead of looking it up in the row. The
    ''' sum comes from RF_SUM_RUB and is reformatted like the payment grid.
    ''' </summary>
    Private Sub ChangeFieldsFromCurrentRowGridRF()

        cmbKOD_VAL.Text = "643"
        tbSUM_VIOLATION.Text = GridRF.CurrentRow.Cells("RF_SUM_RUB").FormattedValue.ToString
        Common.FormatInputSum(tbSUM_VIOLATION, 22)
        cmbPS.SelectedIndex = cmbPS.FindStringExact(GridRF.CurrentRow.Cells("RF_N_PS").FormattedValue.ToString)

        ChangeValueFieldsFromPS()

    End Sub

    ''' <summary>
    ''' Copies currency and sum only when UK_SUMK is positive. For example, UK_SUMK 0 leaves the
    ''' currency unselected (-1) and the sum empty. The passport is always taken.
    ''' </summary>
    Private Sub ChangeFieldsFromCurrentRowGridUK()

        If CDbl(GridUK.CurrentRow.Cells("UK_SUMK").FormattedValue) > 0 Then

            cmbKOD_VAL.SelectedIndex = cmbKOD_VAL.FindStringExact(GridUK.CurrentRow.Cells("UK_KVALK").FormattedValue.ToString)

            tbSUM_VIOLATION.Text = GridUK.CurrentRow.Cells("UK_SUMK").FormattedValue.ToString

        Else

            cmbKOD_VAL.SelectedIndex = -1
            tbSUM_VIOLATION.Text = ""

        End If

        ' As in the other grids, ChangeValueFieldsFromPS refreshes the passport date and contract
        ' fields here.
        cmbPS.SelectedIndex = cmbPS.FindStringExact(GridUK.CurrentRow.Cells("UK_N_PS").FormattedValue.ToString)

        ChangeValueFieldsFromPS()

    End Sub

    ''' <summary>
    ''' Same mapping as the VO grid, but reads the MOD_KVALK and MOD_SUMK columns of GridMOD.
    ''' </summary>
    Private Sub ChangeFieldsFromCurrentRowGridMOD()

        cmbKOD_VAL.SelectedIndex = cmbKOD_VAL.FindStringExact(GridMOD.CurrentRow.Cells("MOD_KVALK").FormattedValue.ToString)

        tbSUM_VIOLATION.Text = GridMOD.CurrentRow.Cells("MOD_SUMK").FormattedValue.ToString

        cmbPS.SelectedIndex = cmbPS.FindStringExact(GridMOD.CurrentRow.Cells("MOD_N_PS").FormattedValue.ToString)

        ChangeValueFieldsFromPS()

    End Sub


    ''' <summary>
    ''' Fills GridVO from SPR_VAL_OPR_SELECT_308P and follows the same load, reselect and
    ''' fill-or-clear sequence as FillGridForOplata.
    ''' </summary>
    Private Sub FillGridForSPR_VAL_OPR()

        GridCount = 0

        Try

            Dim cmd As SqlCommand = Sql.NewSqlCommand("dbo.SPR_VAL_OPR_SELECT_308P", CommandType.StoredProcedure)
            Dim prms As SqlParameterCollection = cmd.Parameters

            prms.AddWithValue("@BANK_ID", Bank.ID)
            prms.AddWithValue("@RESIDENT_ID", DS_Residents.Tables(0).Rows(cmbResident.SelectedIndex)("RESIDENT_ID"))

            Dim Result As BCCAS.Security.ExecuteQueryInfo

            Result = BCCAS.Security.Sql.ExecuteQuery(cmd)

            If Result.Status <> 0 Then

                BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", Result.Error, Me.Text)
                Exit Sub

            End If

            ' When Row is set, the single reselect key is VO_ID, taken from Row's VO_ID cell.
            If Row IsNot Nothing Then

                GridVO.UpdateDataSource(Result.DT, BCCAS.Data.RowSelect.Single, If(Row.Cells("VO_ID").FormattedValue.ToString.Trim.Length > 0, _
                                        New BCCAS.Data.PrimaryKey() From {{"VO_ID", CInt(Row.Cells("VO_ID").FormattedValue)}}, Nothing), BCCAS.Data.UpdateSettings.Default)

            Else

                GridVO.UpdateDataSource(Result.DT)

            End If

            GridCount = GridVO.RowCount

            If GridCount > 0 Then

                tbDATE_VIOLATION.Text = ""
                tbDATE_DEF_VIOLATION.Text = ""
                ChangeFieldsFromCurrentRowGridVO()


            Else

                ClearViolationsRekvizite()

            End If

        Catch ex As Exception

            ' Unlike the payment grid's loader, this loader passes the exception object to the
            ' message helper and does not reset the cursor in Finally.
            BCCAS.Message.Error("Ошибка при выполнении хранимой процедуры SPR_VAL_OPR_SELECT_308P.", ex, Text)

        Finally

            Common.gConString.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Fills GridPD from SPR_CONFIRM_SELECT_308P and follows the same sequence as the other
    ''' loaders.
    ''' </summary>
    Private Sub FillGridForSPR_CONFIRM()

        GridCount = 0

        Try

            Dim cmd As SqlCommand = Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_308P", CommandType.StoredProcedure)
            Dim prms As SqlParameterCollection = cmd.Parameters

            prms.AddWithValue("@BANK_ID", Bank.ID)
            prms.AddWithValue("@RESIDENT_ID", DS_Residents.Tables(0).Rows(cmbResident.SelectedIndex)("RESIDENT_ID"))

            Dim Result As BCCAS.Security.ExecuteQueryInfo

            Result = BCCAS.Security.Sql.ExecuteQuery(cmd)

            If Result.Status <> 0 Then

                BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", Result.Error, Me.Text)
                Exit Sub

            End If

            ' When Row is set, GridPD reselects by PD_ID, taken from Row's PD_ID cell.
            If Row IsNot Nothing Then

                GridPD.UpdateDataSource(Result.DT, BCCAS.Data.RowSelect.Single, If(Row.Cells("PD_ID").FormattedValue.ToString.Trim.Length > 0, _
                                        New BCCAS.Data.PrimaryKey() From {{"PD_ID", CInt(Row.Cells("PD_ID").FormattedValue)}}, Nothing), BCCAS.Data.UpdateSettings.Default)

            Else

                GridPD.UpdateDataSource(Result.DT)

            End If


            GridCount = GridPD.RowCount

            If GridCount > 0 Then

                tbDATE_VIOLATION.Text = ""
                tbDATE_DEF_VIOLATION.Text = ""
                ChangeFieldsFromCurrentRowGridPD()

            Else

                ClearViolationsRekvizite()

            End If

        Catch ex As Exception

            BCCAS.Message.Error("Ошибка при выполнении хранимой процедуры SPR_CONFIRM_SELECT_308P.", ex, Text)

        Finally

            Common.gConString.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Fills GridRF from SPR_RUB_SELECT_308P and follows the same sequence as the other loaders.
    ''' </summary>
    Private Sub FillGridForSPR_RUB()

        GridCount = 0

        Try

            Dim cmd As SqlCommand = Sql.NewSqlCommand("dbo.SPR_RUB_SELECT_308P", CommandType.StoredProcedure)
            Dim prms As SqlParameterCollection = cmd.Parameters

            prms.AddWithValue("@BANK_ID", Bank.ID)
            prms.AddWithValue("@RESIDENT_ID", DS_Residents.Tables(0).Rows(cmbResident.SelectedIndex)("RESIDENT_ID"))

            Dim Result As BCCAS.Security.ExecuteQueryInfo

            Result = BCCAS.Security.Sql.ExecuteQuery(cmd)

            If Result.Status <> 0 Then

                BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", Result.Error, Me.Text)
                Exit Sub

            End If

            ' The key columns differ in name between Row and GridRF. Row's SPR_NUMBER and SPR_NPP
            ' become RF_SPR_ID and RF_NPP, and both cells must be non-blank for a key to be built.
            If Row IsNot Nothing Then

                GridRF.UpdateDataSource(Result.DT, BCCAS.Data.RowSelect.Single, If(Row.Cells("SPR_NUMBER").FormattedValue.ToString.Trim.Length > 0 And Row.Cells("SPR_NPP").FormattedValue.ToString.Trim.Length > 0, _
                                        New BCCAS.Data.PrimaryKey() From {{"RF_SPR_ID", CInt(Row.Cells("SPR_NUMBER").FormattedValue)}, {"RF_NPP", CInt(Row.Cells("SPR_NPP").FormattedValue)}}, Nothing), BCCAS.Data.UpdateSettings.Default)

            Else

                GridRF.UpdateDataSource(Result.DT)

            End If


            GridCount = GridRF.RowCount

            If GridCount > 0 Then

                tbDATE_VIOLATION.Text = ""
                tbDATE_DEF_VIOLATION.Text = ""
                ChangeFieldsFromCurrentRowGridRF()

            Else

                ClearViolationsRekvizite()

            End If

        Catch ex As Exception

            BCCAS.Message.Error("Ошибка при выполнении хранимой процедуры SPR_RUB_SELECT_308P.", ex, Text)

        Finally

            Common.gConString.Close()

        End Try

    End Sub

    Private Sub FillGridForPS()

        GridCount = 0

        Try

            Dim cmd As SqlCommand = Sql.NewSqlCommand("dbo.PS_SELECT", CommandType.StoredProcedure)
            Dim prms As SqlParameterCollection = cmd.Parameters

            prms.AddWithValue("@BANK_ID", Bank.ID)
            prms.AddWithValue("@RESIDENT_ID", DS_Residents.Tables(0).Rows(cmbResident.SelectedIndex)("RESIDENT_ID"))
            prms.AddWithValue("@TYPE", 0)

            Dim Result As BCCAS.Security.ExecuteQueryInfo

            Result = BCCAS.Security.Sql.ExecuteQuery(cmd)

            If Result.Status <> 0 Then

                BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", Result.Error, Me.Text)
                Exit Sub

            End If

            ' Row's SPR_PS_ID is used as the UK_PS_ID key when reselecting a GridUK row.
            If Row IsNot Nothing Then

                GridUK.UpdateDataSource(Result.DT, BCCAS.Data.RowSelect.Single, If(Row.Cells("SPR_PS_ID").FormattedValue.ToString.Trim.Length > 0, _
                                        New BCCAS.Data.PrimaryKey() From {{"UK_PS_ID", CInt(Row.Cells("SPR_PS_ID").FormattedValue)}}, Nothing), BCCAS.Data.UpdateSettings.Default)

            Else

                GridUK.UpdateDataSource(Result.DT)

            End If

            GridCount = GridUK.RowCount

            If GridCount > 0 Then

                tbDATE_VIOLATION.Text = ""
                tbDATE_DEF_VIOLATION.Text = ""
                ChangeFieldsFromCurrentRowGridUK()

            Else

                ClearViolationsRekvizite()

            End If

        Catch ex As Exception

            BCCAS.Message.Error("Ошибка при выполнении хранимой процедуры PS_SELECT.", ex, Text)

        Finally

            Common.gConString.Close()

        End Try


    End Sub

    ''' <summary>
    ''' Refreshes the passport date and contract fields from DS_PS row i, where i is
    ''' cmbPS.SelectedIndex.
    ''' </summary>
    Private Sub ChangeValueFieldsFromPS()

        Dim i As Integer = 0

        ' The three fields are cleared first, so a missing or short passport selection leaves them
        ' empty instead of showing another row's data.
        tbD_PS.Text = ""
        tbN_KONTR.Text = ""
        tbD_KONTR.Text = ""

        i = cmbPS.SelectedIndex

        ' Row i is read only when an item is selected and the trimmed combo text is exactly 22
        ' characters; any other length leaves the fields empty.
        If i >= 0 And cmbPS.Text.Trim.Length = 22 Then

            If Not IsDBNull(DS_PS.Tables(0).Rows(i)("D_PS")) Then
                ' D_PS may be null and is guarded. When present it is shown as
                ' day.month.four-digit-year.
                tbD_PS.Text = Format(DS_PS.Tables(0).Rows(i)("D_PS"), "dd.MM.yyyy")
            End If

            ' ToString turns a database null into an empty string, so N_KONTR needs no null test.
            tbN_KONTR.Text = DS_PS.Tables(0).Rows(i)("N_KONTR").ToString

            tbD_KONTR.Text = Format(DS_PS.Tables(0).Rows(i)("D_KONTR"), "dd.MM.yyyy")

        End If

    End Sub


    ''' <summary>
    ''' Fills GridMOD from PS_MOD_SELECT_308P. The reselect key pairs Row's SPR_PS_ID, as MOD_PS_ID,
    ''' with MOD_ID, and both cells must be non-blank.
    ''' </summary>
    Private Sub FillGridForPS_MOD()

        GridCount = 0

        Try

            Dim cmd As SqlCommand = Sql.NewSqlCommand("dbo.PS_MOD_SELECT_308P", CommandType.StoredProcedure)
            Dim prms As SqlParameterCollection = cmd.Parameters

            prms.AddWithValue("@BANK_ID", Bank.ID)
            prms.AddWithValue("@RESIDENT_ID", DS_Residents.Tables(0).Rows(cmbResident.SelectedIndex)("RESIDENT_ID"))

            Dim Result As BCCAS.Security.ExecuteQueryInfo

            Result = BCCAS.Security.Sql.ExecuteQuery(cmd)

            If Result.Status <> 0 Then

                BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", Result.Error, Me.Text)
                Exit Sub

            End If

            If Row IsNot Nothing Then

                GridMOD.UpdateDataSource(Result.DT, BCCAS.Data.RowSelect.Single, If(Row.Cells("SPR_PS_ID").FormattedValue.ToString.Trim.Length > 0 And Row.Cells("MOD_ID").FormattedValue.ToString.Trim.Length > 0, _
                                         New BCCAS.Data.PrimaryKey() From {{"MOD_PS_ID", CInt(Row.Cells("SPR_PS_ID").FormattedValue)}, {"MOD_ID", CInt(Row.Cells("MOD_ID").FormattedValue)}}, Nothing), BCCAS.Data.UpdateSettings.Default)

            Else

                GridMOD.UpdateDataSource(Result.DT)

            End If

            GridCount = GridMOD.RowCount

            If GridCount > 0 Then

                tbDATE_VIOLATION.Text = ""
                tbDATE_DEF_VIOLATION.Text = ""
                ChangeFieldsFromCurrentRowGridMOD()

            Else

                ClearViolationsRekvizite()

            End If

        Catch ex As Exception

            BCCAS.Message.Error("Ошибка при выполнении хранимой процедуры PS_MOD_SELECT_308P.", ex, Text)

        Finally

            Common.gConString.Close()

        End Try


    End Sub


    ''' <summary>
    ''' CurrentCellChanged also fires on moves within the same row and while the grid is rebound.
    ''' The CurrentRow check skips the moments when no row is current, such as an emptied grid.
    ''' </summary>
    Private Sub GridOplata_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridOplata.CurrentCellChanged

        If GridOplata.CurrentRow IsNot Nothing Then

            tbDATE_VIOLATION.Text = ""
            tbDATE_DEF_VIOLATION.Text = ""

            ChangeFieldsFromCurrentRowGridOplata()

        End If

    End Sub

    ''' <summary>
    ''' Same refresh for GridVO: the dates are cleared, then the fields are copied from the new
    ''' current row.
    ''' </summary>
    Private Sub GridVO_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridVO.CurrentCellChanged

        If GridVO.CurrentRow IsNot Nothing Then

            tbDATE_VIOLATION.Text = ""
            tbDATE_DEF_VIOLATION.Text = ""

            ChangeFieldsFromCurrentRowGridVO()

        End If

    End Sub

    ''' <summary>
    ''' Same refresh for GridPD when its current cell moves.
    ''' </summary>
    Private Sub GridPD_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridPD.CurrentCellChanged

        If GridPD.CurrentRow IsNot Nothing Then

            tbDATE_VIOLATION.Text = ""
            tbDATE_DEF_VIOLATION.Text = ""

            ChangeFieldsFromCurrentRowGridPD()

        End If

    End Sub

    ''' <summary>
    ''' Same refresh for GridRF. The fixed currency text is applied again on every move.
    ''' </summary>
    Private Sub GridRF_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridRF.CurrentCellChanged

        If GridRF.CurrentRow IsNot Nothing Then

            tbDATE_VIOLATION.Text = ""
            tbDATE_DEF_VIOLATION.Text = ""

            ChangeFieldsFromCurrentRowGridRF()

        End If

    End Sub

    ''' <summary>
    ''' Same refresh for GridUK. A row whose UK_SUMK is not positive clears the currency and sum.
    ''' </summary>
    Private Sub GridUK_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridUK.CurrentCellChanged

        If GridUK.CurrentRow IsNot Nothing Then

            tbDATE_VIOLATION.Text = ""
            tbDATE_DEF_VIOLATION.Text = ""

            ChangeFieldsFromCurrentRowGridUK()

        End If


    End Sub

    ''' <summary>
    ''' Same refresh for GridMOD when its current cell moves.
    ''' </summary>
    Private Sub GridMOD_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMOD.CurrentCellChanged

        If GridMOD.CurrentRow IsNot Nothing Then

            tbDATE_VIOLATION.Text = ""
            tbDATE_DEF_VIOLATION.Text = ""

            ChangeFieldsFromCurrentRowGridMOD()

        End If

    End Sub

End Class
