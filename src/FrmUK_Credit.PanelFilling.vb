' Loads the credit card form's controls: FillSections binds the section selector,
' FillResidentTypes and FillLIBOR fill combo lists, and Fill_PS copies one card row into text
' boxes, combos and check boxes. Fill_PS also calls FillDogovorInfo with the same row. The two
' methods also set the form fields _dog_id, _dog_npp, _dog_type and _pr_close for other code in
' the class. Fill_PS selects combo entries only by searching items already in those combos, so
' their lists must be filled before it runs. Dates are shown as dd.MM.yyyy text, and a null date
' gives an empty box.
Imports ClosedXML
Imports ClosedXML.Excel
Imports BCCAS.Data


Partial Public Class FrmUK_Credit
    Inherits System.Windows.Forms.Form

#Region "Controls"

#End Region

    ''' <summary>
    ''' Builds a two-column table where Name is shown to the user and Value is the section code. In
    ''' view mode only R1 and DOP are offered; in any other mode seven sections are listed, ending
    ''' with DOP and 4512U.
    ''' </summary>
    Private Sub FillSections()
        Dim dtSec As New DataTable
        dtSec.Columns.Add("Name", GetType(String))
        dtSec.Columns.Add("Value", GetType(String))

        If _userOperation = Action.View Then
            dtSec.Rows.Add("ВБК. Раздел I. Учетная информация", "R1")
            dtSec.Rows.Add("Справочная информация", "DOP")
        Else
            dtSec.Rows.Add("ВБК. Раздел I. Учетная информация", "R1")
            dtSec.Rows.Add("ВБК. Раздел II. Сведения о платежах", "R2")
            dtSec.Rows.Add("ВБК. Раздел III. Сведения об исполнении обязательств по основному долгу по иным основаниям, отличным от проведения расчетов в денежной форме", "R3")
            dtSec.Rows.Add("ВБК. Раздел IV. Расчет задолженности по основному долгу", "R4")
            dtSec.Rows.Add("ВБК. Раздел V. Сведения о контроле исполнения требований ст. 19 закона РФ 173-ФЗ", "R5")
            dtSec.Rows.Add("Справочная информация", "DOP")
            dtSec.Rows.Add("Ежедневная передача (4512-У)", "4512U")
        End If


        cmbVBKSection.Items.Clear()
        ' DisplayMember and ValueMember are set before DataSource, so the binding uses them as
        ' soon as the table is attached.
        cmbVBKSection.DisplayMember = "Name"
        cmbVBKSection.ValueMember = "Value"
        cmbVBKSection.DataSource = dtSec

    End Sub
    ''' <summary>
    ''' Item "0" comes first and codes 1 to 3 follow. Fill_PS selects here with FindString on one
    ''' character of N_PS, which is a prefix match, so "1" selects the item that begins "1    -".
    ''' </summary>
    Private Sub FillResidentTypes()
        cmbPR_RES.Items.Clear()
        cmbPR_RES.Items.Add("0")
        cmbPR_RES.Items.Add("1    -  юридическое лицо или его филиал")
        cmbPR_RES.Items.Add("2    -  физическое лицо – индивидуальный предприниматель")
        cmbPR_RES.Items.Add("3    -  физическое лицо, занимающееся в установленном законодательством РФ порядке частной практикой")
    End Sub
    ''' <summary>
    ''' When sKODV is empty, VALW_GetKodLat is not called and s1 stays empty. Everything after
    ''' LIBORRead depends on the value s1 holds at that point.
    ''' </summary>
    Private Sub FillLIBOR(sKODV As String)
        Dim s1 As String = ""

        If sKODV.Length > 0 Then
            VALW_GetKodLat(sKODV, s1)
        End If

        cmbF2_R61_G2.Items.Clear()

        LIBORRead(cmbF2_R61_G2, s1)

        ' With no code in s1, the combo text is blanked even if LIBORRead put text into it.
        If s1.Length = 0 Then
            cmbF2_R61_G2.Text = ""
            Exit Sub
        End If

        ' Keeps the first three characters and appends s1. For example, text "ABCD" with s1 "XY"
        ' becomes "ABCXY". The length test keeps Substring(0, 3) in range.
        If cmbF2_R61_G2.Text.Length > 2 Then
            cmbF2_R61_G2.Text = cmbF2_R61_G2.Text.Substring(0, 3) & s1
        End If

    End Sub

    ''' <summary>
    ''' Copies the card row into the controls, mostly one column to one control. Columns read with
    ''' ToString give an empty string when null.
    ''' </summary>
    Private Sub Fill_PS(ByVal row As DataRow)

        tbNAMEB_OFORM.Text = row.Item("NAMEB_OFORM").ToString
        ' N_PS is sliced by fixed positions: characters 0 to 7, 9 to 12 and 14 to 17, then single
        ' characters at 19 and 21. The characters at 8, 13, 18 and 20 are skipped. A value shorter
        ' than 22 characters makes Substring throw.
        tbN_UK.Text = CType(row.Item("N_PS").ToString, String).Substring(0, 8)
        tbRegN1.Text = CType(row.Item("N_PS").ToString, String).Substring(9, 4)
        tbRegN2.Text = CType(row.Item("N_PS").ToString, String).Substring(14, 4)
        cmbContractCode.SelectedIndex = cmbContractCode.FindString(CType(row.Item("N_PS").ToString, String).Substring(19, 1))
        cmbPR_RES.SelectedIndex = cmbPR_RES.FindString(CType(row.Item("N_PS").ToString, String).Substring(21, 1))

        tbD_UK.Text = If(Not IsDBNull(row.Item("D_PS")), Format(row.Item("D_PS"), "dd.MM.yyyy"), "")
        tbD_PRED.Text = If(Not IsDBNull(row.Item("D_PRED")), Format(row.Item("D_PRED"), "dd.MM.yyyy"), "")
        tbNameR.Text = row.Item("NAMER").ToString
        tbSub.Text = row.Item("SUB").ToString
        tbRegion.Text = row.Item("REGION").ToString
        tbCity.Text = row.Item("CITY").ToString
        tbPunkt.Text = row.Item("PUNKT").ToString
        tbStreet.Text = row.Item("STREET").ToString
        tbHouse.Text = row.Item("HOUSE").ToString
        tbKorpus.Text = row.Item("KORPUS").ToString
        tbOffice.Text = row.Item("OFFICE").ToString
        tbOGRN.Text = row.Item("OGRN").ToString
        tbDGR.Text = If(Not IsDBNull(row.Item("DGR")), Format(row.Item("DGR"), "dd.MM.yyyy"), "")
        tbINN.Text = row.Item("INN").ToString
        tbKPP.Text = row.Item("KPP").ToString

        ' A null id or sequence number is stored as 0.
        _dog_id = If(Not IsDBNull(row.Item("DOG_ID")), CInt(row.Item("DOG_ID")), 0)
        _dog_npp = If(Not IsDBNull(row.Item("DOG_NPP")), CInt(row.Item("DOG_NPP")), 0)

        FillDogovorInfo(row)

        tbN_PS_DR.Text = row.Item("N_PS_DR").ToString
        tbD_CLOSE_DR.Text = If(Not IsDBNull(row.Item("D_CLOSE_DR")), Format(row.Item("D_CLOSE_DR"), "dd.MM.yyyy"), "")

        ' Each column name joins two field names with "___". The single stored value is shown in
        ' one control.
        tbF2_R61_G1.Text = row.Item("F2_R61_G1___F2_R8_1_G1").ToString
        cmbF2_R61_G2.Text = row.Item("F2_R61_G2___F2_R8_1_G2").ToString
        tbF2_R61_G3.Text = row.Item("F2_R61_G3___F2_R8_1_G3").ToString
        tbF2_R61_G4.Text = row.Item("F2_R61_G4___F2_R8_1_G4").ToString
        tbF2_R8_2.Text = row.Item("F2_R8_2").ToString

        cmbF2_R62_G1.Text = row.Item("F2_R62_G1___F2_R8_3_G1").ToString
        tbF2_R62_G2.Text = row.Item("F2_R62_G2___F2_R8_3_G2").ToString
        tbF2_R62_G3_DATE.Text = If(Not IsDBNull(row.Item("F2_R62_G3_DATE___F2_R8_3_G3_DATE")), Format(row.Item("F2_R62_G3_DATE___F2_R8_3_G3_DATE"), "dd.MM.yyyy"), "")

        cmbINITIAL_DEBT_KOD.SelectedIndex = cmbINITIAL_DEBT_KOD.FindString(row.Item("INITIAL_DEBT_KOD").ToString)

        ' A non-empty value is read as characters 0 to 3 and 5 to 8, so it must be at least 9
        ' characters long. An empty value leaves both boxes as they were.
        If row.Item("INITIAL_DEBT_REGNB").ToString.Length > 0 Then

            tbINITIAL_DEBT_REGNB1.Text = row.Item("INITIAL_DEBT_REGNB").ToString.Substring(0, 4)
            tbINITIAL_DEBT_REGNB2.Text = row.Item("INITIAL_DEBT_REGNB").ToString.Substring(5, 4)

        End If

        tbINITIAL_DEBT_N_PS.Text = row.Item("INITIAL_DEBT_N_PS").ToString

        ' A box is checked whenever the column holds any non-null value, whatever that value is.
        chkF2_R9_1_1.Checked = If(Not IsDBNull(row.Item("F2_R9_1_1")), True, False)
        chkF2_R9_1_2.Checked = If(Not IsDBNull(row.Item("F2_R9_1_2")), True, False)

        chkF2_R66_INVEST.Checked = If(Not IsDBNull(row.Item("F2_R66_INVEST___F2_R9_3_INVEST")), True, False)
        tbF2_R67_SUM.Text = row.Item("F2_R67_SUM___F2_R9_4_SUM").ToString

        tb8_NameR.Text = row.Item("P_NAMER").ToString
        tb8_Sub.Text = row.Item("P_SUB").ToString
        tb8_Region.Text = row.Item("P_REGION").ToString
        tb8_City.Text = row.Item("P_CITY").ToString
        tb8_Punkt.Text = row.Item("P_PUNKT").ToString
        tb8_Street.Text = row.Item("P_STREET").ToString
        tb8_House.Text = row.Item("P_HOUSE").ToString
        tb8_Korpus.Text = row.Item("P_KORPUS").ToString
        tb8_Office.Text = row.Item("P_OFFICE").ToString
        tb8_OGRN.Text = row.Item("P_OGRN").ToString
        tb8_DGR.Text = If(Not IsDBNull(row.Item("P_DGR")), Format(row.Item("P_DGR"), "dd.MM.yyyy"), "")
        tb8_INN.Text = row.Item("P_INN").ToString
        tb8_KPP.Text = row.Item("P_KPP").ToString

        tbDOCUMENT_NUMBER.Text = row.Item("P_DOCUMENT_NUMBER").ToString
        tbDOCUMENT_DATE.Text = If(Not IsDBNull(row.Item("P_DOCUMENT_DATE")), Format(row.Item("P_DOCUMENT_DATE"), "dd.MM.yyyy"), "")

        ' The stored code is shifted by one to get the list index, so a stored 0 selects index 1.
        ' A null selects index 0.
        cmbP_PRIZ_CREDITOR.SelectedIndex = If(Not IsDBNull(row.Item("P_PRIZ_CREDITOR")), CInt(row.Item("P_PRIZ_CREDITOR") + 1), 0)

        ' The match is on the first column of each bound row. When no row matches, FirstOrDefault
        ' gives Nothing and no item is selected. A card saved without the country (tab 9 left empty) selects none.
        If row.Item("P_KODS").ToString.Length > 0 Then
            ' The code combo and the name combo use the same key, so both show the same country.
            ' The column value must convert to Decimal.
            cmbP_KODS.SelectedItem = cmbP_KODS.Items.Cast(Of System.Data.DataRowView)().FirstOrDefault(Function(m) m(0) = CDec(row.Item("P_KODS")))
            cmbP_KODS_Name.SelectedItem = cmbP_KODS_Name.Items.Cast(Of System.Data.DataRowView)().FirstOrDefault(Function(m) m(0) = CDec(row.Item("P_KODS")))
        End If

        chkPRIZ_NOT_USE.Checked = If(Not IsDBNull(row.Item("PRIZ_NOT_USE")), True, False)
        ' The stored type is trimmed before the prefix search. A null sets the index to -1, which
        ' clears the selection.
        cmbTYPE_DOC_PRED.SelectedIndex = If(Not IsDBNull(row.Item("TYPE_DOC_PRED")), cmbTYPE_DOC_PRED.FindString(row.Item("TYPE_DOC_PRED").ToString.Trim), -1)
        tbDATE_DOC_PRED.Text = If(Not IsDBNull(row.Item("DATE_DOC_PRED")), Format(row.Item("DATE_DOC_PRED"), "dd.MM.yyyy"), "")
        tbD_PRED_PROJECT_DOG.Text = If(Not IsDBNull(row.Item("D_PRED_PROJECT_DOG")), Format(row.Item("D_PRED_PROJECT_DOG"), "dd.MM.yyyy"), "")
        tbD_PRED_SIGNED_DOG.Text = If(Not IsDBNull(row.Item("D_PRED_SIGNED_DOG")), Format(row.Item("D_PRED_SIGNED_DOG"), "dd.MM.yyyy"), "")
        ' Load and authorisation stamps keep hours and minutes, unlike the other dates.
        tbD_LOAD.Text = If(Not IsDBNull(row.Item("D_LOAD")), Format(row.Item("D_LOAD"), "dd.MM.yyyy HH:mm"), "")
        tbD_AUTHORISE.Text = If(Not IsDBNull(row.Item("D_AUTHORISE")), Format(row.Item("D_AUTHORISE"), "dd.MM.yyyy HH:mm"), "")

        tbU_ISB_ID.Text = row.Item("U_ISB_ID").ToString
        tbPRIM.Text = row.Item("PRIM").ToString

        ' Signer combos follow the P_KODS pattern. When the id column is empty, the current
        ' selection is left unchanged rather than cleared.
        If row.Item("UPOLNOMB_ID").ToString.Length > 0 Then
            cmbFIOUpolnomB.SelectedItem = cmbFIOUpolnomB.Items.Cast(Of System.Data.DataRowView)().FirstOrDefault(Function(m) m(0) = CDec(row.Item("UPOLNOMB_ID")))
        End If

        If row.Item("UPOLNOMR_ID1").ToString.Length > 0 Then
            cmbFIOUpolnomR1.SelectedItem = cmbFIOUpolnomR1.Items.Cast(Of System.Data.DataRowView)().FirstOrDefault(Function(m) m(0) = CDec(row.Item("UPOLNOMR_ID1")))
        End If

        If row.Item("UPOLNOMR_ID2").ToString.Length > 0 Then
            cmbFIOUpolnomR2.SelectedItem = cmbFIOUpolnomR2.Items.Cast(Of System.Data.DataRowView)().FirstOrDefault(Function(m) m(0) = CDec(row.Item("UPOLNOMR_ID2")))
        End If

        tbDatePodpisiB.Text = If(Not IsDBNull(row.Item("D_UPOLNOMB")), Format(row.Item("D_UPOLNOMB"), "dd.MM.yyyy"), "")
        tbDatePodpisiR1.Text = If(Not IsDBNull(row.Item("D_UPOLNOMR1")), Format(row.Item("D_UPOLNOMR1"), "dd.MM.yyyy"), "")
        tbDatePodpisiR2.Text = If(Not IsDBNull(row.Item("D_UPOLNOMR2")), Format(row.Item("D_UPOLNOMR2"), "dd.MM.yyyy"), "")

        tbD_REC_SEND.Text = If(Not IsDBNull(row.Item("D_REC_SEND_FTS")), Format(row.Item("D_REC_SEND_FTS"), "dd.MM.yyyy"), "")
        tbPRIM_REC_SEND.Text = row.Item("PRIM_REC_SEND_FTS").ToString

        ' _pr_close is only ever set to True here. A row without PR_CLOSE leaves whatever value
        ' the field already had.
        If row.Item("PR_CLOSE").ToString.Length > 0 Then
            _pr_close = True
        End If


    End Sub

    ''' <summary>
    ''' Fills the contract fields from the same row Fill_PS received. The contract type goes to
    ''' _dog_type as text, and an empty string when null.
    ''' </summary>
    Private Sub FillDogovorInfo(row As DataRow)
        tbN_KONTR.Text = row.Item("N_KONTR").ToString
        tbN_DOPSOGL.Text = row.Item("N_DOPSOGL").ToString
        tbD_KONTR.Text = If(Not IsDBNull(row.Item("D_KONTR")), Format(row.Item("D_KONTR"), "dd.MM.yyyy"), "")
        tbD_DOPSOGL.Text = If(Not IsDBNull(row.Item("D_DOPSOGL")), Format(row.Item("D_DOPSOGL"), "dd.MM.yyyy"), "")
        tbKVALK.Text = row.Item("KVALK").ToString
        tbSUMK.Text = row.Item("SUMK").ToString
        tbD_END.Text = If(Not IsDBNull(row.Item("D_END")), Format(row.Item("D_END"), "dd.MM.yyyy"), "")
        tbR3_G7.Text = row.Item("R3_G7").ToString
        tbF2_R3_G8.Text = row.Item("F2_R3_G8").ToString
        tbF2_R3_G10.Text = row.Item("F2_R3_G10___F2_R3_1_G9").ToString
        _dog_type = row.Item("VID_KONTR").ToString
    End Sub

    ''' <summary>
    ''' The table is passed unchanged to the grid's UpdateDataSource, and no columns are read here.
    ''' </summary>
    Private Sub FillPartners(DT As DataTable)
        gridPartners.UpdateDataSource(DT)
    End Sub

End Class
