' Builds the full parameter list for the procedure call made through the given command, reading
' every value from the form's controls and private fields. Blank text becomes DBNull, dates are
' parsed from day.month.year text, ticked flags become "*", and several combo boxes contribute
' only their leading characters. The parameter set is not fixed: each signer block sends either a
' stored ID or free text, the grid block adds three parameters only when rows exist, and @PS_ID is
' an input when editing but an output otherwise. @PS_ID (when output), @RC and @ERR_MSG hold
' values only after the command has run.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Text
Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Data.DBTable
Imports BCCAS.Messages
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Partial Public Class FrmUK_Credit
    Inherits System.Windows.Forms.Form

#Region "Methods"

#Region "Store Procedures Interaction"

    ''' <summary>
    ''' Only fills sc.Parameters and executes nothing, so the command must be run afterwards to get
    ''' the outputs. A parse or conversion error on any field throws partway through, and the
    ''' parameters added before it stay in the collection.
    ''' </summary>
    Private Sub AddParametersUK(ByRef sc As SqlCommand)
        With sc.Parameters
            ' Bank and user IDs come from Current, not from any control on the form.
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            ' This is the pattern for most text fields. The text is trimmed, and an empty result
            ' goes as DBNull while anything else goes trimmed, so a box holding only spaces is
            ' saved as NULL.
            .AddWithValue("@NAMEB_OFORM", If(tbNAMEB_OFORM.Text.Trim.Length <= 0, DBNull.Value, tbNAMEB_OFORM.Text.Trim))
            ' Date fields follow the same blank rule. Non-empty text is parsed by
            ' BCCAS.Convert.Date.FromString with the pattern dd.MM.yyyy.
            .AddWithValue("@D_PS", If(tbD_UK.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbD_UK.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
            ' The number is built from five parts. For example, "15", "1234" and "0001", a
            ' contract code text starting with "1" and a residence text starting with "2" give
            ' "15/1234/0001/1/2". The first part is not trimmed, and both combo boxes need
            ' non-empty text, since Substring(0, 1) throws on an empty string.
            .AddWithValue("@N_PS", tbN_UK.Text & "/" & tbRegN1.Text.Trim & "/" & tbRegN2.Text.Trim & "/" & cmbContractCode.Text.Substring(0, 1) & "/" & cmbPR_RES.Text.Substring(0, 1)) ''добавляем "/" между 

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
            .AddWithValue("@DGR", If(tbDGR.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbDGR.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
            .AddWithValue("@INN", If(tbINN.Text.Trim.Length <= 0, DBNull.Value, tbINN.Text.Trim))
            .AddWithValue("@KPP", If(tbKPP.Text.Trim.Length <= 0, DBNull.Value, tbKPP.Text.Trim))
            ' _dog_id and _dog_npp are sent as the form holds them, with no blank-to-NULL mapping.
            .AddWithValue("@DOG_ID", _dog_id)
            .AddWithValue("@DOG_NPP", _dog_npp)
            .AddWithValue("@N_PS_DR", If(tbN_PS_DR.Text.Trim.Length <= 0, DBNull.Value, tbN_PS_DR.Text.Trim))
            .AddWithValue("@D_CLOSE_DR", If(tbD_CLOSE_DR.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbD_CLOSE_DR.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
            .AddWithValue("@F2_R61_G1", If(tbF2_R61_G1.Text.Trim.Length <= 0, DBNull.Value, tbF2_R61_G1.Text.Trim))
            ' Only the first six characters of the chosen entry are sent, so non-empty text
            ' shorter than six characters throws here.
            .AddWithValue("@F2_R61_G2", If(cmbF2_R61_G2.Text.Trim.Length <= 0, DBNull.Value, cmbF2_R61_G2.Text.Trim.Substring(0, 6)))
            .AddWithValue("@F2_R61_G3", If(tbF2_R61_G3.Text.Trim.Length <= 0, DBNull.Value, tbF2_R61_G3.Text.Trim))
            .AddWithValue("@F2_R61_G4", If(tbF2_R61_G4.Text.Trim.Length <= 0, DBNull.Value, tbF2_R61_G4.Text.Trim))
            .AddWithValue("@F2_R8_2", If(tbF2_R8_2.Text.Trim.Length <= 0, DBNull.Value, tbF2_R8_2.Text.Trim))
            ' The R62 pair is all or nothing: code and amount go only when both are filled, and
            ' otherwise both are DBNull. The amount is converted with CDbl, which follows the
            ' current culture's number format and throws on non-numeric text.
            .AddWithValue("@F2_R62_G1", If(cmbF2_R62_G1.Text.Trim.Length <= 0 OrElse tbF2_R62_G2.Text.Trim.Length <= 0, DBNull.Value, cmbF2_R62_G1.Text.Trim))
            .AddWithValue("@F2_R62_G2", If(tbF2_R62_G2.Text.Trim.Length > 0 AndAlso cmbF2_R62_G1.Text.Trim.Length > 0, CDbl(tbF2_R62_G2.Text.Trim), DBNull.Value))
            .AddWithValue("@F2_R62_G3_DATE", If(tbF2_R62_G3_DATE.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbF2_R62_G3_DATE.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
            ' Unlike most fields, the length test here is on untrimmed text. Only the first
            ' character is sent.
            .AddWithValue("@INITIAL_DEBT_KOD", If(cmbINITIAL_DEBT_KOD.Text.Length <= 0, DBNull.Value, cmbINITIAL_DEBT_KOD.Text.Substring(0, 1)))
            ' The two parts are joined with "/" only when the first is filled. An empty second
            ' part still yields a value ending in "/", while an empty first part drops both.
            .AddWithValue("@INITIAL_DEBT_REGNB", If(tbINITIAL_DEBT_REGNB1.Text.Trim.Length <= 0, DBNull.Value, tbINITIAL_DEBT_REGNB1.Text.Trim & "/" & tbINITIAL_DEBT_REGNB2.Text.Trim))
            .AddWithValue("@INITIAL_DEBT_N_PS", If(tbINITIAL_DEBT_N_PS.Text.Trim.Length <= 0, DBNull.Value, tbINITIAL_DEBT_N_PS.Text.Trim))
            ' Check boxes map to "*" when ticked and to DBNull when clear.
            .AddWithValue("@F2_R9_1_1", If(Not chkF2_R9_1_1.Checked, DBNull.Value, "*"))
            .AddWithValue("@F2_R9_1_2", If(Not chkF2_R9_1_2.Checked, DBNull.Value, "*"))
            .AddWithValue("@F2_R66_INVEST", If(Not chkF2_R66_INVEST.Checked, DBNull.Value, "*"))
            ' Same CDbl conversion as the R62 amount: blank goes as DBNull, and non-numeric text
            ' throws.
            .AddWithValue("@F2_R67_SUM", If(tbF2_R67_SUM.Text.Trim.Length > 0, CDbl(tbF2_R67_SUM.Text.Trim), DBNull.Value))
            ' The P_ group repeats the address and registration set above, read from the tb8_
            ' controls with the same blank-to-NULL rule.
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
            .AddWithValue("@P_DGR", If(tb8_DGR.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tb8_DGR.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
            .AddWithValue("@P_INN", If(tb8_INN.Text.Trim.Length <= 0, DBNull.Value, tb8_INN.Text.Trim))
            .AddWithValue("@P_KPP", If(tb8_KPP.Text.Trim.Length <= 0, DBNull.Value, tb8_KPP.Text.Trim))
            .AddWithValue("@P_DOCUMENT_NUMBER", If(tbDOCUMENT_NUMBER.Text.Trim.Length <= 0, DBNull.Value, tbDOCUMENT_NUMBER.Text.Trim))
            .AddWithValue("@P_DOCUMENT_DATE", If(tbDOCUMENT_DATE.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbDOCUMENT_DATE.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
            ' Index 0 counts as no choice and sends DBNull. Any later index is sent one lower, so
            ' index 3 sends 2.
            .AddWithValue("@P_PRIZ_CREDITOR", If(cmbP_PRIZ_CREDITOR.SelectedIndex > 0, cmbP_PRIZ_CREDITOR.SelectedIndex - 1.ToString, DBNull.Value))
            .AddWithValue("@P_KODS", If(cmbP_KODS.Text.Trim.Length <= 0, DBNull.Value, cmbP_KODS.Text.Trim))
            ' Only the first character of the document type text is sent.
            .AddWithValue("@TYPE_DOC_PRED", If(cmbTYPE_DOC_PRED.Text.Trim.Length <= 0, DBNull.Value, cmbTYPE_DOC_PRED.Text.Trim.Substring(0, 1)))
            .AddWithValue("@DATE_DOC_PRED", If(tbDATE_DOC_PRED.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbDATE_DOC_PRED.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
            .AddWithValue("@PRIM", If(tbPRIM.Text.Trim.Length <= 0, DBNull.Value, tbPRIM.Text.Trim))
            .AddWithValue("@D_PRED", If(tbD_PRED.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbD_PRED.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
            .AddWithValue("@D_PRED_PROJECT_DOG", If(tbD_PRED_PROJECT_DOG.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbD_PRED_PROJECT_DOG.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
            .AddWithValue("@D_PRED_SIGNED_DOG", If(tbD_PRED_SIGNED_DOG.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbD_PRED_SIGNED_DOG.Text.Trim, "dd.MM.yyyy"), DBNull.Value))

            '*********от заемщика доверенное лицо*****************************************************************************************************************

            If cmbFIOUpolnomB.SelectedItem IsNot Nothing AndAlso DirectCast(cmbFIOUpolnomB.SelectedItem, System.Data.DataRowView)("DOL").ToString = Me.tbDOLUpolnomB.Text Then
                .AddWithValue("@UPOLNOMB_ID", DirectCast(cmbFIOUpolnomB.SelectedItem, System.Data.DataRowView)("UPOLNOMB_ID"))
            Else
                .AddWithValue("@FIO_UPOLNOMB", If(cmbFIOUpolnomB.Text.Trim.Length <= 0, DBNull.Value, cmbFIOUpolnomB.Text.Trim))
                .AddWithValue("@DOL_UPOLNOMB", If(tbDOLUpolnomB.Text.Trim.Length <= 0, DBNull.Value, tbDOLUpolnomB.Text.Trim))
            End If

            .AddWithValue("@D_UPOLNOMB", If(tbDatePodpisiB.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbDatePodpisiB.Text.Trim, "dd.MM.yyyy"), DBNull.Value))

            '*********от Банка-1 ******* *****************************************************************************************************************

            If cmbFIOUpolnomR1.SelectedItem IsNot Nothing AndAlso DirectCast(cmbFIOUpolnomR1.SelectedItem, System.Data.DataRowView)("DOL").ToString = Me.tbDOLUpolnomR1.Text Then
                .AddWithValue("@UPOLNOMR_ID1", DirectCast(cmbFIOUpolnomR1.SelectedItem, System.Data.DataRowView)("UPOLNOMR_ID"))
            Else
                .AddWithValue("@FIO_UPOLNOMR1", If(cmbFIOUpolnomR1.Text.Trim.Length <= 0, DBNull.Value, cmbFIOUpolnomR1.Text.Trim))
                .AddWithValue("@DOL_UPOLNOMR1", If(tbDOLUpolnomR1.Text.Trim.Length <= 0, DBNull.Value, tbDOLUpolnomR1.Text.Trim))
            End If

            .AddWithValue("@D_UPOLNOMR1", If(tbDatePodpisiR1.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbDatePodpisiR1.Text.Trim, "dd.MM.yyyy"), DBNull.Value))

            '********от  Банка-2******************************************************************************************************************************

            If cmbFIOUpolnomR2.SelectedItem IsNot Nothing AndAlso DirectCast(cmbFIOUpolnomR2.SelectedItem, System.Data.DataRowView)("DOL").ToString = Me.tbDOLUpolnomR2.Text Then
                .AddWithValue("@UPOLNOMR_ID2", DirectCast(cmbFIOUpolnomR2.SelectedItem, System.Data.DataRowView)("UPOLNOMR_ID"))
            Else
                .AddWithValue("@FIO_UPOLNOMR2", If(cmbFIOUpolnomR2.Text.Trim.Length <= 0, DBNull.Value, cmbFIOUpolnomR2.Text.Trim))
                .AddWithValue("@DOL_UPOLNOMR2", If(tbDOLUpolnomR2.Text.Trim.Length <= 0, DBNull.Value, tbDOLUpolnomR2.Text.Trim))
            End If

            .AddWithValue("@D_UPOLNOMR2", If(tbDatePodpisiR2.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbDatePodpisiR2.Text.Trim, "dd.MM.yyyy"), DBNull.Value))

            ' продление
            If gridPerevod.RowCount > 0 Then
                Dim row As DataGridViewRow = gridPerevod.Rows(gridPerevod.RowCount - 1) 'последняя строка
                ' Values come from each cell's FormattedValue, the text the grid shows, so a
                ' displayed date must read as dd.MM.yyyy to parse.
                .AddWithValue("@D_OFORM_PEREVOD", If(row.Cells("D_OFORM_PEREVOD").FormattedValue.ToString.Length > 0, BCCAS.Convert.Date.FromString(CStr(row.Cells("D_OFORM_PEREVOD").FormattedValue), "dd.MM.yyyy"), DBNull.Value))
                .AddWithValue("@D_CLOSE", If(row.Cells("D_CLOSE").FormattedValue.ToString.Length > 0, BCCAS.Convert.Date.FromString(CStr(row.Cells("D_CLOSE").FormattedValue), "dd.MM.yyyy"), DBNull.Value))
                ' O_CLOSE is passed as the shown value itself, without parsing.
                .AddWithValue("@O_CLOSE", If(row.Cells("O_CLOSE").FormattedValue.ToString.Length > 0, row.Cells("O_CLOSE").FormattedValue, DBNull.Value))
            End If
            ' Sent as the constant "2" on every save from this form, independent of any control.
            .AddWithValue("@PRIZ_138", "2")
            .AddWithValue("@PRIZ_NOT_USE", If(Not chkPRIZ_NOT_USE.Checked, DBNull.Value, "*"))
            .AddWithValue("@UID", Current.User.UID)
            .AddWithValue("@U_ISB_ID", If(tbU_ISB_ID.Text.Trim.Length <= 0, DBNull.Value, tbU_ISB_ID.Text.Trim))
            ' When editing, the existing _ps_id is sent as input. Otherwise @PS_ID is an Int
            ' output, so the procedure can return its value after execution.
            If Me._userOperation = Action.Edit Then
                .AddWithValue("@PS_ID", _ps_id)
            Else
                .Add("@PS_ID", SqlDbType.Int).Direction = ParameterDirection.Output
            End If
            ' @RC and @ERR_MSG are outputs in every case. ERR_MSG gets an explicit size of 1000
            ' because SqlClient rejects variable-length output parameters left at size zero.
            .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
            .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
        End With
    End Sub

#End Region

#End Region

End Class
