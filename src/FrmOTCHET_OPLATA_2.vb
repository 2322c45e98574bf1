' Collects filter choices for a payment report, checks them, turns them into SQL condition
' fragments and then opens or prints the report through FrmReportViewer. On load it fills the
' lookup combos; picking a group, resident, contract kind, contract or PS then cascades through
' SelectedIndexChanged handlers that reload the dependent lists, and in each of those lists the
' DataSet rows sit one position behind the combo items because index 0 holds "< все >". When the
' print button is pressed, Check must pass, Clear empties S1–S22, and FillSelectionFormula
' rebuilds them together with the plain *ForRep values before the viewer is called. These outputs
' are Public Shared fields, so other classes can read them through the class rather than through
' this form instance, and they keep their values until the next rebuild. The remaining handlers
' keep the code and name combo pairs in step, show operation names as tooltips and move focus on
' Enter.
Partial Class FrmOTСHET_OPLATA_2

    ''' <summary>
    ''' The *ForRep fields hold the raw filter values, not SQL, beside the fragments in S1–S22.
    ''' FillSelectionFormula resets each of them before every report and then sets only the ones
    ''' whose control is filled in, so a value from an earlier run cannot carry over. This one has
    ''' no initializer, so it is Nothing rather than an empty string until FillSelectionFormula
    ''' first runs.
    ''' </summary>
    Public Shared GROUP_IDForRep As String
    Public Shared RESIDENT_IDForRep As String = ""
    Public Shared DOGOVOR_IDForRep As String = ""
    Public Shared N_PSForRep As String = ""
    Public Shared DIRECTIONForRep As String = ""
    Public Shared VALPForRep As String = ""
    Public Shared KODOP_SForRep As String = ""
    Public Shared KODOP_POForRep As String = ""
    Public Shared TYPE_35ForRep As String = ""
    Public Shared TYPE_99010ForRep As String = ""
    Public Shared NPP_SForRep As String = ""
    Public Shared NPP_POForRep As String = ""
    Public Shared D_REFER_SForRep As String = ""
    Public Shared D_REFER_POForRep As String = ""
    Public Shared KODSForRep As String = ""
    Public Shared KODS_IN_BANKForRep As String = ""
    ''' <summary>
    ''' "0" means no bank filter. FillSelectionFormula sets "1" to "4" depending on which of
    ''' RadioBtnBankPS, RadioBtnBankNotRF, rbtnNoBankUK or rbtnPR_NOT_BANK_UK is checked.
    ''' </summary>
    Public Shared FLAG_BANKForRep As String = "0"   ' все платежи
    ''' <summary>
    ''' "0" means no PS filter. FillSelectionFormula sets "1" when RadiobtnPS is checked
    ''' (OPLATA.PS_ID IS NOT NULL) and "2" when RadioBtnNoPS is checked (IS NULL).
    ''' </summary>
    Public Shared FLAG_PSForRep As String = "0"   ' все платежи
    Public Shared N_SCHETForRep As String = ""
    Public Shared VID_KONTRForRep As String = ""
    Public Shared SWIFTForRep As String = ""

    ''' <summary>
    ''' When it is non-blank, FillSelectionFormula writes it into S21 after " ORDER BY ", so it must
    ''' hold SQL sort text. Neither Clear nor FillSelectionFormula resets it, so the last sort order
    ''' stays in effect for every later report.
    ''' </summary>
    Public Shared SelectionFormula As String = ""
    ''' <summary>
    ''' Each S field holds one SQL fragment that begins with " And " (S21 begins with " ORDER BY "),
    ''' or an empty string when its filter is unused. Because of this the fragments can be appended
    ''' one after another behind an existing WHERE condition. S1 and S3–S6 are filled on every run;
    ''' the others are filled only when their control has a value.
    ''' </summary>
    Public Shared S1 As String = ""   ' код банка
    Public Shared S2 As String = ""   ' кланиты, принадлежащие Юзеру
    Public Shared S3 As String = ""   ' удалённая запись
    Public Shared S4 As String = ""   ' удалённая запись
    Public Shared S5 As String = ""   ' удалённая запись
    Public Shared S6 As String = ""   ' удалённая запись
    Public Shared S7 As String = ""   ' список лиц, переданных по вызову формы
    Public Shared S8 As String = ""   ' список номеров УК
    Public Shared S9 As String = ""   ' список признаков направлений платежей
    Public Shared S10 As String = ""   ' список кодов валют
    Public Shared S11 As String = ""   ' список кодов операций (левая граница)
    Public Shared S12 As String = ""   ' список кодов операций (правая граница)
    Public Shared S13 As String = ""   ' подтипы для кода 35010 и 35020
    Public Shared S14 As String = ""   ' подтипы для кода 99010
    Public Shared S15 As String = ""   ' дата платежа (левая граница)
    Public Shared S16 As String = ""   ' дата платежа (правая граница) 
    Public Shared S17 As String = ""   ' код страны
    Public Shared S18 As String = ""   ' код страны банка - нерезидента
    ''' <summary>
    ''' S19 collects the bank-type conditions from the radio buttons. S20 collects the PS-presence
    ''' condition and, at its end, every extra condition gathered in Str_Where_M.
    ''' </summary>
    Public Shared S19 As String = ""
    Public Shared S20 As String = ""
    Public Shared S21 As String = ""   ' ОРДЕР БАЙ
    Public Shared S22 As String = ""   ' группа клиентов банка

#Region "------------- соединения с БД, Datasets"
    ''' <summary>
    ''' Each DataSet backs one combo whose item 0 is "&lt; все &gt;", so the row for a selected item
    ''' is always read at SelectedIndex - 1. A code that adds or removes leading items must also
    ''' change that offset everywhere it is used.
    ''' </summary>
    Private DS_Residents As New DataSet
    Private DS_Groups As DataSet = New DataSet
    Private DS_PS As DataSet = New DataSet
    Private DS_DOGOVOR As DataSet = New DataSet
    Private DS_KODOP As DataSet = New DataSet
    Private DS_VID_KONTR As DataSet = New DataSet
    ''' <summary>
    ''' A single sort dialog is created with the form and reused by BtnSort_Click, so the same
    ''' instance is shown every time.
    ''' </summary>
    Private FFRMOPLATA_SORT As FrmOPLATA_Sort = New FrmOPLATA_Sort
#End Region

    ''' <summary>
    ''' Loads every lookup list. Setting cmbGroups.SelectedIndex to 0 raises
    ''' cmbGroups_SelectedIndexChanged, which runs FillResidents, so the residents are loaded as a
    ''' side effect of the group step.
    ''' </summary>
    Private Sub FrmOTHET_OPLATA_2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        '----  группы клиентов банка   -------
        Me.cmbGroups.Items.Clear()
        Me.DS_Groups.Clear()
        ' "< все >" is added before the groups are read, so group row i appears at combo index i +
        ' 1.
        Me.cmbGroups.Items.Add("< все >")
        VK.Read_Groups(Me.cmbGroups, Me.DS_Groups)
        ' Moving from -1 (after Items.Clear) to 0 fires the group handler, which fills
        ' cmbResidents.
        Me.cmbGroups.SelectedIndex = 0

        ' The contract and PS lists start with only "< все >". They are filled later by the
        ' resident, contract-kind and contract handlers.
        Me.cmbDOGOVOR.Items.Clear()
        Me.cmbDOGOVOR.Items.Add("< все >")
        Me.cmbDOGOVOR.SelectedIndex = 0

        Me.cmbPS.Items.Clear()
        Me.cmbPS.Items.Add("< все >")
        Me.cmbPS.SelectedIndex = 0

        Me.cmbNaprav.Items.Clear()
        Me.cmbNaprav.Items.Add("< все >")
        ' FillSelectionFormula later uses only the first character of the chosen item's text as
        ' the OPLATA.DIRECTION code.
        VK.Read_DIRECTION(Me.cmbNaprav, "01.10.2022", Name, False)
        Me.cmbNaprav.SelectedIndex = 0

        Me.cmbKVALP.Items.Clear()
        ' Everything after the currency load is nested in this branch. If VALWRead returns
        ' nonzero, the operation codes, countries, subtypes and contract kinds stay unloaded and
        ' SetLabelsBold is not called.
        If VK.VALWRead(Me.cmbKVALP) = 0 Then
            ' -1 leaves the currency blank, and a blank currency adds no VALP condition.
            Me.cmbKVALP.SelectedIndex = -1
            '-----  Вид Операции -------------------
            Me.cmbKODOP_C.Items.Clear()
            ' Both operation-code combos use DS_KODOP and have no "< все >" item, so the tooltip
            ' handlers read NAMEOP at the item index itself with no -1 offset. A nonzero result
            ' empties the combo and stops the rest of the load.
            If VK.Read_VIDOP_DS(Me.cmbKODOP_C, Me.DS_KODOP, "") <> 0 Then
                Me.cmbKODOP_C.Items.Clear()
                Exit Sub
            End If
            Me.cmbKODOP_C.SelectedIndex = -1

            Me.cmbKODOP_PO.Items.Clear()
            If VK.Read_VIDOP_DS(Me.cmbKODOP_PO, Me.DS_KODOP, "") <> 0 Then
                Me.cmbKODOP_PO.Items.Clear()
                Exit Sub
            End If
            Me.cmbKODOP_PO.SelectedIndex = -1

            '======================= для Страны =================================
            Dim i As Integer

            ' The code and name combos for countries must keep the same item order, because their
            ' SelectedIndexChanged handlers copy the index from one to the other.
            Me.CmbCountry.Items.Clear()
            Me.CmbNameCountry.Items.Clear()

            '-----  Стран  -------

            If (VK.CountryRead(Me.CmbNameCountry, Me.CmbCountry) = 0) Then
                Me.CmbCountry.SelectedIndex = -1
                Me.CmbNameCountry.SelectedIndex = -1
            End If
            ' Copies the loaded country lists into the non-resident-bank pair, so that pair gets
            ' the same order and can mirror indexes the same way. The loop runs even when
            ' CountryRead returned nonzero, copying whatever items are present.
            For i = 0 To CmbCountry.Items.Count - 1
                cmbKODS_IN_BANK.Items.Add(CmbCountry.Items(i))
                cmbNameCountry_IN_BANK.Items.Add(CmbNameCountry.Items(i))
            Next

            ' подтипы для кода 35010, 35020
            Me.cmbTYPE.Items.Clear()
            ' The empty first item lets the user pick "no subtype". FillSelectionFormula uses only
            ' the first character ("1" to "4") of the chosen text as OPLATA.TYPE.
            Me.cmbTYPE.Items.Add("")
            Me.cmbTYPE.Items.Add("1 - ЭКСПОРТ")
            Me.cmbTYPE.Items.Add("2 - ИМПОРТ")
            Me.cmbTYPE.Items.Add("3 - УСЛУГИ РЕЗИДЕНТА")
            Me.cmbTYPE.Items.Add("4 - УСЛУГИ НЕРЕЗИДЕНТА")
            Me.cmbTYPE.SelectedIndex = -1

            ' подтипы для кода 99010
            Me.cmbTYPE_99010.Items.Clear()
            ' As with cmbTYPE, the empty item means no filter, and only the leading "1" or "2" is
            ' written as OPLATA.TYPE_99010.
            Me.cmbTYPE_99010.Items.Add("")
            Me.cmbTYPE_99010.Items.Add("1 - ОСНОВНОЙ ДОЛГ")
            Me.cmbTYPE_99010.Items.Add("2 - ПРОЦЕНТНЫЕ ПЛАТЕЖИ")
            Me.cmbTYPE_99010.SelectedIndex = -1

            '---- ВИДЫ КОНТРАКТОВ -----
            Me.cmbKodContract.Items.Clear()
            ' "< все >" at index 0 puts DS_VID_KONTR row i at index i + 1. The KOD column of that
            ' row is what the contract and PS loaders and the DOGOVOR.VID_KONTR filter receive.
            Me.cmbKodContract.Items.Add("< все >")
            If VK.Vid_KontrRead_DS(Me.cmbKodContract, 3, Me.DS_VID_KONTR) = 0 Then
                Me.cmbKodContract.SelectedIndex = 0
                ' Reached only when every lookup load above has succeeded.
                Common.SetLabelsBold(Me)


            End If

        End If

    End Sub

    ''' <summary>
    ''' The order of steps matters. Check stops on the first invalid input. Clear must run before
    ''' FillSelectionFormula, because that method appends with S = S + ...; without the reset, a
    ''' second click would repeat the first run's fragments, for example " And OPLATA.DEL_FLAG IS
    ''' NULL" twice.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim F As FrmReportViewer
        If Check() Then

            Clear()

            FillSelectionFormula()

            ' The view branch opens a viewer titled like this form and then calls the shared print
            ' routine with 0; the print branch calls it with 1 and opens no viewer.
            If RadioBtnView.Checked Then
                'View
                F = New FrmReportViewer
                F.Text = Me.Text
                F.Show()

                ' Print_OPLATA_OTCHET is chosen when this instance is a FrmOTCHET_OPLATA, and
                ' Print_OPLATA_OTCHET_2 otherwise. Both are shared methods, so they are called
                ' through FrmReportViewer and not through F.
                If TypeOf Me Is FrmOTCHET_OPLATA Then FrmReportViewer.Print_OPLATA_OTCHET(0) Else FrmReportViewer.Print_OPLATA_OTCHET_2(0)

            Else
                'Print
                If TypeOf Me Is FrmOTCHET_OPLATA Then FrmReportViewer.Print_OPLATA_OTCHET(1) Else FrmReportViewer.Print_OPLATA_OTCHET_2(1)
            End If

        Else
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Resets only the SQL fragments. The *ForRep values are reset at the top of
    ''' FillSelectionFormula instead, and SelectionFormula is left untouched.
    ''' </summary>
    Private Sub Clear()
        S1 = ""
        S2 = ""
        S3 = ""
        S4 = ""
        S5 = ""
        S6 = ""
        S7 = ""
        S8 = ""
        S9 = ""
        S10 = ""
        S11 = ""
        S12 = ""
        S13 = ""
        S14 = ""
        S15 = ""
        S16 = ""
        S17 = ""
        S18 = ""
        S19 = ""
        S20 = ""
        S21 = ""
        S22 = ""
    End Sub

    ''' <summary>
    ''' Builds each fragment from its own control and leaves blank controls as empty strings. For
    ''' example, with gBANK_ID = 7 and only a currency code entered, S1 = " And OPLATA.BANK_ID = 7",
    ''' S3–S6 hold the four DEL_FLAG tests, and S10 holds " And OPLATA.VALP = '…'", while S7–S9 and
    ''' S11–S22 stay empty apart from what S19/S20 take from the radio buttons. Str_Where_M gathers
    ''' the contract, NPP, contract-kind, SWIFT and account filters and is appended to S20 at the
    ''' end.
    ''' </summary>
    Private Sub FillSelectionFormula()
        Dim Str_Where_M As String

        GROUP_IDForRep = ""
        RESIDENT_IDForRep = ""
        DOGOVOR_IDForRep = ""
        N_PSForRep = ""
        ' This PS id lives on the FrmOTCHET_OPLATA class, not on this one, so it is reset here too
        ' so that it cannot keep a value from an earlier run.
        FrmOTCHET_OPLATA.PS_IDForRep = ""
        DIRECTIONForRep = ""
        VALPForRep = ""
        KODOP_SForRep = ""
        KODOP_POForRep = ""
        TYPE_35ForRep = ""
        TYPE_99010ForRep = ""
        NPP_SForRep = ""
        NPP_POForRep = ""
        D_REFER_SForRep = ""
        D_REFER_POForRep = ""
        KODSForRep = ""
        KODS_IN_BANKForRep = ""
        FLAG_BANKForRep = "0"   ' все платежи
        FLAG_PSForRep = "0"   ' все платежи
        N_SCHETForRep = ""
        VID_KONTRForRep = ""
        SWIFTForRep = ""

        Str_Where_M = ""

        '----------------------  S1    код банка  ----------------------------------
        S1 = " And OPLATA.BANK_ID = " & gBANK_ID

        '-----------------------  S2  Клиенты, принадлежащие Юзеру --------------------------
        If gUserNSet <> "000" Then
            S2 = S2 + " And ( (RESIDENTS.NSET IS NULL) Or RESIDENTS.NSET = '" + gUserNSet + "' Or RESIDENTS.NSET = '' )"
        End If

        '-----------------------  S3  Удаленная запись OPLATA --------------------------
        S3 = S3 + " And OPLATA.DEL_FLAG IS NULL"

        '-----------------------  S4  Удаленная запись RESIDENTS --------------------------
        S4 = S4 + " And RESIDENTS.DEL_FLAG IS NULL"

        '-----------------------  S5  Удаленная запись PS --------------------------
        S5 = S5 + " And PS.DEL_FLAG IS NULL"

        '-----------------------  S6  Удаленная запись SCHET --------------------------
        S6 = S6 + " And SCHET.DEL_FLAG IS NULL"

        '-----------------------  S7  Список лиц, переданных по вызову формы --------------------------
        If Len(cmbResidents.Text.Trim()) <> 0 Then

            ' A specific resident gives a RESIDENT_ID filter and ignores the group, because
            ' FillResidents already limited the resident list to that group. Only "< все >" falls
            ' through to the group filter.
            If cmbResidents.Text <> "< все >" Then
                S7 = S7 + " And OPLATA.RESIDENT_ID = " + Trim(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID"))
                RESIDENT_IDForRep = Trim(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID"))
            Else
                If cmbGroups.Text <> "< все >" Then
                    ' The group filter goes to S22 as a subquery over RESIDENTS_GROUPS for this
                    ' bank and group, read with NOLOCK.
                    S22 = S22 + " And OPLATA.RESIDENT_ID IN		" +
                    "( Select RESIDENTS_GROUPS.RESIDENT_ID " +
                    "   FROM	RESIDENTS_GROUPS (NOLOCK) " +
                    "    WHERE	RESIDENTS_GROUPS.BANK_ID	=	" & gBANK_ID & " AND" +
                    "				RESIDENTS_GROUPS.GROUP_ID	=	" + DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID").ToString.Trim + "		)"
                    GROUP_IDForRep = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID").ToString.Trim

                End If
            End If

        End If

        '-----------------------  S8  Список номеров УК --------------------------
        If Len(cmbPS.Text.Trim()) <> 0 Then
            If cmbPS.Text <> "< все >" Then
                ' Matches the PS by its number text through a subquery tied to the payment's own
                ' bank and resident, skipping deleted PS rows. Replace doubles single quotes so
                ' the typed text stays inside the SQL literal: a typed O'K becomes 'O''K'.
                S8 = S8 + " And OPLATA.PS_ID IN ( SELECT PS.PS_ID FROM PS (NOLOCK) WHERE PS.BANK_ID = OPLATA.BANK_ID AND PS.RESIDENT_ID = OPLATA.RESIDENT_ID AND PS.N_PS = '" + cmbPS.Text.Trim().Replace("'", "''") + "' " + " AND PS.DEL_FLAG IS NULL)"
                N_PSForRep = cmbPS.Text.Trim()
                ' The PS id for the report comes from DS_PS at SelectedIndex - 1, while the SQL
                ' filter above uses the number text.
                FrmOTCHET_OPLATA.PS_IDForRep = Trim(DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1)("PS_ID"))
            End If
        End If

        '-----------------------  S9  Список признаков направлений платежей --------------------------
        If Len(cmbNaprav.Text.Trim()) <> 0 Then
            If cmbNaprav.Text.Trim() <> "< все >" Then
                ' Only the first character of the item text becomes the direction code, so the
                ' items must start with that code.
                S9 = S9 + " And OPLATA.DIRECTION = '" + Mid(cmbNaprav.Text.Trim(), 1, 1) + "'"
                DIRECTIONForRep = Mid(cmbNaprav.Text.Trim(), 1, 1)
            End If
        End If

        '-----------------------  S10  Список кодов валют --------------------------
        If Len(cmbKVALP.Text.Trim()) <> 0 Then
            S10 = S10 + " And OPLATA.VALP = '" + cmbKVALP.Text.Trim().Replace("'", "''") + "'"
            VALPForRep = cmbKVALP.Text.Trim()
        End If

        '----------------------  S11  Список кодов операций (для левой границы) -------------------
        If Len(cmbKODOP_C.Text.Trim()) <> 0 Then
            ' KODOP is compared as text. With codes of equal length, such as 35010 and 99010, text
            ' order matches the numeric order that Check validates with CInt.
            S11 = S11 + " And OPLATA.KODOP >= '" + cmbKODOP_C.Text.Trim().Replace("'", "''") + "'"
            KODOP_SForRep = cmbKODOP_C.Text.Trim()
        End If

        '----------------------  S12  Список кодов операций (для правой границы) ----------
        If Len(cmbKODOP_PO.Text.Trim()) <> 0 Then
            S12 = S12 + " And OPLATA.KODOP <= '" + cmbKODOP_PO.Text.Trim().Replace("'", "''") + "'"
            KODOP_POForRep = cmbKODOP_PO.Text.Trim()
        End If

        '------------------------------------S13  Тип платежа (для кода 35010, 35020)
        If Len(cmbTYPE.Text.Trim()) <> 0 Then
            ' Payments with other codes pass through unchanged; only codes 35010 and 35020 must
            ' match the subtype. Picking "2 - ИМПОРТ" gives OPLATA.TYPE = '2' for those two codes
            ' alone.
            S13 = S13 + " And ( ( OPLATA.KODOP <> '35010' And OPLATA.KODOP  <> '35020' ) Or " +
                "( ( OPLATA.KODOP = '35010' Or OPLATA.KODOP  = '35020' ) And OPLATA.TYPE = '" + Mid(cmbTYPE.Text.Trim(), 1, 1) + "' ) )"
            TYPE_35ForRep = Mid(cmbTYPE.Text.Trim(), 1, 1)
        End If

        '--------------------------------S14:    Тип платежа (для кода 99010 - Перевод)
        If Len(cmbTYPE_99010.Text.Trim()) <> 0 Then
            ' Same pattern as S13: non-99010 payments pass, and 99010 payments must match the
            ' chosen subtype digit.
            S14 = S14 + " And ( OPLATA.KODOP <> '99010' Or ( OPLATA.KODOP = '99010' And OPLATA.TYPE_99010 = '" + Mid(cmbTYPE_99010.Text.Trim(), 1, 1) + "' ) )"
            TYPE_99010ForRep = Mid(cmbTYPE_99010.Text.Trim(), 1, 1)
        End If

        '-----------------------  S15  Дата платежа (для левой границы) --------------------------
        If Len(txtDREF_C.Text.Trim()) <> 0 Then
            ' The result of FormatDateForSQL is concatenated with no quotes added, so it must
            ' already be a complete SQL date expression. Both date bounds are inclusive.
            S15 = S15 + " And OPLATA.D_REFER >= " + FormatDateForSQL(txtDREF_C.Text.Trim())
            D_REFER_SForRep = txtDREF_C.Text.Trim()
        End If

        '-----------------------  S16  Дата платежа (для правой границы) --------------------------
        If Len(txtDREF_PO.Text.Trim()) <> 0 Then
            S16 = S16 + " And OPLATA.D_REFER <= " + FormatDateForSQL(txtDREF_PO.Text.Trim())
            D_REFER_POForRep = txtDREF_PO.Text.Trim()
        End If

        '-----------------------  S17  Список кодов страны --------------------------
        If Len(CmbCountry.Text.Trim()) <> 0 Then
            ' Exact match on the country code. Check has verified that the code exists in the
            ' combo list.
            S17 = S17 + " And OPLATA.KODS = '" + CmbCountry.Text.Trim().Replace("'", "''") + "'"
            KODSForRep = CmbCountry.Text.Trim()
        End If

        '-----------------------  S18  Список кодов страны  банка - нереререзидента---------------------------
        If Len(cmbKODS_IN_BANK.Text.Trim()) <> 0 Then
            ' Exact match on the non-resident bank's country code. This value is checked only by
            ' cmbKODS_IN_BANK_Validated, not by Check.
            S18 = S18 + " And OPLATA.KODS_IN_BANK = '" + cmbKODS_IN_BANK.Text.Trim().Replace("'", "''") + "'"
            KODS_IN_BANKForRep = cmbKODS_IN_BANK.Text.Trim()
        End If

        '-----------------------  S19  Банк 
        If RadioBtnBankPS.Checked Then
            S19 = S19 + " And OPLATA.PRIZ_OUT IS NULL And OPLATA.PR_NOT_BANK_UK IS NULL"
            FLAG_BANKForRep = "1"

        Else

            If RadioBtnBankNotRF.Checked Then
                S19 = S19 + " And OPLATA.PRIZ_OUT IS NOT NULL"
                FLAG_BANKForRep = "2"
            Else
                If rbtnNoBankUK.Checked Then
                    S19 = S19 + " And ( OPLATA.PR_NOT_BANK_UK IS NOT NULL or OPLATA.PRIZ_OUT IS NOT NULL)"
                    FLAG_BANKForRep = "3"
                Else
                    If rbtnPR_NOT_BANK_UK.Checked Then
                        S19 = S19 + " And OPLATA.PR_NOT_BANK_UK IS NOT NULL"
                        FLAG_BANKForRep = "4"
                    End If
                End If

            End If

        End If


        ' Runs after the chain above. The flag values it sets are the same ones that chain already
        ' set for the same buttons.
        If RadioBtnBankNotRF.Checked Then
            S19 = S19 + " And OPLATA.PRIZ_OUT = 'N'"
            FLAG_BANKForRep = "2"
        Else
            If RadioBtnBankPS.Checked Then
                S19 = S19 + " And OPLATA.PRIZ_OUT IS NULL"
                FLAG_BANKForRep = "1"
            End If
        End If

        '-----------------------  S20  Есть УК --------------------------
        If RadioBtnNoPS.Checked Then
            S20 = S20 + " And OPLATA.PS_ID IS NULL"
            FLAG_PSForRep = "2"
        Else
            If RadiobtnPS.Checked Then
                S20 = S20 + " And OPLATA.PS_ID IS NOT NULL"
                FLAG_PSForRep = "1"
            End If
        End If

        '----------------------------------   S20 + 
        If cmbDOGOVOR.SelectedIndex > 0 Then

            Str_Where_M = Str_Where_M + " And DOGOVOR.DOG_ID = " + Trim(DS_DOGOVOR.Tables(0).Rows(cmbDOGOVOR.SelectedIndex - 1)("DOG_ID")) + " And DOGOVOR.BANK_ID = " & gBANK_ID & " And DOGOVOR.RESIDENT_ID = OPLATA.RESIDENT_ID"
            DOGOVOR_IDForRep = Trim(DS_DOGOVOR.Tables(0).Rows(cmbDOGOVOR.SelectedIndex - 1)("DOG_ID"))
        End If

        '----------------------------------   S20 + 
        If txtNPP_C.Text.Trim().Length > 0 Then
            ' Val reads the leading number and Str turns it back into text, so the SQL receives a
            ' number and never the raw typed text. For example, "12abc" becomes Val 12 and then
            ' Str " 12" (with a leading space for the sign), and "abc" becomes 0.
            Str_Where_M = Str_Where_M + " And OPLATA.NPP >= " + Str(Val(txtNPP_C.Text.Trim()))
            ' The report value keeps the text exactly as typed, not the Val result used in the
            ' SQL.
            NPP_SForRep = txtNPP_C.Text.Trim()
        End If

        '----------------------------------   S20 + 
        If txtNPP_PO.Text.Trim().Length > 0 Then
            Str_Where_M = Str_Where_M + " And OPLATA.NPP <= " + Str(Val(txtNPP_PO.Text.Trim()))
            NPP_POForRep = txtNPP_PO.Text.Trim()
        End If

        '----------------------------------   S20 + 
        If cmbKodContract.SelectedIndex > 0 Then

            ' The contract-kind code comes from DS_VID_KONTR at SelectedIndex - 1, the same source
            ' the contract and PS loaders use.
            Str_Where_M = Str_Where_M + " And DOGOVOR.VID_KONTR = '" + Trim(DS_VID_KONTR.Tables(0).Rows(cmbKodContract.SelectedIndex - 1)("KOD")) + "'"
            VID_KONTRForRep = Trim(DS_VID_KONTR.Tables(0).Rows(cmbKodContract.SelectedIndex - 1)("KOD"))
        End If

        '----------------------------------   S20 + 
        If txtSWIFT.Text.Trim().Length > 0 Then
            ' Exact SWIFT match on IN_PART_BANKS, so the query must join that table.
            Str_Where_M = Str_Where_M + " And IN_PART_BANKS.SWIFT = '" + txtSWIFT.Text.Trim().Replace("'", "''") + "'"
            SWIFTForRep = txtSWIFT.Text.Trim()
        End If

        '----------------------------------   S20 + 
        If txtN_SCHET.Text.Trim().Length > 0 Then
            ' CHARINDEX > 0 matches the typed text anywhere in the account number. For example,
            ' "4070" matches any account that contains those digits. The NULL test keeps accounts
            ' without a number out.
            Str_Where_M = Str_Where_M + " And (SCHET.N_SCHET IS NOT NULL And CHARINDEX('" + txtN_SCHET.Text.Trim().Replace("'", "''") + "', SCHET.N_SCHET) > 0)"
            N_SCHETForRep = txtN_SCHET.Text.Trim()
        End If

        ' Everything gathered in Str_Where_M reaches the query only through S20.
        S20 = S20 & Str_Where_M

        '------------   заполняем S21 - ОРДЕР ПО (формула сортировки) -------
        If Len(SelectionFormula.Trim()) > 0 Then
            ' A blank SelectionFormula leaves S21 empty, so the query then has no ORDER BY.
            S21 = S21 + " ORDER BY " + SelectionFormula.Trim()
        End If



    End Sub


    ''' <summary>
    ''' Returns False at the first failing rule, after beeping, showing a message and focusing the
    ''' offending control, so the order of the checks decides which problem the user sees first.
    ''' Check starts as True, and later assignments can only set it to False.
    ''' </summary>
    Private Function Check() As Boolean

        Check = True

        ' After a successful load the combo holds at least "< все >", so this fires only when the
        ' text was erased or FillResidents emptied the list after a failed load.
        If Len(Trim(Me.cmbResidents.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует Клиент банка.", MsgBoxStyle.Exclamation, Me.Text)
            Me.cmbResidents.Focus()
            Check = False
            Exit Function
        End If

        If Len(Trim(Me.cmbKVALP.Text)) <> 0 Then
            ' FindStringExact requires the whole text to equal an item, ignoring case; typing only
            ' part of a code fails.
            If cmbKVALP.FindStringExact(Trim(Me.cmbKVALP.Text)) < 0 Then
                Beep()
                MsgBox("Код валюты отсутствует в справочнике.", MsgBoxStyle.Exclamation, Me.Text)
                Me.cmbKVALP.Focus()
                Check = False
                Exit Function
            End If
        End If

        '-----------------------------------------------------------
        'Код вида операции /по/
        '-----------------------------------------------------------

        If Len(cmbKODOP_C.Text.Trim()) <> 0 Then
            If cmbKODOP_C.FindStringExact(cmbKODOP_C.Text.Trim()) < 0 Then
                Beep()
                MsgBox("Код вида операции отсутствует в справочнике.", MsgBoxStyle.Exclamation, Me.Text)
                Me.cmbKODOP_C.Focus()
                Check = False
                Exit Function
            End If
        End If

        If Len(cmbKODOP_PO.Text.Trim()) <> 0 Then
            If cmbKODOP_PO.FindStringExact(cmbKODOP_PO.Text.Trim()) < 0 Then
                Beep()
                MsgBox("Код вида операции отсутствует в справочнике.", MsgBoxStyle.Exclamation, Me.Text)
                Me.cmbKODOP_PO.Focus()
                Check = False
                Exit Function
            End If
        End If

        ' проверка корректности диапазона
        If Len(cmbKODOP_C.Text.Trim()) <> 0 And Len(cmbKODOP_PO.Text.Trim()) <> 0 Then
            ' Both codes have already matched list items, and they are now compared as integers,
            ' so 35020 as "from" with 35010 as "to" is rejected. Equal codes pass.
            If CInt(cmbKODOP_C.Text) > CInt(cmbKODOP_PO.Text) Then
                Beep()
                MsgBox("Неверный диапазон кодов вида операции.", MsgBoxStyle.Exclamation, Me.Text)
                Me.cmbKODOP_C.Focus()
                Check = False
                Exit Function
            End If
        End If

        '-----------------------------------------------------------
        'Дата платежа
        '-----------------------------------------------------------

        ' проверка корректности диапазона
        If Len(txtDREF_C.Text.Trim()) <> 0 And Len(txtDREF_PO.Text.Trim()) <> 0 Then
            ' Only a start that is strictly later than the end is rejected, so a one-day range
            ' with equal dates passes.
            If Common.FormatDateForEqual(txtDREF_C.Text) > Common.FormatDateForEqual(txtDREF_PO.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                Me.txtDREF_C.Focus()
                Check = False
                Exit Function
            End If
        End If

        '-----------------------------------------------------------
        'Код страны
        '-----------------------------------------------------------

        If Len(Trim(CmbCountry.Text)) <> 0 Then
            ' Only the payment country is checked here. The non-resident bank country relies on
            ' its own Validated handler.
            If Me.CmbCountry.FindStringExact(Trim(Me.CmbCountry.Text.Trim())) < 0 Then
                Beep()
                MsgBox("Код страны отсутствует в справочнике.", MsgBoxStyle.Exclamation, Text)
                Me.CmbCountry.Focus()
                Check = False
                Exit Function
            End If
        End If

        '-----------------------------------------------------------
        'Номер п\п /с/
        '-----------------------------------------------------------

        ' проверка корректности диапазона
        If Len(txtNPP_C.Text.Trim()) <> 0 And Len(txtNPP_PO.Text.Trim()) <> 0 Then
            ' Uses the same Val conversion as FillSelectionFormula, so non-numeric text counts as
            ' 0 on both sides of the check.
            If Val(txtNPP_C.Text.Trim()) > Val(txtNPP_PO.Text.Trim()) Then
                Beep()
                MsgBox("Неверный диапазон № п/п.", MsgBoxStyle.Exclamation, Me.Text)
                Me.txtNPP_C.Focus()
                Check = False
                Exit Function
            End If
        End If

    End Function

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the contract list for the chosen resident, narrowed by the contract kind when one
    ''' is picked. Setting cmbDOGOVOR.SelectedIndex to 0 raises cmbDOGOVOR_SelectedIndexChanged,
    ''' which in turn reloads the PS list, so changing the resident refreshes both lists.
    ''' </summary>
    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged
        ' если выбран Резидент, то обновляем ComboBox Договоров

        If cmbResidents.SelectedIndex > 0 Then

            Me.cmbDOGOVOR.Items.Clear()
            Me.cmbDOGOVOR.Items.Add("< все >")
            Me.cmbDOGOVOR.SelectedIndex = 0


            ' p stays -1 unless the loader runs, so any path that skips the loader leaves the list
            ' empty.
            Dim p As Integer = -1
            Dim sVID_KONTR As String = ""
            If cmbKodContract.SelectedIndex > 0 Then
                sVID_KONTR = Trim(DS_VID_KONTR.Tables(0).Rows(cmbKodContract.SelectedIndex - 1)("KOD"))
            End If
            ' A RESIDENT_ID of 0 or less empties the list, with no "< все >" item, and exits
            ' before the button update at the end, so btnFindDogovor keeps its previous state.
            If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")) > 0 Then
                p = VK.Read_DOGOVORS_BY_RESIDENT_ID_AND_VID_KONTR(Me.cmbDOGOVOR, Me.DS_DOGOVOR, CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")), sVID_KONTR)
            Else
                Me.cmbDOGOVOR.Items.Clear()
                Exit Sub
            End If

            ' A nonzero result also leaves the list fully empty, without even the "< все >" item.
            If p = 0 Then
                Me.cmbDOGOVOR.SelectedIndex = 0
            Else
                Me.cmbDOGOVOR.Items.Clear()
            End If
        Else
            Me.cmbDOGOVOR.Items.Clear()
            Me.cmbDOGOVOR.Items.Add("< все >")
            Me.cmbDOGOVOR.SelectedIndex = 0

        End If

        ' The search button is enabled only when at least one real contract follows "< все >".
        If cmbDOGOVOR.Items.Count > 1 Then btnFindDogovor.Enabled = True Else btnFindDogovor.Enabled = False

    End Sub

    Private Sub cmbKVALP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKVALP.SelectedIndexChanged
        Dim sNameV As String = ""

        ' A nonzero result from the name lookup blanks the name box instead of keeping a stale
        ' name.
        If VK.VALW_GetName(Trim(Me.cmbKVALP.Text), sNameV) = 0 Then
            Me.txtNameV.Text = sNameV
        Else
            Me.txtNameV.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Warns and refocuses but does not cancel leaving the field; Check repeats the same test
    ''' before any report.
    ''' </summary>
    Private Sub cmbKVALP_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKVALP.Validated
        Dim sNameV As String = ""

        If Len(Me.cmbKVALP.Text.Trim()) <> 0 Then
            If VK.VALW_GetName(Trim(Me.cmbKVALP.Text), sNameV) = 0 Then
                Me.txtNameV.Text = sNameV
            Else
                Me.txtNameV.Text = ""
                MsgBox("Код валюты отсутствует в справочнике", MsgBoxStyle.Exclamation, "Список УК")
                Me.cmbKVALP.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' A blank code skips the lookup in the Validated handler, so the name is cleared here instead.
    ''' </summary>
    Private Sub cmbKVALP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKVALP.LostFocus
        If Len(Me.cmbKVALP.Text.Trim()) = 0 Then
            Me.txtNameV.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Resets every filter to its "no filter" state. Setting cmbGroups and cmbResidents to index 0
    ''' can fire their handlers and reload residents, contracts and PS lists. SelectionFormula is
    ''' not reset, so the chosen sort order stays.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click

        Me.cmbGroups.SelectedIndex = 0
        Me.cmbResidents.SelectedIndex = 0
        Me.cmbPS.SelectedIndex = 0
        Me.cmbNaprav.SelectedIndex = 0
        Me.cmbKVALP.Text = ""
        Me.txtNameV.Text = ""
        Me.txtDREF_C.Text = ""
        Me.txtDREF_PO.Text = ""
        Me.RadioBtnView.Checked = True
        Me.RadioBtnAll.Checked = True
        Me.cmbKODOP_C.Text = ""
        Me.cmbKODOP_PO.Text = ""
        Me.RadioBtnAnyBank.Checked = True
        Me.cmbTYPE.SelectedIndex = -1
        Me.cmbTYPE_99010.SelectedIndex = -1
        Me.CmbCountry.SelectedIndex = -1
        Me.CmbNameCountry.SelectedIndex = -1
        Me.cmbKODS_IN_BANK.SelectedIndex = -1
        Me.cmbNameCountry_IN_BANK.SelectedIndex = -1
        Me.txtNPP_C.Text = ""
        Me.txtNPP_PO.Text = ""
        Me.cmbKodContract.SelectedIndex = 0
        Me.txtSWIFT.Text = ""
        Me.txtN_SCHET.Text = ""

    End Sub

    Private Sub txtDREF_C_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDREF_C.TextChanged
        ' Each date box runs the same pair of Common helpers: FiltrInputDate on every text change
        ' and FormatInputDate when focus leaves.
        Common.FiltrInputDate(Me.txtDREF_C)
    End Sub

    Private Sub txtDREF_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDREF_C.LostFocus
        Common.FormatInputDate(Me.txtDREF_C, True)
    End Sub

    Private Sub txtDREF_PO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDREF_PO.TextChanged
        Common.FiltrInputDate(Me.txtDREF_PO)
    End Sub

    Private Sub txtDREF_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDREF_PO.LostFocus
        Common.FormatInputDate(Me.txtDREF_PO, True)
    End Sub

    ''' <summary>
    ''' Same test as in Check, but here only as a warning; focus returns to the box and the report
    ''' is still blocked later by Check.
    ''' </summary>
    Private Sub cmbKODOP_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODOP_C.Validated
        If Len(cmbKODOP_C.Text.Trim()) <> 0 Then
            If cmbKODOP_C.FindStringExact(cmbKODOP_C.Text.Trim()) < 0 Then
                Beep()
                MsgBox("Код вида операции отсутствует в справочнике.", MsgBoxStyle.Exclamation, Me.Text)
                Me.cmbKODOP_C.Focus()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the "from" code check for the "to" box, with its own message text.
    ''' </summary>
    Private Sub cmbKODOP_PO_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODOP_PO.Validated
        If Len(cmbKODOP_PO.Text.Trim()) <> 0 Then
            If cmbKODOP_PO.FindStringExact(cmbKODOP_PO.Text.Trim()) < 0 Then
                Beep()
                MsgBox("Код вида валютной операции отсутствует в справочнике.", MsgBoxStyle.Exclamation, Me.Text)
                Me.cmbKODOP_PO.Focus()

            End If
        End If
    End Sub

    Private Sub CmbCountry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCountry.SelectedIndexChanged
        ' Mirrors the index into the name combo. This works only because both combos were filled
        ' in the same order by CountryRead.
        CmbNameCountry.SelectedIndex = CmbCountry.SelectedIndex
    End Sub

    Private Sub CmbCountry_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCountry.Validated
        If Len(CmbCountry.Text.Trim()) <> 0 Then
            ' Snaps the selection to the exact match for the typed code. A failed match gives -1,
            ' and that also clears the name combo.
            Me.CmbCountry.SelectedIndex = Me.CmbCountry.FindStringExact(Me.CmbCountry.Text.Trim())
            If Me.CmbCountry.SelectedIndex < 0 Then
                MsgError("Код страны отсутствует в справочнике.", "Сообщение")
                Me.CmbCountry.Focus()
                Me.CmbNameCountry.SelectedIndex = -1
                Exit Sub
            End If
        Else
            Me.CmbNameCountry.SelectedIndex = -1
        End If
    End Sub

    Private Sub CmbNameCountry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbNameCountry.SelectedIndexChanged
        ' Reverse mirror: choosing a country name selects its code.
        CmbCountry.SelectedIndex = CmbNameCountry.SelectedIndex
    End Sub

    Private Sub cmbKODOP_C_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKODOP_C.SelectedIndexChanged
        Dim i As Integer


        ' The tooltip row index is i itself, without the -1 offset used elsewhere, because the
        ' operation-code combos have no "< все >" item.
        i = cmbKODOP_C.FindStringExact(cmbKODOP_C.Text.Trim())
        If i >= 0 Then
            ToolTipKODOP.Active = False
            ToolTipKODOP.SetToolTip(cmbKODOP_C, DS_KODOP.Tables(0).Rows(i)("NAMEOP"))
            ToolTipKODOP.Active = True
        Else
            ToolTipKODOP.SetToolTip(cmbKODOP_C, "")
        End If
    End Sub

    ''' <summary>
    ''' Same lookup for the "to" code. Both combos read the same DS_KODOP rows.
    ''' </summary>
    Private Sub cmbKODOP_PO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKODOP_PO.SelectedIndexChanged
        Dim i As Integer


        i = cmbKODOP_PO.FindStringExact(cmbKODOP_PO.Text.Trim())
        If i >= 0 Then
            ToolTipKODOP.Active = False
            ToolTipKODOP.SetToolTip(cmbKODOP_PO, DS_KODOP.Tables(0).Rows(i)("NAMEOP"))
            ToolTipKODOP.Active = True
        Else
            ToolTipKODOP.SetToolTip(cmbKODOP_PO, "")
        End If
    End Sub

    Private Sub cmbKODOP_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODOP_C.LostFocus
        If Len(cmbKODOP_C.Text.Trim()) <> 0 Then
            ' Snaps the index to the exact match when focus leaves. This raises
            ' SelectedIndexChanged and so refreshes the tooltip; text that matches no item gives
            ' -1.
            cmbKODOP_C.SelectedIndex = cmbKODOP_C.FindStringExact(cmbKODOP_C.Text.Trim())
        End If
    End Sub

    Private Sub cmbKODOP_C_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKODOP_C.TextChanged
        ' Clears the tooltip while typing so that an old operation name is not shown for new text.
        ' The name is set again once the index changes.
        ToolTipKODOP.SetToolTip(cmbKODOP_C, "")
    End Sub

    Private Sub cmbKODOP_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODOP_PO.LostFocus
        If Len(cmbKODOP_PO.Text.Trim()) <> 0 Then
            cmbKODOP_PO.SelectedIndex = cmbKODOP_PO.FindStringExact(cmbKODOP_PO.Text.Trim())
        End If
    End Sub

    Private Sub cmbKODOP_PO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKODOP_PO.TextChanged
        ToolTipKODOP.SetToolTip(cmbKODOP_PO, "")
    End Sub

    ''' <summary>
    ''' Opens the sort dialog modally, owned by this form, using the single instance created with
    ''' the form.
    ''' </summary>
    Private Sub BtnSort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSort.Click
        FFRMOPLATA_SORT.Owner = Me
        FFRMOPLATA_SORT.ShowDialog()
    End Sub

    Private Sub FrmOTСHET_OPLATA_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks a carriage-return character as handled at form level. Moving focus on Enter is
        ' done by the KeyDown handlers below.
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Enter moves focus along a fixed chain: residents, contract kind, contract, PS, direction.
    ''' Later fields use SelectNextControl, and the account box and view/print buttons jump back to
    ''' the top.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.cmbKodContract.Focus()
        End If
    End Sub

    Private Sub cmbKodContract_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKodContract.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.cmbDOGOVOR.Focus()
        End If
    End Sub

    Private Sub cmbDOGOVOR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDOGOVOR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.cmbPS.Focus()
        End If
    End Sub

    Private Sub cmbPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.cmbNaprav.Focus()
        End If
    End Sub

    Private Sub cmbNaprav_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNaprav.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            ' SelectNextControl arguments: forward, stop only on tab stops, include nested
            ' controls, and wrap to the first control after the last.
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbKVALP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKVALP.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtNameV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNameV.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbKODOP_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKODOP_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbKODOP_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKODOP_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtDREF_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDREF_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtDREF_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDREF_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtNPP_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNPP_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtNPP_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNPP_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtSWIFT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSWIFT.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtN_SCHET_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN_SCHET.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' The account box is last in the Enter chain and wraps back to the group combo.
            Me.cmbGroups.Focus()
        End If
    End Sub

    Private Sub CmbCountry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCountry.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub CmbNameCountry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameCountry.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub RadioBtnAll_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub RadiobtnPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub RadioBtnNoPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub RadioBtnView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnView.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            ' Both view/print buttons return focus to the resident combo rather than the next
            ' control.
            Me.cmbResidents.Focus()
        End If
    End Sub

    Private Sub RadioBtnPrint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnPrint.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            Me.cmbResidents.Focus()
        End If
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        ' The resident search passes True, True and "RESIDENT", while the PS, contract and group
        ' searches pass False, False and an empty string.
        ELSANOR.REFRESH.FindInCmb(Me.cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub btnFindPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPS.Click
        ELSANOR.REFRESH.FindInCmb(Me.cmbPS, False, False, "", Nothing)
    End Sub

    Private Sub cmbKODS_IN_BANK_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKODS_IN_BANK.SelectedIndexChanged
        ' Keeps the non-resident bank country code and name in step. The two lists share an order
        ' because Load copied them from the payment country lists in one loop.
        cmbNameCountry_IN_BANK.SelectedIndex = cmbKODS_IN_BANK.SelectedIndex
    End Sub

    Private Sub cmbNameCountry_IN_BANK_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNameCountry_IN_BANK.SelectedIndexChanged
        cmbKODS_IN_BANK.SelectedIndex = cmbNameCountry_IN_BANK.SelectedIndex
    End Sub

    Private Sub cmbTYPE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTYPE.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbTYPE_99010_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTYPE_99010.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbNameCountry_IN_BANK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNameCountry_IN_BANK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbKODS_IN_BANK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKODS_IN_BANK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub RadioBtnAnyBank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnAnyBank.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub RadioBtnBankNotRF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnBankNotRF.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub RadioBtnBankPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnBankPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbKODS_IN_BANK_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODS_IN_BANK.Validated
        If Len(cmbKODS_IN_BANK.Text.Trim()) <> 0 Then
            ' Same snapping as CmbCountry_Validated. A code missing from the list shows an error,
            ' refocuses the box and clears the name combo.
            Me.cmbKODS_IN_BANK.SelectedIndex = Me.cmbKODS_IN_BANK.FindStringExact(Me.cmbKODS_IN_BANK.Text.Trim())
            If Me.cmbKODS_IN_BANK.SelectedIndex < 0 Then
                MsgError("Код страны отсутствует в справочнике.", "Сообщение")
                Me.cmbKODS_IN_BANK.Focus()
                Me.cmbNameCountry_IN_BANK.SelectedIndex = -1
                Exit Sub
            End If
        Else
            Me.cmbNameCountry_IN_BANK.SelectedIndex = -1
        End If
    End Sub

    Private Sub RadioBtnAll_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnAll.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            ' Wired handler for RadioBtnAll; Enter moves on in tab order.
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub RadioBtnNoPS_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnNoPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub RadiobtnPS_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadiobtnPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub btnFindDogovor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindDogovor.Click
        ELSANOR.REFRESH.FindInCmb(Me.cmbDOGOVOR, False, False, "", Nothing)
    End Sub

    Private Sub cmbPS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPS.SelectedIndexChanged
        ' Runs only when a specific PS is picked while the contract is still "< все >". It finds
        ' that PS's contract and selects it.
        If cmbPS.SelectedIndex > 0 And Me.cmbDOGOVOR.SelectedIndex = 0 Then

            ' Selecting the contract below fires cmbDOGOVOR_SelectedIndexChanged, which clears
            ' cmbPS and refills it with "< все >" at index 0. The PS text is saved here and
            ' written back afterwards so the user's choice is not lost.
            Dim sPS_ID As String = Me.cmbPS.Text.Trim()
            Dim iDOG_ID As String = VK.Read_DOG_ID_by_PS_ID(DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1)("RESIDENT_ID"), DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1)("PS_ID"))
            Dim i As Integer
            For i = 0 To Me.DS_DOGOVOR.Tables(0).Rows.Count - 1
                ' DS_DOGOVOR row i is at combo index i + 1 because of the "< all >" item. When no
                ' row matches, the selections are left as they are.
                If DS_DOGOVOR.Tables(0).Rows(i)("DOG_ID") = iDOG_ID Then
                    cmbDOGOVOR.SelectedIndex = i + 1
                    cmbPS.Text = sPS_ID
                    Exit For
                End If
            Next
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' With a resident chosen, a specific contract loads only its PS list; "&lt; все &gt;" loads
    ''' the resident's PS list narrowed by contract kind. Each reload puts "&lt; все &gt;" at index
    ''' 0, so DS_PS rows stay at SelectedIndex - 1.
    ''' </summary>
    Private Sub cmbDOGOVOR_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDOGOVOR.SelectedIndexChanged

        If cmbResidents.SelectedIndex > 0 Then
            Dim _res As Integer
            If cmbDOGOVOR.SelectedIndex > 0 Then
                cmbPS.Items.Clear()
                cmbPS.Items.Add("< все >")
                cmbPS.SelectedIndex = 0
                ' A nonpositive resident or contract id empties the PS list and exits before the
                ' button update, so btnFindPS keeps its previous state.
                If (CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")) > 0 And CInt(DS_DOGOVOR.Tables(0).Rows(cmbDOGOVOR.SelectedIndex - 1)("DOG_ID")) > 0) Then
                    _res = VK.Read_PS_BY_DOG_ID(Me.cmbPS, Me.DS_PS, CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")), CInt(DS_DOGOVOR.Tables(0).Rows(cmbDOGOVOR.SelectedIndex - 1)("DOG_ID")))
                Else
                    Me.cmbPS.Items.Clear()
                    Exit Sub
                End If

                ' Any nonzero loader result leaves the PS list empty, without "< все >".
                If _res = 0 Then
                    cmbPS.SelectedIndex = 0
                Else
                    Me.cmbPS.Items.Clear()
                End If
            Else
                Me.cmbPS.Items.Clear()
                Me.cmbPS.Items.Add("< все >")
                Me.cmbPS.SelectedIndex = 0

                Dim sVID_KONTR As String
                sVID_KONTR = ""
                If cmbKodContract.SelectedIndex > 0 Then
                    sVID_KONTR = Trim(DS_VID_KONTR.Tables(0).Rows(cmbKodContract.SelectedIndex - 1)("KOD"))
                End If

                If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")) > 0 Then
                    _res = VK.Read_PS_BY_RESIDENT_ID_AND_VID_KONTR(Me.cmbPS, Me.DS_PS, CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")), sVID_KONTR)
                Else
                    Me.cmbPS.Items.Clear()
                    Exit Sub
                End If

                If _res = 0 Then
                    Me.cmbPS.SelectedIndex = 0
                Else
                    Me.cmbPS.Items.Clear()
                End If

            End If

        Else
            ' Without a resident, only "< все >" is offered, so no PS filter can be chosen.
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0
        End If

        ' PS search is enabled only when at least one real PS follows "< все >".
        If cmbPS.Items.Count > 1 Then btnFindPS.Enabled = True Else btnFindPS.Enabled = False
    End Sub

    ''' <summary>
    ''' Repeats the contract rebuild from cmbResidents_SelectedIndexChanged, so changing the
    ''' contract kind immediately narrows the chosen resident's contracts and, through the contract
    ''' handler, the PS list.
    ''' </summary>
    Private Sub cmbKodContract_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKodContract.SelectedIndexChanged
        ' если выбран Резидент, то обновляем ComboBox Договоров

        If cmbResidents.SelectedIndex > 0 Then

            Me.cmbDOGOVOR.Items.Clear()
            Me.cmbDOGOVOR.Items.Add("< все >")
            Me.cmbDOGOVOR.SelectedIndex = 0


            Dim p As Integer = -1, sVid_Kontr As String
            sVid_Kontr = ""
            If cmbKodContract.SelectedIndex > 0 Then
                sVid_Kontr = Trim(DS_VID_KONTR.Tables(0).Rows(cmbKodContract.SelectedIndex - 1)("KOD"))
            End If

            If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")) > 0 Then
                p = VK.Read_DOGOVORS_BY_RESIDENT_ID_AND_VID_KONTR(Me.cmbDOGOVOR, Me.DS_DOGOVOR, CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")), sVid_Kontr)
            Else
                Me.cmbDOGOVOR.Items.Clear()
                Exit Sub
            End If
            If p = 0 Then
                Me.cmbDOGOVOR.SelectedIndex = 0
            Else
                Me.cmbDOGOVOR.Items.Clear()
            End If
        Else
            Me.cmbDOGOVOR.Items.Clear()
            Me.cmbDOGOVOR.Items.Add("< все >")
            Me.cmbDOGOVOR.SelectedIndex = 0

        End If

        If cmbDOGOVOR.Items.Count > 1 Then btnFindDogovor.Enabled = True Else btnFindDogovor.Enabled = False
    End Sub

    Private Sub btnMonth_DREF_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DREF_C.Click
        Dim mForm As FrmMonth
        ' The calendar form opens with the current text. When it returns an empty sDate, the old
        ' text is kept.
        mForm = New FrmMonth(Me.txtDREF_C.Text.Trim(), False)
        mForm.ShowDialog()
        txtDREF_C.Text = IIf(mForm.sDate.Trim.Length > 0, mForm.sDate.Trim, Me.txtDREF_C.Text)
    End Sub

    Private Sub btnMonth_DREF_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DREF_PO.Click
        Dim mForm As FrmMonth
        ' Same calendar flow for the end date.
        mForm = New FrmMonth(Me.txtDREF_PO.Text.Trim(), False)
        mForm.ShowDialog()
        txtDREF_PO.Text = IIf(mForm.sDate.Trim.Length > 0, mForm.sDate.Trim, Me.txtDREF_PO.Text)
    End Sub

    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGroups.SelectedIndexChanged
        ' Every group change reloads the resident list, which in turn resets the contracts and PS
        ' lists through the resident handler.
        FillResidents()
    End Sub
    Private Sub FillResidents()
        ' -1 is passed when "< все >" is selected; otherwise the GROUP_ID comes from DS_Groups at
        ' SelectedIndex - 1.
        Dim GROUP_ID As Integer = -1

        If cmbGroups.SelectedIndex > 0 Then
            GROUP_ID = CInt(DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID"))
        End If


        ' заполняем cmbResidents
        Me.cmbResidents.Items.Clear()
        Me.cmbResidents.Items.Add("< все >")

        ' The dataset is emptied before the reload so that only the newly read rows sit behind the
        ' new combo items.
        DS_Residents.Clear()


        ' On failure the combo is left with no items at all, and the search is disabled. Check
        ' then blocks any report because the resident text is blank.
        If VK.Read_Residents(Me.cmbResidents, Me.DS_Residents, True, GROUP_ID) <> 0 Then
            Me.cmbResidents.Items.Clear()
            Me.btnFindResident.Enabled = False
        Else
            ' Selecting "< все >" raises cmbResidents_SelectedIndexChanged, which resets the
            ' contract list to "< все >" only.
            Me.cmbResidents.SelectedIndex = 0
            Me.btnFindResident.Enabled = True
        End If

    End Sub
    Private Sub cmbGroups_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbGroups.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub btnFindG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindG.Click
        ' The group search passes the same False, False and empty-string arguments as the PS and
        ' contract searches.
        ELSANOR.REFRESH.FindInCmb(Me.cmbGroups, False, False, "", Nothing)
    End Sub

    Private Sub rbtnNoBankUK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbtnNoBankUK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Both remaining bank radio buttons move on in tab order on Enter, like the other bank
            ' options.
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub rbtnPR_NOT_BANK_UK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbtnPR_NOT_BANK_UK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

End Class
