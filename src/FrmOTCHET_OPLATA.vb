Public Class FrmOTCHET_OPLATA

    ''' <summary>
    ''' The fields are Shared, so their values outlive the form instance and can be read by the
    ''' report code. FillSelectionFormula resets all of them before each run. GROUP_IDForRep stays
    ''' Nothing until the first run.
    ''' </summary>
    Public Shared GROUP_IDForRep As String
    Public Shared RESIDENT_IDForRep As String = ""
    Public Shared DOGOVOR_IDForRep As String = ""
    Public Shared PS_IDForRep As String = ""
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
    ''' Codes set by FillSelectionFormula: "0" RadioBtnAnyBank, "1" RadioBtnBankPS, "2"
    ''' RadioBtnBankNotRF, "3" rbtnNoBankUK, "4" rbtnPR_NOT_BANK_UK.
    ''' </summary>
    Public Shared FLAG_BANKForRep As String = "0"   ' все платежи
    ''' <summary>
    ''' Codes set by FillSelectionFormula: "0" RadioBtnAll, "1" RadiobtnPS, "2" RadioBtnNoPS.
    ''' </summary>
    Public Shared FLAG_PSForRep As String = "0"   ' все платежи
    Public Shared N_SCHETForRep As String = ""
    Public Shared VID_KONTRForRep As String = ""
    Public Shared SWIFTForRep As String = ""

#Region "------------- соединения с БД, Datasets"
    Private DS_Residents As New DataSet
    Private DS_Groups As DataSet = New DataSet
    Private DS_PS As DataSet = New DataSet
    Private DS_DOGOVOR As DataSet = New DataSet
    Private DS_KODOP As DataSet = New DataSet
    Private DS_VID_KONTR As DataSet = New DataSet
#End Region

    Private Sub FrmOTCHET_OPLATA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        '----  группы клиентов банка   -------
        Me.cmbGroups.Items.Clear()
        Me.DS_Groups.Clear()
        ' The placeholder must be added before the read. Item n + 1 then matches row n of
        ' DS_Groups, which is why code elsewhere indexes rows with SelectedIndex - 1.
        Me.cmbGroups.Items.Add("< все >")
        VK.Read_Groups(Me.cmbGroups, Me.DS_Groups)
        ' Setting the index raises cmbGroups_SelectedIndexChanged, which fills cmbResidents and
        ' DS_Residents through FillResidents. The client list therefore exists only after this
        ' line.
        Me.cmbGroups.SelectedIndex = 0

        Me.cmbDOGOVOR.Items.Clear()
        Me.cmbDOGOVOR.Items.Add("< все >")
        Me.cmbDOGOVOR.SelectedIndex = 0

        Me.cmbPS.Items.Clear()
        Me.cmbPS.Items.Add("< все >")
        Me.cmbPS.SelectedIndex = 0

        Me.cmbNaprav.Items.Clear()
        Me.cmbNaprav.Items.Add("< все >")
        VK.Read_DIRECTION(Me.cmbNaprav, "01.10.2022", Name, False)
        Me.cmbNaprav.SelectedIndex = 0

        Me.cmbKVALP.Items.Clear()
        ' The rest of Load runs only when the currency read returns 0. If either operation code
        ' read fails, Load exits early, so the countries, subtypes and contract kinds are never
        ' filled.
        If VK.VALWRead(Me.cmbKVALP) = 0 Then
            Me.cmbKVALP.SelectedIndex = -1
            '-----  Вид Операции -------------------
            Me.cmbKODOP_C.Items.Clear()
            ' The tooltip handlers look up DS_KODOP rows by combo position, with no placeholder
            ' offset. The rows must stay in the same order as the items of both operation code
            ' combos.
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

            Me.CmbCountry.Items.Clear()
            Me.CmbNameCountry.Items.Clear()

            '-----  Стран  -------

            If (VK.CountryRead(Me.CmbNameCountry, Me.CmbCountry) = 0) Then
                Me.CmbCountry.SelectedIndex = -1
                Me.CmbNameCountry.SelectedIndex = -1
            End If
            ' Copies the country list into the bank-country pair so that code and name stay
            ' aligned by index. It loops over CmbCountry's count, so CmbNameCountry must hold at
            ' least as many items.
            For i = 0 To CmbCountry.Items.Count - 1
                cmbKODS_IN_BANK.Items.Add(CmbCountry.Items(i))
                cmbNameCountry_IN_BANK.Items.Add(CmbNameCountry.Items(i))
            Next

            ' подтипы для кода 35010, 35020
            Me.cmbTYPE.Items.Clear()
            ' These items replace the ones set in the designer. The blank first item lets the user
            ' choose no subtype, in which case TYPE_35ForRep stays blank.
            Me.cmbTYPE.Items.Add("")
            Me.cmbTYPE.Items.Add("1 - ЭКСПОРТ")
            Me.cmbTYPE.Items.Add("2 - ИМПОРТ")
            Me.cmbTYPE.Items.Add("3 - УСЛУГИ РЕЗИДЕНТА")
            Me.cmbTYPE.Items.Add("4 - УСЛУГИ НЕРЕЗИДЕНТА")
            Me.cmbTYPE.SelectedIndex = -1

            ' подтипы для кода 99010
            Me.cmbTYPE_99010.Items.Clear()
            Me.cmbTYPE_99010.Items.Add("")
            Me.cmbTYPE_99010.Items.Add("1 - ОСНОВНОЙ ДОЛГ")
            Me.cmbTYPE_99010.Items.Add("2 - ПРОЦЕНТНЫЕ ПЛАТЕЖИ")
            Me.cmbTYPE_99010.SelectedIndex = -1

            '---- ВИДЫ КОНТРАКТОВ -----
            Me.cmbKodContract.Items.Clear()
            Me.cmbKodContract.Items.Add("< все >")
            ' SetLabelsBold runs only when the contract kinds load without error.
            If VK.Vid_KontrRead_DS(Me.cmbKodContract, 3, Me.DS_VID_KONTR) = 0 Then
                Me.cmbKodContract.SelectedIndex = 0
                Common.SetLabelsBold(Me)


            End If

        End If

    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim F As FrmReportViewer
        If Check() Then

            FillSelectionFormula()

            If RadioBtnView.Checked Then
                'View
                F = New FrmReportViewer
                F.Text = "Список платежей"
                F.Show()

                ' Print_OPLATA_OTCHET reads the ForRep fields of this class. The argument 0 is
                ' used for the window and 1 for the printer.
                FrmReportViewer.Print_OPLATA_OTCHET(0)

            Else
                'Print
                FrmReportViewer.Print_OPLATA_OTCHET(1)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Fills the ForRep values from the controls. It assumes Check has passed. A blank value
    ''' leaves the condition out of the report.
    ''' </summary>
    Private Sub FillSelectionFormula()

        GROUP_IDForRep = ""
        RESIDENT_IDForRep = ""
        DOGOVOR_IDForRep = ""
        PS_IDForRep = ""
        N_PSForRep = ""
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

        ' Клиент (группа клиентов, когда выбраны все клиенты)
        If Len(cmbResidents.Text.Trim()) <> 0 Then
            If cmbResidents.Text <> "< все >" Then
                RESIDENT_IDForRep = Trim(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID"))
            ElseIf cmbGroups.Text <> "< все >" Then
                GROUP_IDForRep = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID").ToString.Trim
            End If
        End If

        ' УК
        If cmbPS.SelectedIndex > 0 Then
            PS_IDForRep = Trim(DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1)("PS_ID"))
            N_PSForRep = cmbPS.Text.Trim()
        End If

        ' Направление платежа: первый символ элемента
        If Len(cmbNaprav.Text.Trim()) <> 0 AndAlso cmbNaprav.Text.Trim() <> "< все >" Then
            DIRECTIONForRep = Mid(cmbNaprav.Text.Trim(), 1, 1)
        End If

        If Len(cmbKVALP.Text.Trim()) <> 0 Then VALPForRep = cmbKVALP.Text.Trim()
        If Len(cmbKODOP_C.Text.Trim()) <> 0 Then KODOP_SForRep = cmbKODOP_C.Text.Trim()
        If Len(cmbKODOP_PO.Text.Trim()) <> 0 Then KODOP_POForRep = cmbKODOP_PO.Text.Trim()

        ' Подтипы для кодов 35010, 35020 и 99010: первый символ элемента
        If Len(cmbTYPE.Text.Trim()) <> 0 Then TYPE_35ForRep = Mid(cmbTYPE.Text.Trim(), 1, 1)
        If Len(cmbTYPE_99010.Text.Trim()) <> 0 Then TYPE_99010ForRep = Mid(cmbTYPE_99010.Text.Trim(), 1, 1)

        If Len(txtDREF_C.Text.Trim()) <> 0 Then D_REFER_SForRep = txtDREF_C.Text.Trim()
        If Len(txtDREF_PO.Text.Trim()) <> 0 Then D_REFER_POForRep = txtDREF_PO.Text.Trim()
        If Len(CmbCountry.Text.Trim()) <> 0 Then KODSForRep = CmbCountry.Text.Trim()
        If Len(cmbKODS_IN_BANK.Text.Trim()) <> 0 Then KODS_IN_BANKForRep = cmbKODS_IN_BANK.Text.Trim()

        ' Банк: "1" банк УК, "2" банк за пределами РФ, "3" не банк УК, "4" признак PR_NOT_BANK_UK
        If RadioBtnBankPS.Checked Then
            FLAG_BANKForRep = "1"
        ElseIf RadioBtnBankNotRF.Checked Then
            FLAG_BANKForRep = "2"
        ElseIf rbtnNoBankUK.Checked Then
            FLAG_BANKForRep = "3"
        ElseIf rbtnPR_NOT_BANK_UK.Checked Then
            FLAG_BANKForRep = "4"
        End If

        ' УК: "1" платежи с УК, "2" без УК
        If RadioBtnNoPS.Checked Then
            FLAG_PSForRep = "2"
        ElseIf RadiobtnPS.Checked Then
            FLAG_PSForRep = "1"
        End If

        If cmbDOGOVOR.SelectedIndex > 0 Then
            DOGOVOR_IDForRep = Trim(DS_DOGOVOR.Tables(0).Rows(cmbDOGOVOR.SelectedIndex - 1)("DOG_ID"))
        End If
        If txtNPP_C.Text.Trim().Length > 0 Then NPP_SForRep = txtNPP_C.Text.Trim()
        If txtNPP_PO.Text.Trim().Length > 0 Then NPP_POForRep = txtNPP_PO.Text.Trim()
        If cmbKodContract.SelectedIndex > 0 Then
            VID_KONTRForRep = Trim(DS_VID_KONTR.Tables(0).Rows(cmbKodContract.SelectedIndex - 1)("KOD"))
        End If
        If txtSWIFT.Text.Trim().Length > 0 Then SWIFTForRep = txtSWIFT.Text.Trim()
        If txtN_SCHET.Text.Trim().Length > 0 Then N_SCHETForRep = txtN_SCHET.Text.Trim()

    End Sub

    ''' <summary>
    ''' Stops at the first failed rule, shows it, and moves focus there. Only the client field is
    ''' required; every other field is checked only when filled.
    ''' </summary>
    Private Function Check() As Boolean

        Check = True

        ' cmbResidents is a DropDownList, so its text is empty only when FillResidents failed and
        ' cleared the list.
        If Len(Trim(Me.cmbResidents.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует Клиент банка.", MsgBoxStyle.Exclamation, Me.Text)
            Me.cmbResidents.Focus()
            Check = False
            Exit Function
        End If

        If Len(Trim(Me.cmbKVALP.Text)) <> 0 Then
            ' The typed code must match a loaded item exactly, because it goes into the query as
            ' text.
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
            If CInt(txtNPP_C.Text) > CInt(txtNPP_PO.Text) Then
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
    ''' Reloads the contracts of the chosen client, filtered by the selected contract kind. If the
    ''' read fails, or the client id is 0 or less, the list is left with no items, not even the
    ''' placeholder.
    ''' </summary>
    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged
        ' если выбран Резидент, то обновляем ComboBox Договоров

        If cmbResidents.SelectedIndex > 0 Then

            Me.cmbDOGOVOR.Items.Clear()
            Me.cmbDOGOVOR.Items.Add("< все >")
            Me.cmbDOGOVOR.SelectedIndex = 0


            Dim p As Integer = -1
            Dim sVID_KONTR As String = ""
            If cmbKodContract.SelectedIndex > 0 Then
                sVID_KONTR = Trim(DS_VID_KONTR.Tables(0).Rows(cmbKodContract.SelectedIndex - 1)("KOD"))
            End If
            ' The row is SelectedIndex - 1 because item 0 of cmbResidents is "< все >".
            If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")) > 0 Then
                p = VK.Read_DOGOVORS_BY_RESIDENT_ID_AND_VID_KONTR(Me.cmbDOGOVOR, Me.DS_DOGOVOR, CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")), sVID_KONTR)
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

        ' Search is enabled only when there is at least one real contract besides the placeholder.
        If cmbDOGOVOR.Items.Count > 1 Then btnFindDogovor.Enabled = True Else btnFindDogovor.Enabled = False

    End Sub

    Private Sub cmbKVALP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKVALP.SelectedIndexChanged
        Dim sNameV As String = ""

        If VK.VALW_GetName(Trim(Me.cmbKVALP.Text), sNameV) = 0 Then
            Me.txtNameV.Text = sNameV
        Else
            Me.txtNameV.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Shows the error and refocuses the field but does not cancel validation. Check repeats the
    ''' test before the report runs.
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

    Private Sub cmbKVALP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKVALP.LostFocus
        If Len(Me.cmbKVALP.Text.Trim()) = 0 Then
            Me.txtNameV.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Groups are reset first because that refills cmbResidents before its own index is reset.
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
        ' Resetting the contract kind reloads the contracts again for the current client.
        Me.cmbKodContract.SelectedIndex = 0
        Me.txtSWIFT.Text = ""
        Me.txtN_SCHET.Text = ""

    End Sub

    Private Sub txtDREF_C_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDREF_C.TextChanged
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

    Private Sub cmbKODOP_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODOP_C.Validated
        If Len(cmbKODOP_C.Text.Trim()) <> 0 Then
            If cmbKODOP_C.FindStringExact(cmbKODOP_C.Text.Trim()) < 0 Then
                Beep()
                MsgBox("Код вида операции отсутствует в справочнике.", MsgBoxStyle.Exclamation, Me.Text)
                Me.cmbKODOP_C.Focus()

            End If
        End If
    End Sub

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
        ' Code and name combos follow each other by index. The echo stops because
        ' SelectedIndexChanged is not raised when the index does not change.
        CmbNameCountry.SelectedIndex = CmbCountry.SelectedIndex
    End Sub

    Private Sub CmbCountry_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCountry.Validated
        If Len(CmbCountry.Text.Trim()) <> 0 Then
            ' Typed text is turned into a selection. A code not in the list gives -1 and clears
            ' the matching name.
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
        CmbCountry.SelectedIndex = CmbNameCountry.SelectedIndex
    End Sub

    Private Sub cmbKODOP_C_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKODOP_C.SelectedIndexChanged
        Dim i As Integer


        ' Row i of DS_KODOP is taken to describe item i. These combos have no "< все >" item, so
        ' there is no - 1 offset here, unlike the other lookups.
        i = cmbKODOP_C.FindStringExact(cmbKODOP_C.Text.Trim())
        If i >= 0 Then
            ToolTipKODOP.Active = False
            ToolTipKODOP.SetToolTip(cmbKODOP_C, DS_KODOP.Tables(0).Rows(i)("NAMEOP"))
            ToolTipKODOP.Active = True
        Else
            ToolTipKODOP.SetToolTip(cmbKODOP_C, "")
        End If
    End Sub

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
            cmbKODOP_C.SelectedIndex = cmbKODOP_C.FindStringExact(cmbKODOP_C.Text.Trim())
        End If
    End Sub

    Private Sub cmbKODOP_C_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKODOP_C.TextChanged
        ' Typing clears the description until the text matches a list item again.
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

    Private Sub FrmOTCHET_OPLATA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' KeyPreview sends this to the form first. Swallowing the Enter character keeps it from
        ' reaching the focused control; focus moves are done by the KeyDown handlers.
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter walks client, contract kind, contract, УК and direction in that order, then
            ' follows the tab order.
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
            ' Enter on the last field wraps around to the first.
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
        ELSANOR.REFRESH.FindInCmb(Me.cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub btnFindPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPS.Click
        ELSANOR.REFRESH.FindInCmb(Me.cmbPS, False, False, "", Nothing)
    End Sub

    Private Sub cmbKODS_IN_BANK_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKODS_IN_BANK.SelectedIndexChanged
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
        ' When a УК number is picked while the contract is still "< все >", this selects the
        ' contract that owns it. Selecting the contract raises cmbDOGOVOR_SelectedIndexChanged,
        ' which clears and reloads cmbPS. That is why the number is saved in sPS_ID first and
        ' written back afterwards. When cmbPS.Text is set again, this handler runs again, but the
        ' contract index is now above 0, so the loop does not repeat.
        If cmbPS.SelectedIndex > 0 And Me.cmbDOGOVOR.SelectedIndex = 0 Then

            Dim sPS_ID As String = Me.cmbPS.Text.Trim()
            Dim iDOG_ID As String = VK.Read_DOG_ID_by_PS_ID(DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1)("RESIDENT_ID"), DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1)("PS_ID"))
            Dim i As Integer
            For i = 0 To Me.DS_DOGOVOR.Tables(0).Rows.Count - 1
                If DS_DOGOVOR.Tables(0).Rows(i)("DOG_ID") = iDOG_ID Then
                    ' The contract item is i + 1 because item 0 of cmbDOGOVOR is the "< все >"
                    ' placeholder.
                    cmbDOGOVOR.SelectedIndex = i + 1
                    cmbPS.Text = sPS_ID
                    Exit For
                End If
            Next
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' With a contract chosen, the list shows that contract's УК. With "&lt; все &gt;" contracts,
    ''' it shows the client's УК filtered by contract kind. With no client, only the placeholder
    ''' remains.
    ''' </summary>
    Private Sub cmbDOGOVOR_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDOGOVOR.SelectedIndexChanged

        If cmbResidents.SelectedIndex > 0 Then
            Dim _res As Integer
            If cmbDOGOVOR.SelectedIndex > 0 Then
                cmbPS.Items.Clear()
                cmbPS.Items.Add("< все >")
                cmbPS.SelectedIndex = 0
                If (CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")) > 0 And CInt(DS_DOGOVOR.Tables(0).Rows(cmbDOGOVOR.SelectedIndex - 1)("DOG_ID")) > 0) Then
                    _res = VK.Read_PS_BY_DOG_ID(Me.cmbPS, Me.DS_PS, CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")), CInt(DS_DOGOVOR.Tables(0).Rows(cmbDOGOVOR.SelectedIndex - 1)("DOG_ID")))
                Else
                    Me.cmbPS.Items.Clear()
                    Exit Sub
                End If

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
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0
        End If

        ' Search is enabled only when there is at least one real УК besides the placeholder.
        If cmbPS.Items.Count > 1 Then btnFindPS.Enabled = True Else btnFindPS.Enabled = False
    End Sub

    ''' <summary>
    ''' Changing the contract kind reloads the contracts exactly as a client change does.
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
        mForm = New FrmMonth(Me.txtDREF_C.Text.Trim(), False)
        mForm.ShowDialog()
        ' When FrmMonth returns an empty sDate, the earlier text is kept.
        txtDREF_C.Text = IIf(mForm.sDate.Trim.Length > 0, mForm.sDate.Trim, Me.txtDREF_C.Text)
    End Sub

    Private Sub btnMonth_DREF_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DREF_PO.Click
        Dim mForm As FrmMonth
        mForm = New FrmMonth(Me.txtDREF_PO.Text.Trim(), False)
        mForm.ShowDialog()
        txtDREF_PO.Text = IIf(mForm.sDate.Trim.Length > 0, mForm.sDate.Trim, Me.txtDREF_PO.Text)
    End Sub

    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGroups.SelectedIndexChanged
        FillResidents()
    End Sub
    ''' <summary>
    ''' A GROUP_ID of -1 is passed when the group is "&lt; все &gt;". If the read fails, the list,
    ''' including its placeholder, is emptied and search is disabled, and Check then rejects the
    ''' empty client.
    ''' </summary>
    Private Sub FillResidents()
        Dim GROUP_ID As Integer = -1

        If cmbGroups.SelectedIndex > 0 Then
            GROUP_ID = CInt(DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID"))
        End If


        ' заполняем cmbResidents
        Me.cmbResidents.Items.Clear()
        Me.cmbResidents.Items.Add("< все >")

        ' DS_Residents is emptied before the read so that row n + 1 lines up with the new items.
        DS_Residents.Clear()


        If VK.Read_Residents(Me.cmbResidents, Me.DS_Residents, True, GROUP_ID) <> 0 Then
            Me.cmbResidents.Items.Clear()
            Me.btnFindResident.Enabled = False
        Else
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
        ELSANOR.REFRESH.FindInCmb(Me.cmbGroups, False, False, "", Nothing)
    End Sub

    Private Sub rbtnNoBankUK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbtnNoBankUK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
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
