' Fills a SqlCommand's parameter collection from the contract form's controls and the form's own
' ID fields; the command is then run elsewhere. Text boxes are trimmed and sent as DBNull when
' blank, dates are parsed from dd.MM.yyyy text, and check boxes become "*" or DBNull. For each of
' the three cmbFIOUpolnom combo boxes, either the selected row's ID or the typed name and position
' is sent, never both. @PS_ID (when not editing), @RC, @ERR_MSG and the in/out @U_ISB_ID return
' values in sc.Parameters once the command has run.
#Region "Imports"

Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Data.Common
Imports BCCAS.ERROR_SQL

#End Region

Partial Public Class FrmUK_Contract
    Inherits System.Windows.Forms.Form

#Region "Declarations"
#End Region

#Region "Controls"
#End Region

#Region "Procedures"

    ''' <summary>
    ''' Only appends parameters: it neither clears nor executes sc, so the caller sets the command
    ''' text, runs it, and then reads the output parameters from sc.Parameters.
    ''' </summary>
    Private Sub AddParametersUK(ByRef sc As SqlClient.SqlCommand)
        With sc.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            ' Blank-to-DBNull rule used for every text field below: "   " trims to length 0 and
            ' sends DBNull, while " ABC " sends "ABC".
            .AddWithValue("@NAMEB_OFORM", If(tbNAMEB_OFORM.Text.Trim.Length <= 0, DBNull.Value, tbNAMEB_OFORM.Text.Trim))


            ' Dates go through Convert.Date.FromString with the fixed day.month.year pattern, and
            ' an empty box sends DBNull; the same rule applies to every date parameter in this
            ' method.
            .AddWithValue("@D_PS", If(tbD_UK.Text.Trim.Length > 0, Convert.Date.FromString(tbD_UK.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
            ' Five parts joined by "/": tbN_UK as typed (not trimmed), the two trimmed tbRegN
            ' values, and the first character of each combo's text. Example: "12", "A", "B", a
            ' contract code starting with "1" and a resident value starting with "2" give
            ' "12/A/B/1/2". Both combo texts must be non-empty, because Substring(0, 1) throws on
            ' an empty string.
            .AddWithValue("@N_PS", tbN_UK.Text & "/" & tbRegN1.Text.Trim() & "/" & tbRegN2.Text.Trim() & "/" & cmbContractCode.Text.Substring(0, 1) & "/" & cmbPR_RES.Text.Substring(0, 1))
            .AddWithValue("@NAMER", If(tbNameR.Text.Trim.Length <= 0, DBNull.Value, tbNameR.Text.Trim))
            .AddWithValue("@SUB", If(tbSub.Text.Trim.Length <= 0, DBNull.Value, tbSub.Text.Trim))
            .AddWithValue("@REGION", If(tbRegion.Text.Trim.Length <= 0, DBNull.Value, tbRegion.Text.Trim))
            .AddWithValue("@CITY", If(tbCity.Text.Trim.Length <= 0, DBNull.Value, tbCity.Text.Trim))
            .AddWithValue("@PUNKT", If(tbPunkt.Text.Trim.Length <= 0, DBNull.Value, tbPunkt.Text.Trim))
            .AddWithValue("@STREET", If(tbStreet.Text.Trim.Length <= 0, DBNull.Value, tbStreet.Text.Trim))
            .AddWithValue("@HOUSE", If(tbHouse.Text.Trim.Length <= 0, DBNull.Value, tbHouse.Text.Trim))
            .AddWithValue("@KORPUS", If(tbKorpus.Text.Trim.Length <= 0, DBNull.Value, tbKorpus.Text.Trim))
            .AddWithValue("@OFFICE", If(tbOffice.Text.Trim.Length <= 0, DBNull.Value, tbOffice.Text.Trim))
            .AddWithValue("@OGRN", If(tbOGRN.Text.Trim.Length <= 0, DBNull.Value, tbOGRN.Text.Trim))

            .AddWithValue("@DGR", If(tbDGR.Text.Trim.Length > 0, Convert.Date.FromString(tbDGR.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
            .AddWithValue("@INN", If(tbINN.Text.Trim.Length <= 0, DBNull.Value, tbINN.Text.Trim))
            .AddWithValue("@KPP", If(tbKPP.Text.Trim.Length <= 0, DBNull.Value, tbKPP.Text.Trim))
            .AddWithValue("@DOG_ID", _dog_id)
            .AddWithValue("@DOG_NPP", _dog_npp)
            .AddWithValue("@N_PS_DR", If(tbN_PS_DR.Text.Trim.Length <= 0, DBNull.Value, tbN_PS_DR.Text.Trim))
            .AddWithValue("@D_CLOSE_DR", If(tbD_CLOSE_DR.Text.Trim.Length > 0, Convert.Date.FromString(tbD_CLOSE_DR.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
            ' Checked sends "*" and unchecked sends DBNull; @PRIZ_NOT_USE below follows the same
            ' rule.
            .AddWithValue("@F1_VBK_R7_2_1_PRIZ", If(chk7_1.Checked = False, DBNull.Value, "*"))
            ' Only the first character of the trimmed combo text is sent.
            .AddWithValue("@F1_7_2_KOD_DAYS", If(cmb7_2.Text.Trim.Length <= 0, DBNull.Value, cmb7_2.Text.Trim.Substring(0, 1)))

            ' The @P_ block takes the same kinds of fields as the block above, but from the tb8_
            ' controls, and applies the same blank and date rules.
            .AddWithValue("@P_NAMER", If(tb8_NameR.Text.Trim.Length <= 0, DBNull.Value, tb8_NameR.Text.Trim))
            .AddWithValue("@P_SUB", If(tb8_Sub.Text.Trim.Length <= 0, DBNull.Value, tb8_Sub.Text.Trim))
            .AddWithValue("@P_REGION", If(tb8_Region.Text.Trim.Length <= 0, DBNull.Value, tb8_Region.Text.Trim))
            .AddWithValue("@P_CITY", If(tb8_City.Text.Trim.Length <= 0, DBNull.Value, tb8_City.Text.Trim))
            .AddWithValue("@P_PUNKT", If(tb8_Punkt.Text.Trim.Length <= 0, DBNull.Value, tb8_Punkt.Text.Trim))
            .AddWithValue("@P_STREET", If(tb8_Street.Text.Trim.Length <= 0, DBNull.Value, tb8_Street.Text.Trim))
            .AddWithValue("@P_HOUSE", If(tb8_House.Text.Trim.Length <= 0, DBNull.Value, tb8_House.Text.Trim))
            .AddWithValue("@P_KORPUS", If(tb8_Korpus.Text.Trim.Length <= 0, DBNull.Value, tb8_Korpus.Text.Trim))
            .AddWithValue("@P_OFFICE", If(tb8_Office.Text.Trim.Length <= 0, DBNull.Value, tb8_Office.Text.Trim))
            .AddWithValue("@P_OGRN", If(tb8_OGRN.Text.Trim.Length <= 0, DBNull.Value, tb8_OGRN.Text.Trim))
            .AddWithValue("@P_DGR", If(tb8_DGR.Text.Trim.Length > 0, Convert.Date.FromString(tb8_DGR.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
            .AddWithValue("@P_INN", If(tb8_INN.Text.Trim.Length <= 0, DBNull.Value, tb8_INN.Text.Trim))
            .AddWithValue("@P_KPP", If(tb8_KPP.Text.Trim.Length <= 0, DBNull.Value, tb8_KPP.Text.Trim))
            .AddWithValue("@P_DOCUMENT_NUMBER", If(tbDOCUMENT_NUMBER.Text.Trim.Length <= 0, DBNull.Value, tbDOCUMENT_NUMBER.Text.Trim))
            .AddWithValue("@P_DOCUMENT_DATE", If(tbDOCUMENT_DATE.Text.Trim.Length > 0, Convert.Date.FromString(tbDOCUMENT_DATE.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
            ' Index 0 sends DBNull, and any later index k sends k - 1, so selecting index 3 sends
            ' 2.
            .AddWithValue("@P_PRIZ_CREDITOR", If(cmbP_PRIZ_CREDITOR.SelectedIndex > 0, cmbP_PRIZ_CREDITOR.SelectedIndex - 1.ToString(), DBNull.Value))
            .AddWithValue("@P_KODS", If(cmbP_KODS.Text.Trim.Length <= 0, DBNull.Value, cmbP_KODS.Text.Trim))
            ' As with cmb7_2, only the leading character of the selected text is kept.
            .AddWithValue("@TYPE_DOC_PRED", If(cmbTYPE_DOC_PRED.Text.Trim.Length <= 0, DBNull.Value, cmbTYPE_DOC_PRED.Text.Trim.Substring(0, 1)))
            .AddWithValue("@DATE_DOC_PRED", If(tbDATE_DOC_PRED.Text.Trim.Length > 0, Convert.Date.FromString(tbDATE_DOC_PRED.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
            .AddWithValue("@PRIM", If(tbPRIM.Text.Trim.Length <= 0, DBNull.Value, tbPRIM.Text.Trim))

            .AddWithValue("@D_PRED", If(tbD_PRED.Text.Trim.Length > 0, Convert.Date.FromString(tbD_PRED.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
            .AddWithValue("@D_PRED_PROJECT_DOG", If(tbD_PRED_PROJECT_DOG.Text.Trim.Length > 0, Convert.Date.FromString(tbD_PRED_PROJECT_DOG.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
            .AddWithValue("@D_PRED_SIGNED_DOG", If(tbD_PRED_SIGNED_DOG.Text.Trim.Length > 0, Convert.Date.FromString(tbD_PRED_SIGNED_DOG.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
            ' Three outcomes: chkPR_SALDO checked sends "*" whatever chkPR_SALDO_PDZ says;
            ' otherwise a checked chkPR_SALDO_PDZ sends "1"; if neither is checked, DBNull is
            ' sent.
            .AddWithValue("@PR_SALDO", If(chkPR_SALDO.Checked = False, If(chkPR_SALDO_PDZ.Checked, "1", DBNull.Value), "*"))

            ' The stored ID is sent only when a row is selected and its DOL column equals the
            ' position box exactly, an untrimmed and case-sensitive comparison. If the user has
            ' edited the position, the typed FIO and DOL are sent instead and no @UPOLNOMB_ID is
            ' added.
            If cmbFIOUpolnomB.SelectedItem IsNot Nothing AndAlso CType(cmbFIOUpolnomB.SelectedItem, DataRowView)("DOL").ToString = tbDOLUpolnomB.Text Then
                .AddWithValue("@UPOLNOMB_ID", CType(cmbFIOUpolnomB.SelectedItem, DataRowView)("UPOLNOMB_ID"))
            Else
                .AddWithValue("@FIO_UPOLNOMB", If(cmbFIOUpolnomB.Text.Trim.Length <= 0, DBNull.Value, cmbFIOUpolnomB.Text.Trim))
                .AddWithValue("@DOL_UPOLNOMB", If(tbDOLUpolnomB.Text.Trim.Length <= 0, DBNull.Value, tbDOLUpolnomB.Text.Trim))
            End If
            ' The signature date is added in both branches above.
            .AddWithValue("@D_UPOLNOMB", If(tbDatePodpisiB.Text.Trim.Length > 0, Convert.Date.FromString(tbDatePodpisiB.Text.Trim, "dd.MM.yyyy"), DBNull.Value))

            ' Same selected-row-or-typed-text rule as above, reading UPOLNOMR_ID for the first R
            ' combo.
            If cmbFIOUpolnomR1.SelectedItem IsNot Nothing AndAlso CType(cmbFIOUpolnomR1.SelectedItem, DataRowView)("DOL").ToString = tbDOLUpolnomR1.Text Then
                .AddWithValue("@UPOLNOMR_ID1", CType(cmbFIOUpolnomR1.SelectedItem, DataRowView)("UPOLNOMR_ID"))
            Else
                .AddWithValue("@FIO_UPOLNOMR1", If(cmbFIOUpolnomR1.Text.Trim.Length <= 0, DBNull.Value, cmbFIOUpolnomR1.Text.Trim))
                .AddWithValue("@DOL_UPOLNOMR1", If(tbDOLUpolnomR1.Text.Trim.Length <= 0, DBNull.Value, tbDOLUpolnomR1.Text.Trim))
            End If
            .AddWithValue("@D_UPOLNOMR1", If(tbDatePodpisiR1.Text.Trim.Length > 0, Convert.Date.FromString(tbDatePodpisiR1.Text.Trim, "dd.MM.yyyy"), DBNull.Value))

            ' The same rule applies to the second R combo, with the ID read from the UPOLNOMR_ID
            ' column.
            If cmbFIOUpolnomR2.SelectedItem IsNot Nothing AndAlso CType(cmbFIOUpolnomR2.SelectedItem, DataRowView)("DOL").ToString = tbDOLUpolnomR2.Text Then
                .AddWithValue("@UPOLNOMR_ID2", CType(cmbFIOUpolnomR2.SelectedItem, DataRowView)("UPOLNOMR_ID"))
            Else
                .AddWithValue("@FIO_UPOLNOMR2", If(cmbFIOUpolnomR2.Text.Trim.Length <= 0, DBNull.Value, cmbFIOUpolnomR2.Text.Trim))
                .AddWithValue("@DOL_UPOLNOMR2", If(tbDOLUpolnomR2.Text.Trim.Length <= 0, DBNull.Value, tbDOLUpolnomR2.Text.Trim))
            End If
            .AddWithValue("@D_UPOLNOMR2", If(tbDatePodpisiR2.Text.Trim.Length > 0, Convert.Date.FromString(tbDatePodpisiR2.Text.Trim, "dd.MM.yyyy"), DBNull.Value))

            ' Only the last grid row is used. With no rows, the three transfer parameters are left
            ' out entirely rather than sent as DBNull.
            If gridPerevod.RowCount > 0 Then
                Dim row As DataGridViewRow
                row = gridPerevod.Rows(gridPerevod.RowCount - 1)
                ' Parsing uses each cell's FormattedValue, so it relies on the grid showing these
                ' dates as dd.MM.yyyy.
                .AddWithValue("@D_OFORM_PEREVOD", If(row.Cells("D_OFORM_PEREVOD").FormattedValue.ToString.Length > 0, Convert.Date.FromString(CType(row.Cells("D_OFORM_PEREVOD").FormattedValue, String), "dd.MM.yyyy"), DBNull.Value))
                .AddWithValue("@D_CLOSE", If(row.Cells("D_CLOSE").FormattedValue.ToString.Length > 0, Convert.Date.FromString(CType(row.Cells("D_CLOSE").FormattedValue, String), "dd.MM.yyyy"), DBNull.Value))
                ' O_CLOSE is passed as its displayed value without parsing.
                .AddWithValue("@O_CLOSE", If(row.Cells("O_CLOSE").FormattedValue.ToString.Length > 0, row.Cells("O_CLOSE").FormattedValue, DBNull.Value))
            End If

            ' This value is fixed at "2" for every call.
            .AddWithValue("@PRIZ_138", "2")
            .AddWithValue("@PRIZ_NOT_USE", If(chkPRIZ_NOT_USE.Checked = False, DBNull.Value, "*"))
            .AddWithValue("@UID", Current.User.UID)

            ' Declared explicitly as VarChar(40) InputOutput so the command can return a
            ' replacement value; a blank box sends DBNull in.
            With .Add(New SqlClient.SqlParameter("@U_ISB_ID", SqlDbType.VarChar, 40))
                .Value = If(tbU_ISB_ID.Text.Trim.Length <= 0, DBNull.Value, tbU_ISB_ID.Text.Trim)
                .Direction = ParameterDirection.InputOutput
            End With

            ' When editing, the existing _ps_id identifies the row. In any other mode @PS_ID is
            ' output-only, so the new ID can be read from it after execution.
            If _userOperation = Action.Edit Then .AddWithValue("@PS_ID", _ps_id) _
            Else .Add("@PS_ID", SqlDbType.Int).Direction = ParameterDirection.Output
            ' @RC and @ERR_MSG are always added as outputs; the 1000-character size caps how much
            ' of the message is read back.
            .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
            .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
        End With

    End Sub

#End Region

End Class
