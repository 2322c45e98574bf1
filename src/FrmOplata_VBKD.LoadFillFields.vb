' A payment-entry form loads one payment from a transfer record by id, or prepares a new one, and
' keeps its controls consistent with the selected PRIZ_138 index, the reference date and the
' passport number. Load fills every lookup list first, then either calls PrepareForAddOplata_VBK
' or copies the stored row into the controls with FillFields. TunerFields138I and
' TunerFieldsInBank run again when PRIZ_138, the reference date or the direction changes. They
' reload the direction and operation-code lists for the matching date and enable or clear the
' dependent fields. Several checks read the twentieth character of the passport number in tbN_PS.
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Security


Partial Public Class FrmOplata_VBKD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the stored procedure keyed by bank, resident, passport and payment id, and returns only
    ''' the first row. On a failed query or an empty result it shows an error and returns Nothing,
    ''' which Load treats as a signal to close the form.
    ''' </summary>
    Private Function ReadOplataVBK(OPL_VBK_ID As Integer) As DataRow
        Dim cmd = Current.Sql.NewSqlCommand("dbo.OPLATA_VBK_SELECT_BY_ID", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", RESIDENT_ID)
            .AddWithValue("@PS_ID", PS_ID)
            .AddWithValue("@OPL_VBK_ID", OPL_VBK_ID)
        End With
        Dim result = Sql.ExecuteQuery(cmd)
        If result.Status <> ExecuteCommandStatus.OK Then
            Message.Error("Ошибка чтения информации платежа из переводной ВБК.", result.Error, Text)
            Return Nothing
        End If
        ' An empty result with OK status means the payment is no longer there.
        If result.DT Is Nothing OrElse result.DT.Rows.Count = 0 Then
            Message.Error("Платёж из переводной ВБК не найден.", Text)
            Return Nothing
        End If
        Return result.DT.Rows(0)
    End Function

    ''' <summary>
    ''' A pOPL_ID of 0 opens the form for a new payment, and any positive value loads that payment
    ''' in Load. The ids are stored after InitializeComponent, and Load reads them later.
    ''' </summary>
    Public Sub New(pRESIDENT_ID As Integer, pPS_ID As Integer, Optional pOPL_ID As Integer = 0)

        ' Этот вызов является обязательным.
        InitializeComponent()

        ' Добавьте все инициализирующие действия после вызова InitializeComponent().
        Me.RESIDENT_ID = pRESIDENT_ID
        Me.PS_ID = pPS_ID
        Me.OPL_ID = pOPL_ID
    End Sub

    Private RESIDENT_ID As Integer = 0
    Private PS_ID As Integer = 0
    Private OPL_ID As Integer = 0

    ''' <summary>
    ''' These hold the operation-code data behind cmbKODOP and the hidden cmbKODOP_ALL. The hidden
    ''' combo is created in code, and both lists are refilled whenever the date basis changes.
    ''' </summary>
    Dim DS_KODOP As New DataSet
    Dim DS_KODOP_ALL As New DataSet
    Dim cmbKODOP_ALL As New ComboBox

    Private Sub FrmOplata_VBKD_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' The PRIZ_138 items must exist before the SelectedIndex assignments below. Those
        ' assignments also raise SelectedIndexChanged, which runs TunerFields138I.
        FillInstructionIdentification(cmbPRIZ_138, "")

        Dim row As DataRow = Nothing
        If OPL_ID > 0 Then
            row = ReadOplataVBK(OPL_ID)
            If row Is Nothing Then
                ' The close is queued with BeginInvoke so that it runs after Load returns, rather
                ' than from inside the form's own Load handler.
                Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
                Return
            End If
        End If
        If row Is Nothing Then
            ' For a new payment, a base date on or after 01.03.2018 selects index 2, and an
            ' earlier one selects index 1. For example, a base date of 15.05.2019 gives index 2.
            cmbPRIZ_138.SelectedIndex = If(FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) >= FormatDateForEqual("01.03.2018"), 2, 1)
        Else
            cmbPRIZ_138.SelectedIndex = CInt(row("PRIZ_138"))
        End If

        cmbDIRECTION.Items.Clear()
        Dim Nkod_string As String
        Dim nRet As Integer
        ' The PRIZ_138 index picks the date passed to Read_DIRECTION. Index 2 passes "01.10.2022",
        ' index 1 passes "01.10.2012" and index 0 passes "28.10.2008".
        nRet = Read_DIRECTION(cmbDIRECTION, IIf(cmbPRIZ_138.SelectedIndex > 0, If(cmbPRIZ_138.SelectedIndex = 2, "01.10.2022", "01.10.2012"), "28.10.2008"), "", True)
        If nRet = 0 Then
            cmbDIRECTION.SelectedIndex = -1
        End If

        cmbTYPE.Items.Clear()
        cmbTYPE.Items.Add("1 - ЭКСПОРТ")
        cmbTYPE.Items.Add("2 - ИМПОРТ")
        cmbTYPE.Items.Add("3 - УСЛУГИ РЕЗИДЕНТА")
        cmbTYPE.Items.Add("4 - УСЛУГИ НЕРЕЗИДЕНТА")
        cmbTYPE.SelectedIndex = -1
        cmbTYPE.Enabled = False

        cmbTYPE_99010.Items.Clear()
        cmbTYPE_99010.Items.Add("1 - ОСНОВНОЙ ДОЛГ")
        cmbTYPE_99010.Items.Add("2 - ПРОЦЕНТНЫЕ ПЛАТЕЖИ")
        cmbTYPE_99010.SelectedIndex = -1
        cmbTYPE_99010.Enabled = False

        Nkod_string = ""

        ' tbD_REFER is still empty at this point, because FillFields only runs further down. The
        ' operation codes are therefore chosen by the PRIZ_138 index alone.
        Nkod_string = DefProvDate(cmbPRIZ_138.SelectedIndex, tbD_REFER.Text.Trim)

        cmbKODOP.Items.Clear()
        DS_KODOP.Clear()
        nRet = Read_VIDOP_DS(cmbKODOP, DS_KODOP, Nkod_string)

        If nRet = 0 Then
            cmbKODOP.SelectedIndex = -1
        End If

        btnTuningKODOP.Enabled = False

        cmbKODOP_ALL.Items.Clear()
        DS_KODOP_ALL.Clear()
        Read_VIDOP_DS(cmbKODOP_ALL, DS_KODOP_ALL, Nkod_string)

        cmbVALP.Items.Clear()
        cmbNameVALP.Items.Clear()
        nRet = VALWRead_For_2(cmbVALP, cmbNameVALP)
        If nRet = 0 Then
            cmbVALP.SelectedIndex = -1
            cmbNameVALP.SelectedIndex = -1
        End If


        cmbVALK.Items.Clear()
        cmbNameVALK.Items.Clear()
        nRet = VALWRead_For_2(cmbVALK, cmbNameVALK)
        If nRet = 0 Then
            cmbVALK.SelectedIndex = -1
            cmbNameVALK.SelectedIndex = -1
        End If

        cmbKOD_VAL.Items.Clear()
        cmbNameKOD_VAL.Items.Clear()
        nRet = VALWRead_For_2(cmbKOD_VAL, cmbNameKOD_VAL)
        If nRet = 0 Then
            cmbKOD_VAL.SelectedIndex = -1
            cmbNameKOD_VAL.SelectedIndex = -1
        End If

        cmbCountry.Items.Clear()
        CmbNameCountry.Items.Clear()
        nRet = CountryRead(CmbNameCountry, cmbCountry)
        If nRet = 0 Then
            cmbCountry.SelectedIndex = -1
            CmbNameCountry.SelectedIndex = -1
        End If
        ' The country codes and names are copied pairwise by index, so the two country-in-bank
        ' combos stay aligned. This relies on CountryRead filling both source lists with the same
        ' number of items.
        Dim i As Integer
        For i = 0 To cmbCountry.Items.Count - 1
            cmbKODS_IN_BANK.Items.Add(cmbCountry.Items(i))
            cmbKodsInBank_CountryName.Items.Add(CmbNameCountry.Items(i))
        Next

        cmbPR_CASH.Items.Clear()
        cmbPR_CASH.Items.Add("")
        cmbPR_CASH.Items.Add("НК - получение / передача наличных средств")
        cmbPR_CASH.Items.Add("НС - зачисление наличных средств на счёт резидента в УБ")
        cmbPR_CASH.SelectedIndex = 0
        cmbPR_CASH.SelectedIndex = -1

        Tuner_CASH()
        FillZarubezhSchet(0)
        FillThird_Party(0)
        FillVidUslug()
        ' When OPL_ID is positive, row cannot be Nothing here, because a failed read already
        ' returned above.
        If OPL_ID = 0 Then
            'Формирование новой записи
            PrepareForAddOplata_VBK()
        Else
            FillFields(row)
            ' Users without edit rights still see the payment. Only saving is blocked, and the
            ' title changes to show view mode.
            If Not MDI.IsAccess(MDI.MDIForm.Oplata, User.Access.Edit) Then
                Me.btnSave.Enabled = False
                Me.Text = "Просмотр платежа из переводной ВБК"
            End If
        End If

        ' A passport number whose twentieth character is 5 or 6 hides the PRIZ_FIX controls and
        ' unchecks the box. FillFields skips restoring the value in that case.
        If tbN_PS.Text.Trim.Substring(19, 1) = "5" Or tbN_PS.Text.Trim.Substring(19, 1) = "6" Then
            chkPRIZ_FIX.Checked = False
            chkPRIZ_FIX.Visible = False
            lbPRIZ_FIX.Visible = False
        Else
            lbPRIZ_FIX.Visible = True
            chkPRIZ_FIX.Visible = True
        End If

        SetLabelsBold(Me)
    End Sub

    ''' <summary>
    ''' Copies one stored payment row into the controls. It also applies the enable rules that
    ''' depend on the loaded operation code and passport number. It expects the lists filled by Load
    ''' to be present already.
    ''' </summary>
    Private Sub FillFields(row As DataRow)
        ' Load has already set this value from the same row, so normally no change event fires
        ' again here.
        cmbPRIZ_138.SelectedIndex = CInt(row("PRIZ_138"))
        If cmbPRIZ_138.SelectedIndex > 0 Then
            chkPRIZ_FIX.Enabled = True
        Else
            chkPRIZ_FIX.Enabled = False
            chkPRIZ_FIX.Checked = False
        End If

        ' Date columns are shown as dd.MM.yyyy, and a DBNull date becomes an empty box.
        tbD_REFER.Text = If(Not IsDBNull(row("D_REFER")), Format(row("D_REFER"), "dd.MM.yyyy"), "")
        ' FindString matches by prefix. A stored direction that matches no item gives -1, which
        ' leaves nothing selected.
        cmbDIRECTION.SelectedIndex = cmbDIRECTION.FindString(row("DIRECTION").ToString())
        cmbKODOP.Text = row("KODOP").ToString()
        tbN_PS.Text = row("N_PS").ToString()
        pNPP_VBK = row("NPP_VBK").ToString()
        cmbVALP.Text = row("VALP").ToString()
        tbSUMP.Text = row("SUMP").ToString()
        cmbVALK.Text = row("VALK").ToString()
        tbSUMK.Text = row("SUMK").ToString()
        tbD_OZHID.Text = If(Not IsDBNull(row("D_OZHID")), Format(row("D_OZHID"), "dd.MM.yyyy"), "")
        cmbCountry.Text = row("KODS").ToString()

        ' Any non-empty KOR value counts as checked. DBNull also yields an empty string here.
        If row("KOR").ToString().Length > 0 Then
            chkKOR.Checked = True
        Else
            chkKOR.Checked = False
        End If

        If row("TYPE").ToString() = "" Then
            cmbTYPE.SelectedIndex = -1
        Else
            cmbTYPE.SelectedIndex = cmbTYPE.FindString(row("TYPE").ToString())
        End If

        If row("TYPE_99010").ToString() = "" Then
            cmbTYPE_99010.SelectedIndex = -1
        Else
            cmbTYPE_99010.SelectedIndex = cmbTYPE_99010.FindString(row("TYPE_99010").ToString())
        End If

        ' The TYPE choice is kept only for operation codes 35010 and 35020. For example, a row
        ' with KODOP 11100 has its TYPE cleared and the combo disabled.
        If cmbKODOP.Text.Trim = "35010" Or cmbKODOP.Text.Trim = "35020" Then
            cmbTYPE.Enabled = True
        Else
            cmbTYPE.SelectedIndex = -1
            cmbTYPE.Enabled = False
        End If

        ' Mid is 1-based, so position 20 is the same character that Substring(19, 1) reads
        ' elsewhere. TYPE_99010 stays enabled only for code 99010 with that character equal to 5
        ' or 6.
        If cmbKODOP.Text.Trim = "99010" And (Mid(tbN_PS.Text, 20, 1) = "5" Or Mid(tbN_PS.Text, 20, 1) = "6") Then
            cmbTYPE_99010.Enabled = True
        Else
            cmbTYPE_99010.SelectedIndex = -1
            cmbTYPE_99010.Enabled = False
        End If

        cmbKODS_IN_BANK.Text = row("KODS_IN_BANK").ToString()
        tbPRIM.Text = row("PRIM").ToString()
        tbPRIM_BANK.Text = row("PRIM_BANK").ToString()
        tbD_SPR_PRED.Text = If(Not IsDBNull(row("D_SPR_PRED")), Format(row("D_SPR_PRED"), "dd.MM.yyyy"), "")

        ' A nine-character number is split into its first four and last four characters, and the
        ' fifth character is skipped. For example, "1234/5678" gives "1234" and "5678". Values of
        ' any other length leave both boxes untouched.
        If row("REGNB").ToString().Length = 9 Then
            tbREGNB1.Text = row("REGNB").ToString().Substring(0, 4)
            tbREGNB2.Text = row("REGNB").ToString().Substring(5, 4)
        End If

        If row("REGNB_KOR").ToString().Length = 9 Then
            tbREGNB_KOR1.Text = row("REGNB_KOR").ToString().Substring(0, 4)
            tbREGNB_KOR2.Text = row("REGNB_KOR").ToString().Substring(5, 4)
        End If

        If tbN_PS.Text.Trim.Substring(19, 1) <> "5" And tbN_PS.Text.Trim.Substring(19, 1) <> "6" Then
            If row("PRIZ_FIX").ToString().Length > 0 Then
                chkPRIZ_FIX.Checked = True
            Else
                chkPRIZ_FIX.Checked = False
            End If
        End If

        pKODOP_XML = row("KODOP_XML").ToString()
        tbN_KOR.Text = row("N_KOR").ToString()
        tbD_AVANS.Text = If(Not IsDBNull(row("D_AVANS")), Format(row("D_AVANS"), "dd.MM.yyyy"), "")
        ' A missing PR_PRED_DOC selects the first item. A missing KOD_VAL clears the selection,
        ' and a present one is matched exactly after trimming rather than by prefix.
        cmbPR_PRED_DOC.SelectedIndex = If(Not IsDBNull(row("PR_PRED_DOC")), cmbPR_PRED_DOC.FindString(row("PR_PRED_DOC").ToString()), 0)
        cmbKOD_VAL.SelectedIndex = If(Not IsDBNull(row("KOD_VAL")), cmbKOD_VAL.FindStringExact(row("KOD_VAL").ToString().Trim), -1)
        tbU_ISB_ID.Text = row("U_ISB_ID").ToString()
        cmbPR_CASH.SelectedIndex = If(Not IsDBNull(row("PR_CASH")), cmbPR_CASH.FindString(row("PR_CASH").ToString()), 0)
        ' The full note is built from the first two characters of the cash choice. For example,
        ' "НК - получение / передача наличных средств" gives "НК". No selection passes an empty
        ' string.
        tbPRIM_Full.Text = MakeOPLATA_PRIM_VBK(If(cmbPR_CASH.Text.Length > 0, cmbPR_CASH.Text.Substring(0, 2), ""), tbPRIM.Text.Trim)

        ' DBNull maps to a SelectedValue of -1. DirectCast requires the stored id to be a boxed
        ' Integer.
        If IsDBNull(row("ZARUBEZH_SCHET_ID")) Then
            cmbZARUBEZH_SCHET.SelectedValue = -1
        Else
            cmbZARUBEZH_SCHET.SelectedValue = DirectCast(row("ZARUBEZH_SCHET_ID"), Integer)
        End If

        If IsDBNull(row("THIRD_PARTY_ID")) Then
            cmbTHIRD_PARTY.SelectedValue = -1
        Else
            cmbTHIRD_PARTY.SelectedValue = DirectCast(row("THIRD_PARTY_ID"), Integer)
        End If

        If IsDBNull(row("VID_USLUG")) Then
            cmbVID_USLUG.SelectedValue = ""
        Else
            cmbVID_USLUG.SelectedValue = row("VID_USLUG").ToString()
        End If
    End Sub

    ''' <summary>
    ''' These keep row values that no control on this form displays, so they survive from FillFields
    ''' to later use.
    ''' </summary>
    Private pKODOP_XML As String = ""
    Private pNPP_VBK As String = ""

    ''' <summary>
    ''' This holds the reference date captured on focus. LostFocus compares against it, so the lists
    ''' are rebuilt only when the date actually changed.
    ''' </summary>
    Private sD_REFER As String = ""

    ''' <summary>
    ''' Re-applies every rule that depends on PRIZ_138 and the reference date. It rebuilds the
    ''' direction and operation-code lists, then enables or clears the dependent fields.
    ''' </summary>
    Private Sub TunerFields138I()
        'ТЕХНИЧЕСКАЯ ОБРАБОТКА (защита)

        'если дата уже 01.03.2018, исправляем (код 138) на 2 "2 - электронный (идентификатор указан)"
        If ((tbD_REFER.Text.Trim.Length > 0) AndAlso (cmbPRIZ_138.SelectedIndex <> 2 AndAlso (FormatDateForEqual(tbD_REFER.Text.Trim) >= FormatDateForEqual("01.03.2018")))) Then
            cmbPRIZ_138.SelectedIndex = 2
        End If

        ' The correction and ozhid-date fields are editable only for a non-zero PRIZ_138 index.
        chkKOR.Enabled = If(cmbPRIZ_138.SelectedIndex > 0, True, False)
        tbD_OZHID.Enabled = If(cmbPRIZ_138.SelectedIndex > 0, True, False)

        TunerFieldsInBank()

        ' The current direction text is saved before the list is rebuilt, then reselected by
        ' prefix. This keeps the user's choice when the new list still contains it.
        Dim s As String = cmbDIRECTION.Text.Trim
        cmbDIRECTION.Items.Clear()
        Dim nRet As Integer
        nRet = Read_DIRECTION(cmbDIRECTION, IIf(cmbPRIZ_138.SelectedIndex > 0, If(cmbPRIZ_138.SelectedIndex = 2, "01.10.2022", "01.10.2012"), "28.10.2008"), "", True)
        If s.Trim.Length > 0 Then
            cmbDIRECTION.SelectedIndex = cmbDIRECTION.FindString(s)
        End If

        Dim Nkod_string As String
        Nkod_string = ""
        Nkod_string = DefProvDate(cmbPRIZ_138.SelectedIndex, tbD_REFER.Text.Trim)

        cmbKODOP.Items.Clear()
        DS_KODOP.Clear()
        ' Once a passport number is present, the operation codes are filtered by its twentieth
        ' character through Read_VIDOP_DS_2. Otherwise the unfiltered list is loaded.
        If tbN_PS.Text.Trim.Length > 0 Then
            nRet = Read_VIDOP_DS_2(cmbKODOP, DS_KODOP, tbN_PS.Text.Trim.Substring(19, 1), Nkod_string)
            If nRet <> 0 Then
                cmbKODOP.SelectedIndex = -1
            End If
        Else
            nRet = Read_VIDOP_DS(cmbKODOP, DS_KODOP, Nkod_string)
            If nRet <> 0 Then
                cmbKODOP.SelectedIndex = -1
            End If
        End If

        ' The hidden combo always receives the unfiltered codes for the same date basis.
        cmbKODOP_ALL.Items.Clear()
        DS_KODOP_ALL.Clear()
        Read_VIDOP_DS(cmbKODOP_ALL, DS_KODOP_ALL, Nkod_string)

        If cmbPRIZ_138.SelectedIndex > 0 Then
            chkPRIZ_FIX.Enabled = True
        Else
            chkPRIZ_FIX.Enabled = False
            chkPRIZ_FIX.Checked = False
        End If

        ' The correction number can be edited only when PRIZ_138 is non-zero and the KOR box is
        ' checked.
        If cmbPRIZ_138.SelectedIndex = 0 Then
            tbN_KOR.Enabled = False
        Else
            tbN_KOR.Enabled = chkKOR.Checked
        End If

        ' The advance date is enabled only for a non-zero PRIZ_138 with an advance-type operation
        ' code and an outgoing direction. Its label is shown only for index 2.
        ' cmbDIRECTION_SelectedIndexChanged repeats the same rule.
        If cmbPRIZ_138.SelectedIndex > 0 AndAlso IsOplataAdvance(cmbKODOP.Text.Trim, "01.10.2012") AndAlso IsDirectionOUT(cmbDIRECTION.Text.Trim) Then
            tbD_AVANS.Enabled = True
            lbD_AVANS.Visible = If(cmbPRIZ_138.SelectedIndex = 2, True, False)
        Else
            tbD_AVANS.Enabled = False
            lbD_AVANS.Visible = False
        End If

        ' The preceding-document and cash fields apply only to index 2. Any other index clears
        ' them and disables them.
        If cmbPRIZ_138.SelectedIndex = 2 Then
            cmbPR_PRED_DOC.Enabled = True
            cmbPR_CASH.Enabled = True
        Else
            cmbPR_PRED_DOC.SelectedIndex = -1
            cmbPR_PRED_DOC.Enabled = False
            cmbPR_CASH.SelectedIndex = -1
            cmbPR_CASH.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Enables the foreign-account controls only when PRIZ_138 is non-zero. The country-in-bank
    ''' fields are then editable only while the first account entry is selected. A zero index clears
    ''' the account selection.
    ''' </summary>
    Private Sub TunerFieldsInBank()
        If cmbPRIZ_138.SelectedIndex > 0 Then
            txtZarubezhSchet.Enabled = True
            tbZarubezhSchet_BankName.Enabled = True
            tbZarubezhSchet_SWIFT.Enabled = True
            cmbZARUBEZH_SCHET.Enabled = True
            btnZarubezhSchet_Find.Enabled = True
            btnZarubezhSchet_Add.Enabled = True
            cmbKODS_IN_BANK.Enabled = (cmbZARUBEZH_SCHET.SelectedIndex = 0)
            txtKodsInBank.Enabled = (cmbZARUBEZH_SCHET.SelectedIndex = 0)
            cmbKodsInBank_CountryName.Enabled = (cmbZARUBEZH_SCHET.SelectedIndex = 0)
        Else
            txtZarubezhSchet.Enabled = False
            tbZarubezhSchet_BankName.Enabled = False
            tbZarubezhSchet_SWIFT.Enabled = False
            cmbZARUBEZH_SCHET.Enabled = False
            btnZarubezhSchet_Find.Enabled = False
            btnZarubezhSchet_Add.Enabled = False
            cmbZARUBEZH_SCHET.SelectedValue = -1

            ' When PRIZ_138 is 0, the country-in-bank fields are editable only for passport
            ' character 5 or 6. Here the untrimmed text is indexed; short text gives no match.
            cmbKODS_IN_BANK.Enabled = (Mid(tbN_PS.Text, 20, 1) = "5" Or Mid(tbN_PS.Text, 20, 1) = "6")
            txtKodsInBank.Enabled = (Mid(tbN_PS.Text, 20, 1) = "5" Or Mid(tbN_PS.Text, 20, 1) = "6")
            cmbKodsInBank_CountryName.Enabled = (Mid(tbN_PS.Text, 20, 1) = "5" Or Mid(tbN_PS.Text, 20, 1) = "6")
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control in tab order, and e.Handled stops the combo from
    ''' processing the key itself.
    ''' </summary>
    Private Sub cmbPRIZ_138_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbPRIZ_138.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Every change of the PRIZ_138 index, including the assignments made during Load, re-runs the
    ''' full field tuning.
    ''' </summary>
    Private Sub cmbPRIZ_138_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPRIZ_138.SelectedIndexChanged

        TunerFields138I()

    End Sub

    Private Sub tbD_REFER_GotFocus(sender As Object, e As EventArgs) Handles tbD_REFER.GotFocus
        sD_REFER = tbD_REFER.Text.Trim
    End Sub

    Private Sub tbD_REFER_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_REFER.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The date is normalized before the comparison. A value that only changes format against the
    ''' saved text still triggers the tuning.
    ''' </summary>
    Private Sub tbD_REFER_LostFocus(sender As Object, e As EventArgs) Handles tbD_REFER.LostFocus

        FormatInputDate(tbD_REFER, True)

        If sD_REFER <> tbD_REFER.Text.Trim Then
            TunerFields138I()
        End If
    End Sub

    ''' <summary>
    ''' The raw text is filtered on every keystroke or paste, and FormatInputDate completes the
    ''' formatting on LostFocus.
    ''' </summary>
    Private Sub tbD_REFER_TextChanged(sender As Object, e As EventArgs) Handles tbD_REFER.TextChanged
        FiltrInputDate(tbD_REFER)
    End Sub

    Private Sub cmbDIRECTION_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbDIRECTION.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbDIRECTION_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbDIRECTION.KeyPress

        ' The carriage-return character that follows an Enter KeyDown is swallowed here as well.
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    ''' <summary>
    ''' A direction change can alter the foreign-account rules, the advance-date rule and the cash
    ''' settings, so all three are re-applied.
    ''' </summary>
    Private Sub cmbDIRECTION_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDIRECTION.SelectedIndexChanged

        TunerFieldsInBank()

        If cmbPRIZ_138.SelectedIndex > 0 AndAlso IsOplataAdvance(cmbKODOP.Text.Trim, "01.10.2012") AndAlso IsDirectionOUT(cmbDIRECTION.Text.Trim) Then
            tbD_AVANS.Enabled = True
            lbD_AVANS.Visible = If(cmbPRIZ_138.SelectedIndex = 2, True, False)
        Else
            tbD_AVANS.Enabled = False
            lbD_AVANS.Visible = False
        End If

        Tuner_CASH()

    End Sub

    Private Sub cmbKODOP_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbKODOP.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbKODOP_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbKODOP.KeyPress

        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The description box is refreshed from the code text when focus leaves, and an empty code
    ''' clears it.
    ''' </summary>
    Private Sub cmbKODOP_LostFocus(sender As Object, e As EventArgs) Handles cmbKODOP.LostFocus

        If cmbKODOP.Text.Trim.Length > 0 Then
            tbKODOP.Text = KodopName(cmbKODOP.Text.Trim)
        Else
            tbKODOP.Text = ""
        End If
    End Sub

End Class
