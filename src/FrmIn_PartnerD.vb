' Shows one foreign counterparty of a bank client in a form used for adding, editing or viewing
' it. The Load handler first fills the lookup combo boxes, then, unless adding, calls FillFields
' to read the record through the IN_PART_SEL_BY_ID procedure. The lookups must be loaded first,
' because FillFields picks combo items by searching their text. FillFields also sets PrReadOnly,
' and Load reads that flag afterwards, together with the action, the user's access rights and the
' audit flag. Those values decide the window title, the caption of the save button and whether it
' is enabled.
Imports System.Data.SqlClient

Partial Public Class FrmIn_PartnerD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled by TYPES_InPartnerRead together with the cmbTYPE items.
    ''' </summary>
    Dim DS_TypeInPartner As New DataSet
    ''' <summary>
    ''' Passed to ReadOKATO for both cmbOKATO and cmbOKATO_LOC, so both registration and location
    ''' lookups go through this one DataSet.
    ''' </summary>
    Dim DS_OKATO As New DataSet
    ''' <summary>
    ''' Receives the list loaded with selector 0 for cmbKD0; cmbVD04 uses the separate
    ''' DS_CERTIF_DOC_321P_INTER with selector 1.
    ''' </summary>
    Dim DS_CERTIF_DOC_321P_ALL As New DataSet
    Dim DS_CERTIF_DOC_321P_INTER As New DataSet
    Dim RCFortbDATE_CERTIF As Boolean = True
    ''' <summary>
    ''' Set only by FillFields, from PR_CLOSE or when the read fails. It turns the form into view-only even for users with
    ''' the Edit right.
    ''' </summary>
    Dim PrReadOnly As Boolean = False

    ''' <summary>
    ''' Only stores the arguments; nothing is read until Load. partner_id defaults to -1 and is used
    ''' only by FillFields, which Load calls only when the action is not Add.
    ''' </summary>
    Public Sub New(action As Action, resident_id As Integer, Optional partner_id As Integer = -1)
        InitializeComponent()
        _userOperation = action
        _resident_id = resident_id
        _partner_id = partner_id
    End Sub

    '---------------------------------------------------------------------------------
    Private Sub FrmIn_PartnerD_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Return code of the lookup readers; 0 means success, and any other value stops Load at
        ' that point.
        Dim ret As Integer

        ' скрыть страницу
        TabIn_Partner.SelectedTab = TabOsnRekv
        ' The default tab is selected before TabNotVisible is disposed, so the control is not left
        ' showing the page being removed.
        TabNotVisible.Dispose()

        ' Disabled early so the button stays off if Load exits before the final rights check,
        ' which also excludes audit users.
        If BCCAS.Current.User.IsAUDIT Then
            BtnAdd.Enabled = False
        End If

        CmbCountry.Items.Clear()
        CmbNameCountry.Items.Clear()
        ret = CountryRead(CmbNameCountry, CmbCountry)
        ' An early exit here skips every later step, including FillFields and the title and button
        ' settings, so the form keeps its designer defaults.
        If ret <> 0 Then Exit Sub
        CmbCountry.SelectedIndex = -1
        CmbNameCountry.SelectedIndex = -1

        cmbTYPE.Items.Clear()
        ' The blank first item lets the organisation type be left empty; the read then appends the
        ' real types after it.
        cmbTYPE.Items.Add("")
        ret = TYPES_InPartnerRead(cmbTYPE, DS_TypeInPartner)
        If ret <> 0 Then Exit Sub
        cmbTYPE.SelectedIndex = -1

        cmbOKATO.Items.Clear()
        ret = ReadOKATO(cmbOKATO, DS_OKATO)
        If ret <> 0 Then Exit Sub
        cmbOKATO.SelectedIndex = -1

        LblMsg321P.Text = "Данные реквизиты используются для представления уполномоченными банками сведений, предусмотренных Федеральным законом о противодействии легализации (отмыванию)" & vbNewLine & "доходов, полученных преступным путем, и финансированию терроризма (321-П)."
        ' The 321-P group boxes start disabled; FillFields sets chkInclude321P but does not change
        ' these boxes itself.
        gbAdrLoc.Enabled = False
        grbCertif321P.Enabled = False
        gbAdrPlaceLoc.Enabled = False

        cmbKODCN0.Items.Clear()
        ret = KODSRead(cmbKODCN0)
        If ret <> 0 Then Exit Sub
        cmbKODCN0.SelectedIndex = -1

        cmbOKATO_LOC.Items.Clear()
        ret = ReadOKATO(cmbOKATO_LOC, DS_OKATO)
        If ret <> 0 Then Exit Sub
        cmbOKATO_LOC.SelectedIndex = -1


        cmbKD0.Items.Clear()
        ' Unlike the earlier lookups, a failed certificate-list read does not stop Load; it only
        ' skips clearing the selection.
        ret = Read_KOD_CERTIF_321P_DS(cmbKD0, DS_CERTIF_DOC_321P_ALL, 0)
        If ret = 0 Then cmbKD0.SelectedIndex = -1

        cmbVD04.Items.Clear()
        ret = Read_KOD_CERTIF_321P_DS(cmbVD04, DS_CERTIF_DOC_321P_INTER, 1)
        If ret = 0 Then cmbVD04.SelectedIndex = -1

        ' ввод 
        If _userOperation = Action.Add Then
            ' Adding needs a client; without one the message is shown and Load returns before the
            ' title and button are set.
            If _resident_id <= 0 Then
                MsgError("Выберите Клиента Банка.", Me.Text)

                Exit Sub
            End If
        Else
            ' Must run before the title and button logic below, because FillFields is the only
            ' place that sets PrReadOnly.
            Call FillFields()
        End If

        ' Example: Edit with the Edit right and PrReadOnly False gives the edit title; PrReadOnly
        ' True gives the view title plus the closed-for-editing suffix, even with the Edit right.
        Me.Text = If(_userOperation = Action.Add, "Добавление Иностранного Контрагента",
             If(Not PrReadOnly AndAlso MDI.IsAccess(MDI.MDIForm.InPart, BCCAS.Security.User.Access.Edit), "Редактирование Иностранного Контрагента", "Просмотр Иностранного Контрагента" & If(PrReadOnly = True, " (информация закрыта для редактирования)", "")))
        BtnAdd.Text = If(_userOperation = Action.Add, "Добавить", "Сохранить")
        ' Add needs the Add right; Edit needs the Edit right and PrReadOnly False. Any other
        ' action gives False, and audit users are always excluded. Example: Edit, Edit right,
        ' PR_CLOSE filled gives a disabled button.
        BtnAdd.Enabled = If((_userOperation = Action.Add AndAlso MDI.IsAccess(MDI.MDIForm.InPart, BCCAS.Security.User.Access.Add)) Or
                   (_userOperation = Action.Edit AndAlso MDI.IsAccess(MDI.MDIForm.InPart, BCCAS.Security.User.Access.Edit) AndAlso Not PrReadOnly), True, False) AndAlso Not BCCAS.Current.User.IsAUDIT
        ' chkStream is offered only when adding a record.
        chkStream.Visible = If(_userOperation = Action.Add, True, False)

        Common.SetLabelsBold(Me)

        TxtName.Focus()

    End Sub

    '-------------------------------------------------------------------------------
    Private Sub FillFields()

        ' Only the first row of the first result table is read. Combo fields are selected by
        ' searching item text: FindStringExact for the country and type, FindString (prefix match)
        ' for the OKATO and document-kind codes. For example, a stored code "45" selects the first
        ' item whose text starts with "45", and a value not found sets SelectedIndex to -1.
        Dim DS As New DataSet
        Dim DAn As SqlDataAdapter

        Try

            ' The bank, client and partner ids are written straight into the EXECUTE text as
            ' integers.
            DAn = New SqlDataAdapter("EXECUTE IN_PART_SEL_BY_ID " &
                                      " @BANK_ID     = " & gBANK_ID.ToString + ", " &
                                      " @RESIDENT_ID = " & _resident_id.ToString + ", " &
                                      " @PARTNER_ID  = " & _partner_id.ToString, gConString)
            DAn.SelectCommand.CommandTimeout = gCommandTimeout
            ' A missing column, a failed connection or an empty result set raises an exception
            ' here or on the column reads below; the Catch block then makes the form read-only.
            DAn.Fill(DS)


            ' данные в форму
            If DS.Tables(0).Rows.Count > 0 Then

                '---Название контрагента
                If IsDBNull(DS.Tables(0).Rows(0)("NAMEP")) Then : TxtName.Text = ""
                Else : TxtName.Text = DS.Tables(0).Rows(0)("NAMEP").ToString.Trim
                End If

                '---Код страны
                If IsDBNull(DS.Tables(0).Rows(0)("KODS")) Then : CmbCountry.Text = ""
                Else : CmbCountry.SelectedIndex = CmbCountry.FindStringExact(DS.Tables(0).Rows(0)("KODS").ToString.Trim)
                End If

                ' OSN
                '---Регион
                If IsDBNull(DS.Tables(0).Rows(0)("REGION")) Then : TxtRegion.Text = ""
                Else : TxtRegion.Text = DS.Tables(0).Rows(0)("REGION").ToString.Trim
                End If

                ' Р-н (Пункт)
                If IsDBNull(DS.Tables(0).Rows(0)("PUNKT")) Then : TxtPunkt.Text = ""
                Else : TxtPunkt.Text = DS.Tables(0).Rows(0)("PUNKT").ToString.Trim
                End If


                ' Улица
                If IsDBNull(DS.Tables(0).Rows(0)("STREET")) Then : TxtStreet.Text = ""
                Else : TxtStreet.Text = DS.Tables(0).Rows(0)("STREET").ToString.Trim
                End If


                ' дом
                If IsDBNull(DS.Tables(0).Rows(0)("HOUSE")) Then : TxtHouse.Text = ""
                Else : TxtHouse.Text = DS.Tables(0).Rows(0)("HOUSE").ToString.Trim
                End If

                ' корпус
                If IsDBNull(DS.Tables(0).Rows(0)("KORPUS")) Then : TxtKorpus.Text = ""
                Else : TxtKorpus.Text = DS.Tables(0).Rows(0)("KORPUS").ToString.Trim
                End If

                ' офис (квартира)
                If IsDBNull(DS.Tables(0).Rows(0)("OFFICE")) Then : TxtOffice.Text = ""
                Else : TxtOffice.Text = DS.Tables(0).Rows(0)("OFFICE").ToString.Trim
                End If

                '---для Физических лиц
                If IsDBNull(DS.Tables(0).Rows(0)("OGRNIP")) Then : TxtOGRNIP.Text = ""
                Else : TxtOGRNIP.Text = DS.Tables(0).Rows(0)("OGRNIP").ToString.Trim
                End If

                '---КИО
                If IsDBNull(DS.Tables(0).Rows(0)("KIO")) Then : tbKIO.Text = ""
                Else : tbKIO.Text = DS.Tables(0).Rows(0)("KIO").ToString.Trim
                End If

                '---ИНН
                If IsDBNull(DS.Tables(0).Rows(0)("INN")) Then : tbINN.Text = ""
                Else : tbINN.Text = DS.Tables(0).Rows(0)("INN").ToString.Trim
                End If

                ' код ОКАТО - Территория регистрации (строк.5)
                If IsDBNull(DS.Tables(0).Rows(0)("OKATO")) Then : cmbOKATO.Text = ""
                Else : cmbOKATO.SelectedIndex = cmbOKATO.FindString(DS.Tables(0).Rows(0)("OKATO").ToString.Trim)
                End If

                '---ОКПО
                If IsDBNull(DS.Tables(0).Rows(0)("OKPO")) Then : TxtOKPO.Text = ""
                Else : TxtOKPO.Text = DS.Tables(0).Rows(0)("OKPO").ToString.Trim
                End If

                ' дата гос.регистрации
                If IsDBNull(DS.Tables(0).Rows(0)("DGR")) Then : TxtDGR.Text = ""
                Else : TxtDGR.Text = Format(DS.Tables(0).Rows(0)("DGR"), "dd.MM.yyyy")
                End If

                ' тип организации
                If IsDBNull(DS.Tables(0).Rows(0)("NAME_TYPE")) = False Then
                    ' A non-null but blank type leaves the selection unchanged, which is the -1
                    ' set in Load.
                    If DS.Tables(0).Rows(0)("NAME_TYPE").ToString.Trim.Length > 0 Then
                        ' FindStringExact returns -1 when no item matches, so an unknown type name
                        ' clears the selection.
                        cmbTYPE.SelectedIndex = cmbTYPE.FindStringExact(DS.Tables(0).Rows(0)("NAME_TYPE").ToString.Trim)
                    End If
                Else : cmbTYPE.SelectedIndex = -1
                End If

                ' Данные Партнера для 321п
                If IsDBNull(DS.Tables(0).Rows(0)("CHECK321P")) = True Then
                    ' With CHECK321P null, none of the 321-P fields below are filled and they keep
                    ' their empty Load state.
                    chkInclude321P.Checked = False

                Else
                    ' Any non-null CHECK321P value, including 0 or an empty string, counts as
                    ' included and fills the 321-P block.
                    chkInclude321P.Checked = True

                    ' 19
                    If IsDBNull(DS.Tables(0).Rows(0)("KODCN0")) Then : cmbKODCN0.Text = ""
                    Else : cmbKODCN0.Text = DS.Tables(0).Rows(0)("KODCN0").ToString.Trim
                    End If

                    ' 20(код местоположения)
                    If IsDBNull(DS.Tables(0).Rows(0)("OKATO_LOC")) Then : cmbOKATO_LOC.Text = ""
                    Else : cmbOKATO_LOC.SelectedIndex = cmbOKATO_LOC.FindString(DS.Tables(0).Rows(0)("OKATO_LOC").ToString.Trim)
                    End If

                    ' 20 Адрес
                    ' Регион
                    If IsDBNull(DS.Tables(0).Rows(0)("ADRESS_R0")) Then : tbRegion_R0.Text = ""
                    Else : tbRegion_R0.Text = DS.Tables(0).Rows(0)("ADRESS_R0").ToString.Trim
                    End If

                    ' Р-н (Пункт)
                    If IsDBNull(DS.Tables(0).Rows(0)("ADRESS_G0")) Then : tbPunkt_G0.Text = ""
                    Else : tbPunkt_G0.Text = DS.Tables(0).Rows(0)("ADRESS_G0").ToString.Trim
                    End If

                    ' Улица
                    If IsDBNull(DS.Tables(0).Rows(0)("ADRESS_U0")) Then : tbStreet_U0.Text = ""
                    Else : tbStreet_U0.Text = DS.Tables(0).Rows(0)("ADRESS_U0").ToString.Trim
                    End If

                    ' дом
                    If IsDBNull(DS.Tables(0).Rows(0)("ADRESS_D0")) Then : tbHouse_D0.Text = ""
                    Else : tbHouse_D0.Text = DS.Tables(0).Rows(0)("ADRESS_D0").ToString.Trim
                    End If

                    ' корпус
                    If IsDBNull(DS.Tables(0).Rows(0)("ADRESS_K0")) Then : tbKorpus_K0.Text = ""
                    Else : tbKorpus_K0.Text = DS.Tables(0).Rows(0)("ADRESS_K0").ToString.Trim
                    End If

                    ' офис (квартира)
                    If IsDBNull(DS.Tables(0).Rows(0)("ADRESS_O0")) Then : tbOffice_O0.Text = ""
                    Else : tbOffice_O0.Text = DS.Tables(0).Rows(0)("ADRESS_O0").ToString.Trim
                    End If

                    ' 21 Вид документа о государственной регистрации
                    If IsDBNull(DS.Tables(0).Rows(0)("KD0")) Then : cmbKD0.Text = ""
                    Else : cmbKD0.SelectedIndex = cmbKD0.FindString(DS.Tables(0).Rows(0)("KD0").ToString.Trim)
                    End If

                    ' 22 Серия, №
                    If IsDBNull(DS.Tables(0).Rows(0)("SD0")) Then : tbSD0.Text = ""
                    Else : tbSD0.Text = DS.Tables(0).Rows(0)("SD0").ToString.Trim
                    End If

                    ' 23 Орган, выдавший документ
                    If IsDBNull(DS.Tables(0).Rows(0)("VD01")) Then : tbVD01.Text = ""
                    Else : tbVD01.Text = DS.Tables(0).Rows(0)("VD01").ToString.Trim
                    End If

                    ' 24 код подразделения
                    If IsDBNull(DS.Tables(0).Rows(0)("VD02")) Then : tbVD02.Text = ""
                    Else : tbVD02.Text = DS.Tables(0).Rows(0)("VD02")
                    End If

                    ' 25 Дата выдачи
                    If IsDBNull(DS.Tables(0).Rows(0)("VD03")) Then : tbVD03.Text = ""
                    Else : tbVD03.Text = Format(DS.Tables(0).Rows(0)("VD03"), "dd.MM.yyyy")
                    End If

                    ' 25 Дата регистрации
                    If IsDBNull(DS.Tables(0).Rows(0)("GR0")) Then : tbGR0.Text = ""
                    Else : tbGR0.Text = Format(DS.Tables(0).Rows(0)("GR0"), "dd.MM.yyyy")
                    End If

                    ' 26 б/с партнера
                    If IsDBNull(DS.Tables(0).Rows(0)("BP_0")) Then : tbBP_0.Text = ""
                    Else : tbBP_0.Text = DS.Tables(0).Rows(0)("BP_0").ToString.Trim
                    End If

                    ' 27 Вид удостоверяющего личности
                    If IsDBNull(DS.Tables(0).Rows(0)("VD04")) Then : cmbVD04.Text = ""
                    Else : cmbVD04.SelectedIndex = cmbVD04.FindString(DS.Tables(0).Rows(0)("VD04").ToString.Trim)
                    End If

                    ' 28 Серия и номер
                    If IsDBNull(DS.Tables(0).Rows(0)("VD05")) Then : tbVD05.Text = ""
                    Else : tbVD05.Text = DS.Tables(0).Rows(0)("VD05").ToString.Trim
                    End If

                    ' 29 дата выдачи
                    If IsDBNull(DS.Tables(0).Rows(0)("VD06")) Then : tbVD06.Text = ""
                    Else : tbVD06.Text = Format(DS.Tables(0).Rows(0)("VD06"), "dd.MM.yyyy")
                    End If

                    ' 29 дата гос.регистрации
                    If IsDBNull(DS.Tables(0).Rows(0)("VD07")) Then : tbVD07.Text = ""
                    Else : tbVD07.Text = Format(DS.Tables(0).Rows(0)("VD07"), "dd.MM.yyyy")
                    End If

                    ' слабо формализованная информация
                    '	30
                    If IsDBNull(DS.Tables(0).Rows(0)("MC_01")) Then : tbMC_01.Text = ""
                    Else : tbMC_01.Text = DS.Tables(0).Rows(0)("MC_01").ToString.Trim
                    End If

                    '	31
                    If IsDBNull(DS.Tables(0).Rows(0)("MC_02")) Then : tbMC_02.Text = ""
                    Else : tbMC_02.Text = Format(DS.Tables(0).Rows(0)("MC_02"), "dd.MM.yyyy")
                    End If

                    '	32
                    If IsDBNull(DS.Tables(0).Rows(0)("MC_03")) Then : tbMC_03.Text = ""
                    Else : tbMC_03.Text = Format(DS.Tables(0).Rows(0)("MC_03"), "dd.MM.yyyy")
                    End If


                End If

                ' информация закрыта для редактирования
                If DS.Tables(0).Rows(0)("PR_CLOSE").ToString.Length > 0 Then
                    ' DBNull.ToString gives an empty string, so only a non-null, non-empty
                    ' PR_CLOSE locks the record. For example "0" locks it, while null does not.
                    PrReadOnly = True

                End If

                ' Any non-null PRIZ_AFFILIATED value ticks the box, whatever that value is.
                chkPRIZ_AFFILIATED.Checked = If(IsDBNull(DS.Tables(0).Rows(0)("PRIZ_AFFILIATED")), False, True)
            Else
                ' With no row found, the fields stay empty and PrReadOnly stays False, so Load's
                ' rights check still decides the button state.
                MsgError("Выберите Иностранного Контрагента.", Me.Text)
            End If

        Catch ex As Exception
            ' The error is shown but not rethrown. Load continues with PrReadOnly set, so the
            ' record cannot be saved.
            PrReadOnly = True
            ' The message includes ex.ToString, which contains the full exception text and stack
            ' trace, not just the message.
            MsgError("Ошибка чтения информации из таблицы " & "IN_PART." _
                      & vbNewLine & ex.ToString,
                      "Сообщение об ошибке")
        Finally
            ' Runs after both a successful read and a caught error.
            gConString.Close()
        End Try

    End Sub

End Class
