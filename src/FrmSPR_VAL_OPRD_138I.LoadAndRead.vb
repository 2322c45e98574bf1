' Loads the currency-operation form and fills it for one of three modes. The constructor only
' stores the mode and identifiers. The Load handler first fills every lookup combobox, then
' branches. Add with _spr_id = 0 starts a new certificate with a suggested number and default
' dates. Add with _spr_id > 0 adds an operation to an existing certificate, read through
' ReadSVOHeader, and locks its header fields. Edit reads one operation through
' Read_SPR_VAL_OPR_FromDB. The lists must be filled before any row is read, because stored values
' are selected by searching those lists. The title and buttons are set last, since they depend on
' PrReadOnly and the loaded dates.
Imports BCCAS
Imports BCCAS.Message
Imports BCCAS.Security.User

Partial Public Class FrmSPR_VAL_OPRD_138I
    Inherits System.Windows.Forms.Form

    Private DS_SPR As New DataSet
    Private DS_KODOP As New DataSet

    ''' <summary>
    ''' Set from PR_CLOSE only in Read_SPR_VAL_OPR_FromDB, so it stays False in both Add modes; when
    ''' True, Load shows the view title and keeps Save disabled.
    ''' </summary>
    Private PrReadOnly As Boolean = False '    видимость информации в Базе Данных по этой записи 
    Private DS_VIOLATIONS As New DataSet

    Dim DS_UpolnomBID As New DataSet
    Dim DS_UpolnomRID As New DataSet
    ''' <summary>
    ''' Trimmed N_KOR as loaded by Read_SPR_VAL_OPR_FromDB; it stays empty in both Add modes.
    ''' </summary>
    Dim prevN_KOR As String = ""

    ''' <summary>
    ''' spr_id separates the two Add cases, and vo_id is read only in Edit mode, where it selects
    ''' the operation row.
    ''' </summary>
    Public Sub New(action As Action, resident_id As Integer, Optional spr_id As Integer = 0, Optional vo_id As Integer = 0)

        ' Этот вызов является обязательным для конструктора.
        InitializeComponent()

        ' Добавьте все инициализирующие действия после вызова InitializeComponent().
        _userOperation = action
        _resident_id = resident_id
        _spr_id = spr_id
        _vo_id = vo_id
        ' Only warns, and construction continues; the new-certificate branch of Load checks again
        ' and stops there.
        If _resident_id <= 0 Then Information("Выберите Клиента Банка.", Me.Text)

    End Sub

    Private Sub FrmSPR_VAL_OPRD_138I_Load(sender As Object, e As EventArgs) Handles Me.Load
        TabSPR_VAL_OPR.SelectedTab = TabOSNOV
        ' Disposing the tab page removes it from TabSPR_VAL_OPR, so the user never sees it.
        TabNotVisible.Dispose()

        Dim iRet As Integer

        ' читаем счета в combobox
        VK.Read_Schet2(_resident_id, cmbNumSchet, btnFindSchet, 0)


        '   читаем страны где зарегистрированы контр-агенты
        cmbKODS_IN_BANK.Items.Clear()
        cmbNameCountry_IN_BANK.Items.Clear()
        iRet = VK.CountryRead(cmbNameCountry_IN_BANK, cmbKODS_IN_BANK)
        ' A return of 0 clears the selection, so no country starts preselected.
        If iRet = 0 Then
            cmbKODS_IN_BANK.SelectedIndex = -1
            cmbNameCountry_IN_BANK.SelectedIndex = -1
        End If

        'читаем направление
        cmbDIRECTION.Items.Clear()
        iRet = VK.Read_DIRECTION(cmbDIRECTION, "01.10.2012", "", True)
        If iRet = 0 Then
            cmbDIRECTION.SelectedIndex = -1
        End If

        Dim mDate As String = ""
        ' The lookup date comes from tbD_PRED when it has text and falls back to tbD_SPR; the
        ' existing-certificate and Edit branches read the KODOP list again once the dates from the
        ' database are in these boxes.
        mDate = DefProvDate(1, IIf(tbD_PRED.Text.Trim.Length > 0, tbD_PRED.Text.Trim, tbD_SPR.Text.Trim))

        ' читаем коды операций
        cmbKODOP.Items.Clear()
        DS_KODOP.Clear()
        iRet = VK.Read_VIDOP_DS(cmbKODOP, DS_KODOP, mDate)
        If iRet = 0 Then
            cmbKODOP.SelectedIndex = -1
        End If
        btnTuningKODOP.Enabled = False

        ' читаем справочник валют в ДВОЙНом combobox
        cmbVALP.Items.Clear()
        cmbNameVALP.Items.Clear()
        iRet = VK.VALWRead_For_2(cmbVALP, cmbNameVALP)
        If iRet = 0 Then
            cmbVALP.SelectedIndex = -1
            cmbNameVALP.SelectedIndex = -1
        End If

        ' читаем справочник валют в ДВОЙНом combobox
        cmbVALK.Items.Clear()
        cmbNameVALK.Items.Clear()
        iRet = VK.VALWRead_For_2(cmbVALK, cmbNameVALK)
        If iRet = 0 Then
            cmbVALK.SelectedIndex = -1
            cmbNameVALK.SelectedIndex = -1
        End If

        ' читаем  признаки сделок
        cmbPS.Items.Clear()
        DS_PS.Clear()
        iRet = VK.Read_PS(cmbPS, DS_PS, _resident_id)
        If iRet = 0 Then
            cmbPS.SelectedIndex = -1
        End If


        ' Account and country start locked. The new-certificate and Edit branches unlock them, but
        ' adding to an existing certificate leaves them locked because they belong to its header.
        cmbNumSchet.Enabled = False
        btnAddSCHET.Enabled = False
        btnFindSchet.Enabled = False
        BtnClrSchet.Enabled = False
        cmbKODS_IN_BANK.Enabled = False
        cmbNameCountry_IN_BANK.Enabled = False

        Me.FillTabPodpisi()

        ' New certificate: nothing is read from the database except the next free number.
        If _userOperation = Action.Add AndAlso _spr_id = 0 Then
            Me.TabUpolnom.Enabled = True
            tbN_KOR.Enabled = False
            tbD_IZM_FOR_KOR.Enabled = False
            tbD_AVANS.Enabled = False
            tbD_OZHID.Enabled = False
            cmbNumSchet.Enabled = True
            btnAddSCHET.Enabled = True
            btnFindSchet.Enabled = True
            BtnClrSchet.Enabled = True
            cmbKODS_IN_BANK.Enabled = True
            cmbNameCountry_IN_BANK.Enabled = True

            ' Exit Sub here also skips the title, button captions and SetEnabled_D_AVANS at the
            ' end of Load, so the form keeps its designer defaults.
            If _resident_id <= 0 Then
                Common.MsgError("Выберите Клиента Банка.", Me.Text)
                Exit Sub
            End If

            tbNumberSpravki.Enabled = True
            'вывод стартового (следующего) номера справки

            Try
                ' A non-positive result or any exception leaves the number blank for the user to
                ' type.
                iRet = VK.NextFreeNSPR(_resident_id)
                If iRet > 0 Then
                    tbNumberSpravki.Text = iRet.ToString.Trim
                Else
                    tbNumberSpravki.Text = ""
                End If
            Catch ex As Exception
                tbNumberSpravki.Text = ""
            End Try
            ' The first operation in a new certificate is row 1.
            tbNPP.Text = "1"

            '  PS_ID
            Dim I As Integer
            ' Preselects the current PS only when the globally current resident is this one. The
            ' row index in DS_PS.Tables(0) is used directly as the cmbPS index, so the combobox
            ' items must be in the same order as the table rows.
            If MDI.CurrentID.RESIDENT_ID = _resident_id And MDI.CurrentID.PS_ID <> 0 Then
                For I = 0 To DS_PS.Tables(0).Rows.Count - 1
                    If MDI.CurrentID.PS_ID = CInt(DS_PS.Tables(0).Rows(I).Item("PS_ID")) Then
                        cmbPS.SelectedIndex = I
                        Exit For
                    End If
                Next
            End If

            'дата предоставления по умолчанию - рабочий день
            If tbD_PRED.Text.Trim.Length = 0 Then
                ' Empty dates default to Common.gBaseDate as dd.MM.yyyy text; a date already in
                ' the box is kept.
                tbD_PRED.Text = Format(Common.gBaseDate, "dd.MM.yyyy")
            End If

            If tbD_PRED_BANK.Text.Trim.Length = 0 Then
                tbD_PRED_BANK.Text = Format(Common.gBaseDate, "dd.MM.yyyy")
            End If

        End If

        ' Adding to an existing certificate: the header fields are shown from the database and
        ' locked, and only the operation fields stay editable.
        If _userOperation = Action.Add AndAlso _spr_id > 0 Then
            Me.TabUpolnom.Enabled = False
            tbD_OZHID.Enabled = False

            tbD_AVANS.Enabled = False
            tbNumberSpravki.Enabled = False
            tbD_PRED.Enabled = False
            tbD_PRED_BANK.Enabled = False
            tbD_ACCEPT.Enabled = False
            chkKOR.Enabled = False
            tbN_KOR.Enabled = False
            cmbNumSchet.Enabled = False
            cmbKODS_IN_BANK.Enabled = False
            cmbNameCountry_IN_BANK.Enabled = False
            tbNumberSpravki.Visible = True
            cmbNumberSpravki.Visible = False
            tbNumberSpravki.Text = _spr_id.ToString

            Dim dr As DataRow = ReadSVOHeader()
            ' ReadSVOHeader has already shown the error; leaving here also skips the title and
            ' button setup below.
            If dr Is Nothing Then Exit Sub

            tbD_PRED.Text = If(Not IsDBNull(dr.Item("D_PRED")), Format(dr.Item("D_PRED"), "dd.MM.yyyy"), "")
            tbD_PRED_BANK.Text = If(Not IsDBNull(dr.Item("D_PRED_BANK")), Format(dr.Item("D_PRED_BANK"), "dd.MM.yyyy"), "")
            tbD_ACCEPT.Text = If(Not IsDBNull(dr.Item("D_ACCEPT")), Format(dr.Item("D_ACCEPT"), "dd.MM.yyyy"), "")
            cmbKODOP.Items.Clear()
            DS_KODOP.Clear()
            ' Reread with the header's D_PRED now filled, so the code list matches that date.
            If VK.Read_VIDOP_DS(cmbKODOP, DS_KODOP, DefProvDate(1, IIf(tbD_PRED.Text.Trim.Length > 0, tbD_PRED.Text.Trim, tbD_SPR.Text.Trim))) = 0 Then
                cmbKODOP.SelectedIndex = -1
            End If

            If IsDBNull(dr.Item("SCHET_ID")) Then
                cmbNumSchet.SelectedValue = -1
            Else
                ' DirectCast needs the column to hold a boxed Integer; any other numeric type
                ' throws InvalidCastException.
                cmbNumSchet.SelectedValue = DirectCast(dr.Item("SCHET_ID"), Integer)
            End If

            cmbKODS_IN_BANK.SelectedIndex = If(Not IsDBNull(dr.Item("KODS_IN_BANK")), cmbKODS_IN_BANK.FindStringExact(dr.Item("KODS_IN_BANK").ToString), -1)
            ' Any non-null KOR value checks the box; the value itself is not read.
            chkKOR.Checked = Not IsDBNull(dr.Item("KOR"))
            tbN_KOR.Text = dr.Item("N_KOR").ToString
            tbD_IZM_FOR_KOR.Enabled = chkKOR.Checked

            tbSPR_GUID.Text = dr.Item("SPR_GUID").ToString

            '+NPP
            Try
                ' The next free row number within this certificate; an exception leaves it blank.
                tbNPP.Text = VK.NextFreeNPP(_spr_id, _resident_id)
            Catch ex As Exception
                tbNPP.Text = ""
            End Try
            tbNPP.Focus()

            '  PS_ID
            Dim I As Integer
            If MDI.CurrentID.RESIDENT_ID = _resident_id And MDI.CurrentID.PS_ID <> 0 Then
                For I = 0 To DS_PS.Tables(0).Rows.Count - 1
                    If MDI.CurrentID.PS_ID = CInt(DS_PS.Tables(0).Rows(I).Item("PS_ID")) Then
                        cmbPS.SelectedIndex = I
                        Exit For
                    End If
                Next
            End If

            Me.Fill_TabUpolnom(dr)
        End If

        'Изменение записи
        If _userOperation = Action.Edit Then
            cmbNumSchet.Enabled = True
            btnAddSCHET.Enabled = True
            btnFindSchet.Enabled = True
            BtnClrSchet.Enabled = True
            cmbKODS_IN_BANK.Enabled = True
            cmbNameCountry_IN_BANK.Enabled = True
            ' Must run before the title and buttons are set below, because it sets PrReadOnly,
            ' tbD_LOAD and tbD_AUTHORISE.
            Read_SPR_VAL_OPR_FromDB()

            tbNumberSpravki.Enabled = False
            chkKOR.Enabled = False
            Me.TabUpolnom.Enabled = True
        End If

        ' Add gives the new-certificate or add-operation title depending on _spr_id. Otherwise the
        ' title is edit only if the record is not closed and the user has Update access, else
        ' view; a closed record adds a suffix.
        Me.Text = If(_userOperation = Action.Add,
                        If(_spr_id = 0,
                        "Добавление СВО по форме Инструкции № 138-И",
                        "Добавление валютной операции в СВО по форме Инструкции № 138-И"),
                    (If(Not PrReadOnly AndAlso MDI.IsAccess(MDI.MDIForm.SVO, Access.Update),
                        "Редактирование валютной операции в СВО по форме Инструкции № 138-И",
                        "Просмотр валютной операции в СВО по форме Инструкции № 138-И")) & If(PrReadOnly,
                        " (информация закрыта для редактирования)", ""))
        Me.cmdAdd.Text = If(_userOperation = Action.Add, "Добавить", "Сохранить")
        ' Add needs Insert access. Edit needs Update access and a record that is not closed. Any
        ' other combination disables the button.
        Me.cmdAdd.Enabled = ((_userOperation = Action.Add AndAlso MDI.IsAccess(MDI.MDIForm.SVO, Access.Insert)) Or
                             (_userOperation = Action.Edit AndAlso MDI.IsAccess(MDI.MDIForm.SVO, Access.Update) AndAlso Not PrReadOnly))

        ' The caption flips on whether an authorisation date was loaded.
        Me.BtnAutor.Text = If(Me.tbD_AUTHORISE.Text.Length > 0, "Отменить авторизацию", "Авторизовать")
        ' Authorisation works only in Edit mode with Update access on a loaded record; with an
        ' empty tbD_LOAD the button stays disabled even for a user with full access.
        Me.BtnAutor.Enabled = _userOperation = Action.Edit AndAlso MDI.IsAccess(MDI.MDIForm.SVO, Access.Update) AndAlso Me.tbD_LOAD.Text.Length > 0

        SetLabelsBold(Me)

        Me.SetEnabled_D_AVANS()

    End Sub

    ''' <summary>
    ''' Reads the certificate header for the current bank, resident and _spr_id and returns its
    ''' first row; extra rows are ignored. On a failed query or an empty result it shows an error
    ''' and returns Nothing.
    ''' </summary>
    Private Function ReadSVOHeader() As DataRow
        Dim cmd = Current.Sql.NewSqlCommand("dbo.SPR_VAL_OPR_SELECT_BY_ID", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@SPR_ID", _spr_id)
        End With

        Dim r As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd)
        If r.Status <> Security.ExecuteCommandStatus.Success Then
            Message.Error("Ошибка чтения информации о справке о валютных операциях.", r.Error, Me.Text)
            Return Nothing
        End If
        If r.DT.Rows.Count = 0 Then
            Message.Error("Информация о справке о валютных операциях не найдена в базе данных.", r.Error, Me.Text)
            Return Nothing
        End If
        Return r.DT.Rows(0)
    End Function

    ''' <summary>
    ''' Loads the operation selected by _vo_id into the operation fields. On failure or no row it
    ''' shows an error and returns, leaving the fields and PrReadOnly unchanged.
    ''' </summary>
    Private Sub Read_SPR_VAL_OPR_FromDB()
        Dim cmd = Current.Sql.NewSqlCommand("dbo.SPR_VAL_OPR_SELECT_NPP", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@VO_ID", _vo_id)
        End With

        Dim r As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd)
        If r.Status <> Security.ExecuteCommandStatus.Success Then
            Message.Error("Ошибка чтения информации о валютной операции.", r.Error, Me.Text)
            Exit Sub
        End If

        If r.DT.Rows.Count = 0 Then
            Message.Error("Информация о валютной операции не найдена в базе данных.", r.Error, Me.Text)
            Exit Sub
        End If

        Dim dr As DataRow = r.DT.Rows(0)

        ' The constructor's spr_id is replaced by the owning certificate from the row, so later
        ' code in Edit mode works with the certificate this operation belongs to.
        _spr_id = CInt(dr.Item("SPR_ID"))
        tbNumberSpravki.Text = _spr_id.ToString
        tbNPP.Text = dr.Item("NPP").ToString
        tbD_PRED.Text = If(Not IsDBNull(dr.Item("D_PRED")), Format(dr.Item("D_PRED"), "dd.MM.yyyy"), "")
        tbD_ACCEPT.Text = If(Not IsDBNull(dr.Item("D_ACCEPT")), Format(dr.Item("D_ACCEPT"), "dd.MM.yyyy"), "")
        chkKOR.Checked = Not IsDBNull(dr.Item("KOR"))
        tbD_IZM_FOR_KOR.Enabled = chkKOR.Checked
        tbN_UVED.Text = dr.Item("N_UVED").ToString
        If IsDBNull(dr.Item("SCHET_ID")) Then
            cmbNumSchet.SelectedValue = -1
        Else
            cmbNumSchet.SelectedValue = DirectCast(dr.Item("SCHET_ID"), Integer)
        End If
        tbD_SPR.Text = If(Not IsDBNull(dr.Item("D_SPR")), Format(dr.Item("D_SPR"), "dd.MM.yyyy"), "")
        ' FindString matches the first item that begins with the stored text, not case-sensitive,
        ' unlike the exact matches used for the other lists; a stored "1" picks the first item
        ' starting with "1".
        cmbDIRECTION.SelectedIndex = If(Not IsDBNull(dr.Item("DIRECTION")), cmbDIRECTION.FindString(dr.Item("DIRECTION").ToString), -1)
        cmbKODOP.Items.Clear()
        DS_KODOP.Clear()
        ' The code list depends on the date, so it is reread from the loaded D_PRED, or D_SPR when
        ' D_PRED is empty, before KODOP is selected; a code missing from that list gives index -1
        ' and no selection.
        If VK.Read_VIDOP_DS(cmbKODOP, DS_KODOP, DefProvDate(1, IIf(tbD_PRED.Text.Trim.Length > 0, tbD_PRED.Text.Trim, tbD_SPR.Text.Trim))) = 0 Then
            cmbKODOP.SelectedIndex = -1
        End If
        If IsDBNull(dr.Item("KODOP")) Then
            cmbKODOP.SelectedIndex = -1
            cmbKODOP.Text = ""
        Else
            cmbKODOP.SelectedIndex = cmbKODOP.FindStringExact(dr.Item("KODOP").ToString)
        End If
        If IsDBNull(dr.Item("VALP")) Then
            cmbVALP.SelectedIndex = -1
            cmbVALP.Text = ""
        Else
            cmbVALP.SelectedIndex = cmbVALP.FindStringExact(dr.Item("VALP").ToString)
        End If
        tbSUMP.Text = dr.Item("SUMP").ToString

        If IsDBNull(dr.Item("PS_ID")) Then
            cmbPS.SelectedIndex = -1
        Else
            Dim I As Integer
            Dim PS_ID As Integer
            ' Same index mapping as in Load: a DS_PS row index is used as the cmbPS index. With no
            ' match, cmbPS keeps its current selection.
            For I = 0 To DS_PS.Tables(0).Rows.Count - 1
                PS_ID = CInt(dr.Item("PS_ID"))
                If PS_ID = CInt(DS_PS.Tables(0).Rows(I).Item("PS_ID")) Then
                    cmbPS.SelectedIndex = I
                    Exit For
                End If
            Next
        End If

        cmbVALK.SelectedIndex = If(Not IsDBNull(dr.Item("VALK")), cmbVALK.FindStringExact(dr.Item("VALK").ToString), -1)
        tbSUMK.Text = dr.Item("SUMK").ToString
        tbPrim.Text = dr.Item("PRIM").ToString
        tbD_PRED_BANK.Text = If(Not IsDBNull(dr.Item("D_PRED_BANK")), Format(dr.Item("D_PRED_BANK"), "dd.MM.yyyy"), "")
        tbSPR_ID_SELNEZO.Text = dr.Item("SPR_ID_SELNEZO").ToString
        tbNPP_SELNEZO.Text = dr.Item("NPP_SELNEZO").ToString

        ' These keep hours and minutes. In Load, their emptiness decides the BtnAutor caption and
        ' whether it is enabled.
        tbD_LOAD.Text = If(Not IsDBNull(dr.Item("D_LOAD")), Format(dr.Item("D_LOAD"), "dd.MM.yyyy HH:mm"), "")
        tbD_AUTHORISE.Text = If(Not IsDBNull(dr.Item("D_AUTHORISE")), Format(dr.Item("D_AUTHORISE"), "dd.MM.yyyy HH:mm"), "")

        tbSPR_GUID.Text = dr.Item("SPR_GUID").ToString
        tbU_ISB_ID.Text = dr.Item("U_ISB_ID").ToString

        cmbKODS_IN_BANK.SelectedIndex = If(Not IsDBNull(dr.Item("KODS_IN_BANK")), cmbKODS_IN_BANK.FindStringExact(dr.Item("KODS_IN_BANK").ToString), -1)

        tbD_UVED.Text = If(Not IsDBNull(dr.Item("D_UVED")), Format(dr.Item("D_UVED"), "dd.MM.yyyy"), "")
        tbD_SPR_DR_BANK.Text = If(Not IsDBNull(dr.Item("D_SPR_DR_BANK")), Format(dr.Item("D_SPR_DR_BANK"), "dd.MM.yyyy"), "")
        tbN_KOR.Text = dr.Item("N_KOR").ToString
        ' The correction number can be edited only when the record is marked as a correction.
        tbN_KOR.Enabled = chkKOR.Checked
        prevN_KOR = tbN_KOR.Text.Trim
        tbD_IZM_FOR_KOR.Text = If(Not IsDBNull(dr.Item("D_IZM_FOR_KOR")), Format(dr.Item("D_IZM_FOR_KOR"), "dd.MM.yyyy"), "")
        tbN_DOG.Text = dr.Item("N_DOG").ToString
        tbD_DOG.Text = If(Not IsDBNull(dr.Item("D_DOG")), Format(dr.Item("D_DOG"), "dd.MM.yyyy"), "")
        tbD_AVANS.Text = If(Not IsDBNull(dr.Item("D_AVANS")), Format(dr.Item("D_AVANS"), "dd.MM.yyyy"), "")
        tbD_OZHID.Text = If(Not IsDBNull(dr.Item("D_OZHID")), Format(dr.Item("D_OZHID"), "dd.MM.yyyy"), "")
        chkPRIZ_BCARD.Checked = Not IsDBNull(dr.Item("PRIZ_BCARD"))
        ' A non-null PR_CLOSE makes the record read-only, which Load then uses for the title and
        ' the Save button.
        PrReadOnly = Not IsDBNull(dr.Item("PR_CLOSE"))

        'сделка оформлена по заявлению от юридического лица с использованием банковской карты

        Fill_TabUpolnom(dr)

    End Sub

End Class
