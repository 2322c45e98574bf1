' Loads the contract card's panel from data: it builds the section selector, fills the
' resident-type list, copies one contract record into the form's controls, and passes the partner
' table to the grid. Fill_PS reads a single DataRow, hands the contract fields to FillDogovorInfo,
' and stores ids and flags in the shared fields _dog_id, _dog_npp, _dog_type and _pr_close. Many
' controls are selected by looking up their existing items, so cmbContractCode, cmbPR_RES (via
' FillResidentTypes), cmb7_2 and the lookup combos must already be filled before Fill_PS runs.
Imports BCCAS.Data
Imports System.Web
Imports ClosedXML.Excel
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports BCCAS.Data.CustomControls
Imports System.Security.Cryptography
Imports Microsoft.VisualBasic.FileIO


Partial Public Class FrmUK_Contract
    Inherits System.Windows.Forms.Form

#Region "Main Funcions - Updating Panel"
    ''' <summary>
    ''' Builds a two-column table in which Name is the text shown and Value is the section code. A
    ''' novation operation gets only R1 and DOP, while every other operation gets R1 to R5, DOP and
    ''' 4512U.
    ''' </summary>
    Private Sub FillSections()
        Dim sections As New DataTable
        sections.Columns.Add(New DataColumn("Name", GetType(String)))
        sections.Columns.Add(New DataColumn("Value", GetType(String)))

        If _userOperation = Action.UK_Novation Then
            sections.Rows.Add("ВБК. Раздел I. Учетная информация", "R1")
            sections.Rows.Add("Справочная(информация)", "DOP")
        Else
            sections.Rows.Add("ВБК. Раздел I. Учетная информация", "R1")
            sections.Rows.Add("ВБК. Раздел II. Сведения о платежах", "R2")
            sections.Rows.Add("ВБК. Раздел III. Сведения о подтверждающих документах", "R3")
            sections.Rows.Add("ВБК. Раздел IV. Сведения о контроле исполнения требований ст. 19 закона РФ 173-ФЗ", "R4")
            sections.Rows.Add("ВБК. Раздел V. Итоговые данные расчетов по контракту", "R5")
            sections.Rows.Add("Справочная информация", "DOP")
            sections.Rows.Add("Ежедневная передача (4512-У)", "4512U")
            ' This reads the contract code as it stands when the method runs. The 172U entry
            ' appears only when its first character is "1" or "9"; a new card, with no code yet, has none.
            If cmbContractCode.Text.StartsWith("1") Or cmbContractCode.Text.StartsWith("9") Then sections.Rows.Add("Информация о соблюдении порядка оплаты поставки природного газа", "172U")

        End If

        ' DisplayMember and ValueMember are set before DataSource, so the list shows Name and
        ' SelectedValue returns the code, for example "R2".
        cmbVBKSection.Items.Clear()
        cmbVBKSection.DisplayMember = "Name"
        cmbVBKSection.ValueMember = "Value"
        cmbVBKSection.DataSource = sections
    End Sub

    ''' <summary>
    ''' Each entry begins with its digit, so Fill_PS can pick an entry with FindString on a single
    ''' character, for instance "2" selects the second code entry.
    ''' </summary>
    Private Sub FillResidentTypes()
        cmbPR_RES.Items.Clear()
        cmbPR_RES.Items.Add("0")
        cmbPR_RES.Items.Add("1    -  юридическое лицо или его филиал")
        cmbPR_RES.Items.Add("2    -  физическое лицо – индивидуальный предприниматель")
        cmbPR_RES.Items.Add("3    -  физическое лицо, занимающееся в установленном законодательством РФ порядке частной практикой")
    End Sub

    Private Sub Fill_PS(ByVal row As DataRow)
        tbNAMEB_OFORM.Text = row("NAMEB_OFORM").ToString()
        ' N_PS is split by fixed positions: characters 0–7, 9–12 and 14–17, then single characters
        ' at 19 and 21, with positions 8, 13, 18 and 20 skipped. The value must be at least 22
        ' characters long, or Substring throws ArgumentOutOfRangeException.
        tbN_UK.Text = row("N_PS").ToString().Substring(0, 8)
        tbRegN1.Text = row("N_PS").ToString().Substring(9, 4)
        tbRegN2.Text = row("N_PS").ToString().Substring(14, 4)
        ' FindString returns the first item whose text starts with that character, or -1 when none
        ' does, which clears the selection.
        cmbContractCode.SelectedIndex = cmbContractCode.FindString(row("N_PS").ToString().Substring(19, 1))
        cmbPR_RES.SelectedIndex = cmbPR_RES.FindString(row("N_PS").ToString().Substring(21, 1))

        ' Each date column follows this pattern: DBNull gives an empty box, and any other value is
        ' formatted as dd.MM.yyyy.
        tbD_UK.Text = If(Not IsDBNull(row("D_PS")), Format(row("D_PS"), "dd.MM.yyyy"), "")
        tbD_PRED.Text = If(Not IsDBNull(row("D_PRED")), Format(row("D_PRED"), "dd.MM.yyyy"), "")

        tbNameR.Text = row("NAMER").ToString()
        tbSub.Text = row("SUB").ToString()
        tbRegion.Text = row("REGION").ToString()
        tbCity.Text = row("CITY").ToString()
        tbPunkt.Text = row("PUNKT").ToString()
        tbStreet.Text = row("STREET").ToString()
        tbHouse.Text = row("HOUSE").ToString()
        tbKorpus.Text = row("KORPUS").ToString()
        tbOffice.Text = row("OFFICE").ToString()
        tbOGRN.Text = row("OGRN").ToString()
        tbDGR.Text = If(Not IsDBNull(row("DGR")), Format(row("DGR"), "dd.MM.yyyy"), "")
        tbINN.Text = row("INN").ToString()
        tbKPP.Text = row("KPP").ToString()

        'Информация о договоре.
        _dog_id = If(Not IsDBNull(row("DOG_ID")), CInt(row("DOG_ID")), 0)
        _dog_npp = If(Not IsDBNull(row("DOG_NPP")), CInt(row("DOG_NPP")), 0)
        ' A DBNull id or sequence number is stored as 0. The contract fields come from the same
        ' row, and FillDogovorInfo also sets _dog_type.
        FillDogovorInfo(row)

        tbN_PS_DR.Text = row("N_PS_DR").ToString()
        tbD_CLOSE_DR.Text = If(Not IsDBNull(row("D_CLOSE_DR")), Format(row("D_CLOSE_DR"), "dd.MM.yyyy"), "")

        '7.1
        chk7_1.Checked = Not IsDBNull(row("F1_VBK_R7_2_1_PRIZ"))
        ' Any non-null value in F1_VBK_R7_2_1_PRIZ ticks 7.1 and enables the day-code combo.
        ' Otherwise the combo keeps its previous selection but is disabled.
        cmb7_2.Enabled = chk7_1.Checked
        If cmb7_2.Enabled Then
            ' An empty code gives -1 (no selection) instead of a prefix search on an empty string.
            cmb7_2.SelectedIndex = If(row("F1_7_2_KOD_DAYS").ToString().Length = 0, -1, cmb7_2.FindString(row("F1_7_2_KOD_DAYS").ToString()))
        End If



        tb8_NameR.Text = row("P_NAMER").ToString()
        tb8_Sub.Text = row("P_SUB").ToString()
        tb8_Region.Text = row("P_REGION").ToString()
        tb8_City.Text = row("P_CITY").ToString()
        tb8_Punkt.Text = row("P_PUNKT").ToString()
        tb8_Street.Text = row("P_STREET").ToString()
        tb8_House.Text = row("P_HOUSE").ToString()
        tb8_Korpus.Text = row("P_KORPUS").ToString()
        tb8_Office.Text = row("P_OFFICE").ToString()
        tb8_OGRN.Text = row("P_OGRN").ToString()
        tb8_DGR.Text = If(Not IsDBNull(row("P_DGR")), Format(row("P_DGR"), "dd.MM.yyyy"), "")
        tb8_INN.Text = row("P_INN").ToString()
        tb8_KPP.Text = row("P_KPP").ToString()

        tbDOCUMENT_NUMBER.Text = row("P_DOCUMENT_NUMBER").ToString()
        tbDOCUMENT_DATE.Text = If(Not IsDBNull(row("P_DOCUMENT_DATE")), Format(row("P_DOCUMENT_DATE"), "dd.MM.yyyy"), "")

        ' Stored values are shifted by one: 0 selects index 1 and 1 selects index 2. Index 0 is
        ' kept for DBNull.
        cmbP_PRIZ_CREDITOR.SelectedIndex = If(Not IsDBNull(row("P_PRIZ_CREDITOR")), CInt(row("P_PRIZ_CREDITOR") + 1), 0)

        ' Both combos are matched against the same P_KODS value by their KOD column. Items must be DataRowView, which means the combos are bound to
        ' a table. FirstOrDefault gives Nothing on no match, and that clears the selection.
        cmbP_KODS.SelectedItem = cmbP_KODS.Items.Cast(Of DataRowView).FirstOrDefault(Function(i) CType(i.Row, DataRow)("KOD").ToString() = row("P_KODS").ToString())
        cmbP_KODS_Name.SelectedItem = cmbP_KODS_Name.Items.Cast(Of DataRowView).FirstOrDefault(Function(i) CType(i.Row, DataRow)("KOD").ToString() = row("P_KODS").ToString())

        chkPRIZ_NOT_USE.Checked = Not IsDBNull(row("PRIZ_NOT_USE"))
        cmbTYPE_DOC_PRED.SelectedIndex = If(Not IsDBNull(row("TYPE_DOC_PRED")), cmbTYPE_DOC_PRED.FindString(row("TYPE_DOC_PRED").ToString().Trim), -1)
        tbDATE_DOC_PRED.Text = If(Not IsDBNull(row("DATE_DOC_PRED")), Format(row("DATE_DOC_PRED"), "dd.MM.yyyy"), "")
        tbD_PRED_PROJECT_DOG.Text = If(Not IsDBNull(row("D_PRED_PROJECT_DOG")), Format(row("D_PRED_PROJECT_DOG"), "dd.MM.yyyy"), "")
        tbD_PRED_SIGNED_DOG.Text = If(Not IsDBNull(row("D_PRED_SIGNED_DOG")), Format(row("D_PRED_SIGNED_DOG"), "dd.MM.yyyy"), "")

        ' The two boxes are set from one column. DBNull clears both, "*" ticks both, and any other
        ' non-null value ticks only the PDZ box.
        If IsDBNull(row("PR_SALDO")) Then
            chkPR_SALDO.Checked = False
            chkPR_SALDO_PDZ.Checked = False
        Else
            chkPR_SALDO.Checked = row("PR_SALDO").ToString() = "*"
            chkPR_SALDO_PDZ.Checked = True
        End If

        ' Load and authorisation stamps keep hours and minutes, unlike the other dates.
        tbD_LOAD.Text = If(Not IsDBNull(row("D_LOAD")), Format(row("D_LOAD"), "dd.MM.yyyy HH:mm"), "")
        tbD_AUTHORISE.Text = If(Not IsDBNull(row("D_AUTHORISE")), Format(row("D_AUTHORISE"), "dd.MM.yyyy HH:mm"), "")
        tbU_ISB_ID.Text = row("U_ISB_ID").ToString()

        tbPRIM.Text = row("PRIM").ToString()

        ' An empty id leaves the current selection untouched, whereas the P_KODS lookup above
        ' clears it when nothing matches. A non-empty id that matches nothing yields Nothing and
        ' clears the selection.
        If row("UPOLNOMB_ID").ToString().Length > 0 Then
            cmbFIOUpolnomB.SelectedItem = cmbFIOUpolnomB.Items.Cast(Of DataRowView).FirstOrDefault(Function(i) CType(i.Row, DataRow)("ID").ToString() = row("UPOLNOMB_ID").ToString())
        End If
        If row("UPOLNOMR_ID1").ToString().Length > 0 Then
            cmbFIOUpolnomR1.SelectedItem = cmbFIOUpolnomR1.Items.Cast(Of DataRowView).FirstOrDefault(Function(i) CType(i.Row, DataRow)("ID").ToString() = row("UPOLNOMR_ID1").ToString())
        End If

        If row("UPOLNOMR_ID2").ToString().Length > 0 Then
            cmbFIOUpolnomR2.SelectedItem = cmbFIOUpolnomR2.Items.Cast(Of DataRowView).FirstOrDefault(Function(i) CType(i.Row, DataRow)("ID").ToString() = row("UPOLNOMR_ID2").ToString())
        End If

        tbDatePodpisiB.Text = If(Not IsDBNull(row("D_UPOLNOMB")), Format(row("D_UPOLNOMB"), "dd.MM.yyyy"), "")
        tbDatePodpisiR1.Text = If(Not IsDBNull(row("D_UPOLNOMR1")), Format(row("D_UPOLNOMR1"), "dd.MM.yyyy"), "")
        tbDatePodpisiR2.Text = If(Not IsDBNull(row("D_UPOLNOMR2")), Format(row("D_UPOLNOMR2"), "dd.MM.yyyy"), "")
        tbD_REC_SEND.Text = If(Not IsDBNull(row("D_REC_SEND_FTS")), Format(row("D_REC_SEND_FTS"), "dd.MM.yyyy"), "")
        tbPRIM_REC_SEND.Text = row("PRIM_REC_SEND_FTS").ToString()
        ' This only ever sets the flag. An empty PR_CLOSE leaves _pr_close as it was before the
        ' call.
        If row("PR_CLOSE").ToString().Length > 0 Then _pr_close = True
    End Sub

    ''' <summary>
    ''' Fills the contract number, supplement, dates, currency, amount and end date from the row
    ''' passed by Fill_PS. It also keeps VID_KONTR as text in _dog_type, so DBNull becomes an empty
    ''' string.
    ''' </summary>
    Private Sub FillDogovorInfo(ByVal row As DataRow)

        tbN_KONTR.Text = row("N_KONTR").ToString()
        tbN_DOPSOGL.Text = row("N_DOPSOGL").ToString()
        tbD_KONTR.Text = If(Not IsDBNull(row("D_KONTR")), Format(row("D_KONTR"), "dd.MM.yyyy"), "")
        tbD_DOPSOGL.Text = If(Not IsDBNull(row("D_DOPSOGL")), Format(row("D_DOPSOGL"), "dd.MM.yyyy"), "")
        tbKVALK.Text = row("KVALK").ToString()
        tbSUMK.Text = row("SUMK").ToString()
        tbD_END.Text = If(Not IsDBNull(row("D_END")), Format(row("D_END"), "dd.MM.yyyy"), "")
        _dog_type = row("VID_KONTR").ToString()
    End Sub
    ''' <summary>
    ''' Passes the table to the grid as given, with no filtering or copying done here.
    ''' </summary>
    Private Sub FillPartners(ByVal DT As DataTable)

        gridPartners.UpdateDataSource(DT)

    End Sub

#End Region

End Class
