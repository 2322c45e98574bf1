' Loads one bank client's record into the form and shapes the layout to fit the client's type and
' residency codes. FillResident runs two stored-procedure queries, one for the client row and one
' for the client's groups, and copies each column into a textbox, date text, checkbox or combo
' selection. On Load, MakeupForm reads the type and residency combos. If either code is missing,
' it hides or disables everything below the type selector. Otherwise it shows, enables, relabels
' and moves controls and tab pages to match the two codes. Layout state kept between calls lives
' in control Tag properties (the original group size and panel location) and in whether a tab page
' currently has a parent.
Imports BCCAS
Imports security = BCCAS.Security

Partial Public Class FrmRESIDENT
    Inherits System.Windows.Forms.Form

#Region "Form Load"
    ''' <summary>
    ''' НАПОЛНЕНИЕ ЭЛЕМЕНТОВ УПРАВЛЕНИЯ ДАННЫМИ (textbox`ы, DateTimePicker`ы и пр.) по коду Клиента Банка >>
    ''' </summary>
    ''' <param name="residentID">Код Клиента Банка</param>
    Private Sub FillResident(residentID As Integer)
        ' Holds the single client row that every control below is filled from.
        Dim dat As DataRow

        ' The lookup is scoped by the current bank and the user's NSet as well as the client ID.
        Dim sen As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.RESIDENTS_SELECT_BY_ID", CommandType.StoredProcedure)
        sen.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        sen.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        sen.Parameters.AddWithValue("@NSET", Current.User.NSet)

        Dim eqi As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(sen)

        ' On failure the error is shown with the form caption and nothing is filled, including the
        ' group list.
        If eqi.Status <> Security.ExecuteCommandStatus.SUCCESS Then
            Message.Error("Ошибка чтения информации о Клиенте Банка.", eqi.Error, Me.Text)
            Exit Sub
        End If

        ' Only the first returned row is read.
        dat = eqi.DT.Rows(0)

        'Основные данные
        cmbTYPE.SelectedValue = dat("TYPE").ToString
        cmbPR_REZ.SelectedValue = dat("PR_REZ").ToString
        ' A NULL VID_ID is passed as -1, so CInt never receives DBNull.
        cmbVID.SelectedValue = If(IsDBNull(dat("VID_ID")), -1, CInt(dat("VID_ID")))
        cmbFLP_PRIZ.SelectedValue = dat("FLP_PRIZ").ToString
        tbNAMER.Text = dat("NAMER")
        tbNAMER_S.Text = dat("NAMER_S").ToString
        tbNAMER_B.Text = dat("NAMER_B").ToString
        tbINN.Text = dat("INN").ToString
        tbKPP.Text = dat("KPP").ToString
        tbKIO.Text = dat("KIO").ToString
        tbOKPOR.Text = dat("OKPOR").ToString

        ' Combo items are DataRowViews, and the one whose first column equals the stored code is
        ' selected. With no match, FirstOrDefault yields Nothing and the combo is left without a
        ' selection. The country code drives both the code combo and the name combo.
        cmbKSTR.SelectedItem = cmbKSTR.Items.Cast(Of DataRowView).FirstOrDefault(Function(si) si.Item(0) = dat("KSTR").ToString)
        cmbKSTR_Name.SelectedItem = cmbKSTR_Name.Items.Cast(Of DataRowView).FirstOrDefault(Function(si) si.Item(0) = dat("KSTR").ToString)
        ' A NULL date becomes empty text; otherwise it is shown as two-digit day and month and a
        ' four-digit year, separated by dots.
        dateDGREG.Text = If(IsDBNull(dat("DGREG")), "", Format(dat("DGREG"), "dd.MM.yyyy"))
        tbPLACE_GREG.Text = dat("PLACE_GREG").ToString
        tbOGRN.Text = dat("OGRN").ToString
        dateDGR.Text = If(IsDBNull(dat("DGR")), "", Format(dat("DGR"), "dd.MM.yyyy"))
        tbTEL.Text = dat("TEL").ToString
        tbFAX.Text = dat("FAX").ToString
        tbE_MAIL.Text = dat("E_MAIL").ToString
        tbFIO_F.Text = dat("FIO_F").ToString
        tbFIO_I.Text = dat("FIO_I").ToString
        tbFIO_O.Text = dat("FIO_O").ToString
        dateD_ROGD.Text = If(IsDBNull(dat("D_ROGD")), "", Format(dat("D_ROGD"), "dd.MM.yyyy"))
        tbPLACE_ROGD.Text = dat("PLACE_ROGD").ToString
        ' The identity-document type uses the same first-column lookup as the country combos.
        cmbID_TYPE.SelectedItem = cmbID_TYPE.Items.Cast(Of DataRowView).FirstOrDefault(Function(si) si.Item(0) = dat("ID_TYPE").ToString)
        tbID_SERIA.Text = dat("ID_SERIA").ToString
        tbID_NUMBER.Text = dat("ID_NUMBER").ToString
        dateID_DATE.Text = If(IsDBNull(dat("ID_DATE")), "", Format(dat("ID_DATE"), "dd.MM.yyyy"))
        tbID_PLACE.Text = dat("ID_PLACE").ToString
        tbID_PLACE_KOD.Text = dat("ID_PLACE_KOD").ToString

        ' The RF document type is matched the same way.
        cmbRF_ID_TYPE.SelectedItem = cmbRF_ID_TYPE.Items.Cast(Of DataRowView).FirstOrDefault(Function(si) si.Item(0) = dat("RF_ID_TYPE").ToString)
        tbRF_ID_SERIA.Text = dat("RF_ID_SERIA").ToString
        tbRF_ID_NUMBER.Text = dat("RF_ID_NUMBER").ToString
        dateRF_ID_D_BEGIN.Text = If(IsDBNull(dat("RF_ID_D_BEGIN")), "", Format(dat("RF_ID_D_BEGIN"), "dd.MM.yyyy"))
        dateRF_ID_D_END.Text = If(IsDBNull(dat("RF_ID_D_END")), "", Format(dat("RF_ID_D_END"), "dd.MM.yyyy"))
        tbRF_MCARD_NUMBER.Text = dat("RF_MCARD_NUMBER").ToString
        dateRF_MCARD_D_BEGIN.Text = If(IsDBNull(dat("RF_MCARD_D_BEGIN")), "", Format(dat("RF_MCARD_D_BEGIN"), "dd.MM.yyyy"))
        dateRF_MCARD_D_END.Text = If(IsDBNull(dat("RF_MCARD_D_END")), "", Format(dat("RF_MCARD_D_END"), "dd.MM.yyyy"))

        'Юридический адрес
        cmbOKATO.SelectedItem = cmbOKATO.Items.Cast(Of DataRowView).FirstOrDefault(Function(si) si.Item(0) = dat("OKATO").ToString)
        tbSUB.Text = dat("SUB").ToString
        tbREGION.Text = dat("REGION").ToString
        tbCITY.Text = dat("CITY").ToString
        tbPUNKT.Text = dat("PUNKT").ToString
        tbSTREET.Text = dat("STREET").ToString
        tbHOUSE.Text = dat("HOUSE").ToString
        tbKORPUS.Text = dat("KORPUS").ToString
        tbOFFICE.Text = dat("OFFICE").ToString
        tbINDEX.Text = dat("INDEX").ToString
        tbADRESS.Text = dat("ADRESS").ToString

        'Адрес фактического проживания
        cmbLIVE_KSTR.SelectedItem = cmbLIVE_KSTR.Items.Cast(Of DataRowView).FirstOrDefault(Function(si) si.Item(0) = dat("LIVE_KSTR").ToString)
        cmbLIVE_KSTR_Name.SelectedItem = cmbLIVE_KSTR_Name.Items.Cast(Of DataRowView).FirstOrDefault(Function(si) si.Item(0) = dat("LIVE_KSTR").ToString)
        cmbLIVE_OKATO.SelectedItem = cmbLIVE_OKATO.Items.Cast(Of DataRowView).FirstOrDefault(Function(si) si.Item(0) = dat("LIVE_OKATO").ToString)
        tbLIVE_SUB.Text = dat("LIVE_SUB").ToString
        tbLIVE_REGION.Text = dat("LIVE_REGION").ToString
        tbLIVE_CITY.Text = dat("LIVE_CITY").ToString
        tbLIVE_PUNKT.Text = dat("LIVE_PUNKT").ToString
        tbLIVE_STREET.Text = dat("LIVE_STREET").ToString
        tbLIVE_HOUSE.Text = dat("LIVE_HOUSE").ToString
        tbLIVE_KORPUS.Text = dat("LIVE_KORPUS").ToString
        tbLIVE_OFFICE.Text = dat("LIVE_OFFICE").ToString
        tbLIVE_INDEX.Text = dat("LIVE_INDEX").ToString
        tbLIVE_ADRESS.Text = dat("LIVE_ADRESS").ToString

        'Прочая информация
        tbPOST_ADRESS.Text = dat("POST_ADRESS").ToString
        tbTELEX.Text = dat("TELEX").ToString
        ' D_LOAD is the only date here that also shows hours and minutes, in 24-hour form.
        dateD_LOAD.Text = If(IsDBNull(dat("D_LOAD")), "", Format(dat("D_LOAD"), "dd.MM.yyyy HH:mm"))
        tbNSET.Text = dat("NSET").ToString
        dateDREG_BANK.Text = If(IsDBNull(dat("DREG_BANK")), "", Format(dat("DREG_BANK"), "dd.MM.yyyy"))
        tbSERVICE_OFFICE.Text = dat("SERVICE_OFFICE").ToString
        tbFIO_OPER1.Text = dat("FIO_OPER1").ToString
        tbFIO_OPER2.Text = dat("FIO_OPER2").ToString
        tbPRIM.Text = dat("PRIM").ToString
        ' Flags are stored as "*". Any other value, including NULL (which ToString turns into
        ' empty text), leaves the box unchecked.
        cbPR_LIST_U771.Checked = dat("PR_LIST_U771").ToString = "*"
        cbCHECK231P.Checked = dat("CHECK321P").ToString = "*"
        tbPATH_TO_SELNEZO.Text = dat("PATH_TO_SELNEZO").ToString

        ' _prClose becomes True when PR_CLOSE holds any non-NULL value.
        _prClose = Not IsDBNull(dat("PR_CLOSE"))

        ' The group query is keyed by the user's UID rather than NSet.
        Dim sel As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.RESIDENTS_GROUP_SELECT_BY_RESIDENT_ID", CommandType.StoredProcedure)
        sel.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        sel.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        sel.Parameters.AddWithValue("@UID", Current.User.UID)

        eqi = Security.Sql.ExecuteQuery(sel)

        ' If this query fails, the client fields are already filled and only tbGroups keeps its
        ' previous text.
        If eqi.Status <> Security.ExecuteCommandStatus.SUCCESS Then
            Message.Error("Ошибка чтения списка групп, в которые входит Клиент Банка.", eqi.Error, Me.Text)
            Exit Sub
        End If

        ' Group names are joined with a comma and a space, so rows "A" and "B" give "A, B" and
        ' zero rows give empty text.
        tbGroups.Text = String.Join(", ", eqi.DT.Rows.Cast(Of DataRow).Select(Function(r) r("GROUP_NAME").ToString))

    End Sub

    ''' <summary end="True">
    ''' <<< НАПОЛНЕНИЕ ЭЛЕМЕНТОВ УПРАВЛЕНИЯ ДАННЫМИ (textbox`ы, DateTimePicker`ы и пр.) по коду Клиента Банка
    ''' </summary>

    ''' <summary>
    ''' Форма открывается либо на добавление данных, либо на редактирование.
    ''' </summary>
    Private Sub FrmRESIDENT_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The UK buttons are enabled first; MakeupForm turns them off again when the type or
        ' residency code is missing.
        EnableButtonsToUK()
        'Формируем элементы управления. Форма открывается с вкладками на которые нет доступа
        MakeupForm()

        ' An edited client that lacks a type or residency code gets an automatic save followed by
        ' the UK button.
        If _userOperation = Action.Edit Then

            Dim typeResidentCode As String = If(cmbTYPE.SelectedIndex = -1, "", cmbTYPE.SelectedValue)
            Dim typeResidentCodePr_Rez As String = If(cmbPR_REZ.SelectedIndex = -1, "", cmbPR_REZ.SelectedValue)

            If typeResidentCode = "" Or typeResidentCodePr_Rez = "" Then
                ' BeginInvoke queues the two clicks to run after Load returns, so they fire on the
                ' shown form, save first and then the UK button.
                Me.BeginInvoke(Sub()
                                   Me.buttonSave.PerformClick()
                                   Me.buttonToOpenUK.PerformClick()
                               End Sub)
            End If

        End If

        ' The main tab is always the first one shown, whatever tab was selected before.
        tabsResident.SelectedTab = tabOsnovnie

        ' In a single-line If, both statements after the colon belong to Else. When editing,
        ' tbNAMER gets focus with the selection starting after its last character.
        If _userOperation = Action.Insert Then cmbTYPE.Select() Else tbNAMER.Select() : tbNAMER.Select(tbNAMER.Text.Length, 1)

    End Sub

    ''' <summary>
    ''' Подготавливаем форму для добавления (редактирования) данных о клиенте Банка.
    ''' </summary>
    ''' <remarks>Форма открывается либо на добавление данных, либо на редактирование.</remarks>
    Private Sub MakeupForm()
        ' An index of -1 means nothing is chosen, which is treated as an empty code. Both codes
        ' are needed for the full layout.
        Dim typeResidentCode As String = If(cmbTYPE.SelectedIndex = -1, "", cmbTYPE.SelectedValue)
        Dim typeResidentCodePr_Rez As String = If(cmbPR_REZ.SelectedIndex = -1, "", cmbPR_REZ.SelectedValue)

        If typeResidentCode = "" Or typeResidentCodePr_Rez = "" Then
            'Убираем лишние вкладки если мы находимся в состоянии добавления или блокируем элементы, если находимся
            'в состоянии редактирования
            If _userOperation = Action.Insert Then
                ' Removed pages lose their Parent, and the later steps re-add them by checking
                ' Parent.
                tabsResident.TabPages.Remove(tabDocs)
                tabsResident.TabPages.Remove(tabAdress)
                tabsResident.TabPages.Remove(tabDop)
            Else
                tabDocs.Enabled = False
                tabAdress.Enabled = False
                tabDop.Enabled = False
            End If

            'Все контролы на первой вкладке расположенные ниже лайн сепаратора скрываются, если мы добавляем
            'нового Клиента Банка, либо блокируются, если мы редактируем Клиента Банка, тип которого не определен
            For Each ctl As Control In tabOsnovnie.Controls.Cast(Of Control).Where(Function(ctrl) ctrl.Location.Y > lineTypeStatusSeparator.Location.Y)
                ' Controls are picked by vertical position relative to the separator line, so any
                ' control placed below it is affected, whatever its name.
                If _userOperation = Action.Insert Then
                    ctl.Visible = False
                Else
                    ctl.Enabled = False
                End If
            Next

            'Корректируем размер едит контрола
            txtFLP_PRIZ.Visible = False
            cmbFLP_PRIZ.Visible = False
            cmbFLP_PRIZ.Enabled = False
            ' Widens cmbVID so its right edge meets cmbFLP_PRIZ's right edge. For example, VID at
            ' X=100 and FLP_PRIZ at X=300 with width 150 gives a width of 350.
            cmbVID.Size = New Size(cmbFLP_PRIZ.Location.X + cmbFLP_PRIZ.Size.Width - cmbVID.Location.X, cmbVID.Size.Height)

            ' The help text appears only when adding a client.
            txtHelp.Visible = _userOperation = Action.Insert

            ' Saving stays off until both codes are chosen.
            buttonSave.Enabled = False

            DisableButtonsToUK()

            ' Leaving here skips all type-specific layout below.
            Exit Sub

        Else
            'Делаем видимыми все контролы на первой вкладке. НО не факт, что мы будем пользоваться ими все. Поэтому мы
            'к каждому тиру Клиента Банка будем локально скрывать ненужные контролы
            For Each ctrl As Control In tabOsnovnie.Controls
                ' Makes every control on the first tab visible, including those hidden by the
                ' incomplete-code branch; the branches below hide or disable what a type does not
                ' use.
                ctrl.Visible = True
            Next
        End If

        txtHelp.Visible = False

        'Подготавливаем форму в зависимости от типа Клиента Банка (1й символ код c отраслевого справочника)
        If typeResidentCode = "P" Then
            'Если мы работаем с ИП, то обязательно заполняем с справочника ОКВЭД и даем возможность выбрать
            'признак ИП (SAL код)
            cmbVID.Size = cmbTYPE.Size
            ' For P, the FLP_PRIZ controls stay visible from the loop above and are enabled, and
            ' cmbVID shrinks to cmbTYPE's size to make room.
            cmbFLP_PRIZ.Enabled = True
        Else
            'а в другом случае поле txtFLP_PRIZ в невидимое, а поле cmbVID переодично распологаем
            txtFLP_PRIZ.Visible = False
            cmbFLP_PRIZ.Visible = False
            cmbFLP_PRIZ.Enabled = False
            ' Uses the same stretch as the incomplete-code branch, filling the space left by the
            ' hidden FLP_PRIZ combo.
            cmbVID.Size = New Size(cmbFLP_PRIZ.Location.X + cmbFLP_PRIZ.Size.Width - cmbVID.Location.X, cmbVID.Size.Height)
        End If

        'Подготавливаем форму в зависимости от Условий проводимой сделки
        If typeResidentCodePr_Rez = "R" Then
            ' The VID label and combo are editable only when the residency code is R.
            txtVID.Enabled = True
            cmbVID.Enabled = True
        Else
            txtVID.Enabled = False
            cmbVID.Enabled = False
        End If

        ' Names and INN are enabled for every type.
        txtNAMER.Enabled = True
        txtNAMER_S.Enabled = True
        txtNAMER_B.Enabled = True
        tbNAMER.Enabled = True
        tbNAMER_S.Enabled = True
        tbNAMER_B.Enabled = True

        txtINN.Enabled = True
        tbINN.Enabled = True

        If typeResidentCode = "B" Or typeResidentCode = "U" Then
            ' KPP applies only to types B and U.
            txtKPP.Enabled = True
            txtInnKppSeparator.Enabled = True
            tbKPP.Enabled = True
        Else
            txtKPP.Enabled = False
            txtInnKppSeparator.Enabled = False
            tbKPP.Enabled = False
        End If

        If (typeResidentCode = "B" Or typeResidentCode = "U") And typeResidentCodePr_Rez = "N" Then
            ' KIO requires both type B or U and residency N; for example, U with R disables it.
            txtKIO.Enabled = True
            tbKIO.Enabled = True
        Else
            txtKIO.Enabled = False
            tbKIO.Enabled = False
        End If

        If typeResidentCode = "B" Or typeResidentCode = "U" Or typeResidentCode = "I" Then
            ' OKPOR applies to types B, U and I.
            txtOKPOR.Enabled = True
            tbOKPOR.Enabled = True
        Else
            txtOKPOR.Enabled = False
            tbOKPOR.Enabled = False
        End If

        'Если вибран тип клиента Физическое лицо, то в разделе 'Сведения о государственной регистрации'
        'необходимо очистить атрыбуты Дата и номер, внесения в ЕГРЮЛ (ЕГРИП), т.к. для Ф/лица первый раздел
        'называется 'Сведения о месте жительства'. Следовательно, атрибутов "дата и номер внесения в ЕГРЮЛ" у 
        'у ф/л не может быть
        If typeResidentCode = "F" Then
            groupGosReg.Text = "Сведения о месте жительства"

            ' The Tag stores the group's full size the first time the F layout runs, so later
            ' heights are computed from the original size and not from an already-shrunk one.
            If groupGosReg.Tag Is Nothing Then groupGosReg.Tag = groupGosReg.Size

            ' Height drops by the vertical gap between tbPLACE_GREG's bottom and cmbKSTR's bottom.
            ' For example, an original height of 120 with bottoms at 90 and 40 becomes 70.
            groupGosReg.Size = New Size(groupGosReg.Size.Width, CType(groupGosReg.Tag, Size).Height - (tbPLACE_GREG.Bottom - cmbKSTR.Bottom))
            txtKSTR.Text = "Страна места жительства"
            ' The country name combo stretches to tbPLACE_GREG's right edge and takes the space of
            ' the hidden fields.
            cmbKSTR_Name.Size = New Size(tbPLACE_GREG.Right - cmbKSTR_Name.Left, cmbKSTR_Name.Height)

            ' Because of Or, a control is hidden if it lies either below the country label or to
            ' the right of the name combo's left edge.
            For Each ctl In groupGosReg.Controls.Cast(Of Control).Where(Function(ctrl) ctrl.Location.Y > txtKSTR.Location.Y Or ctrl.Location.X > cmbKSTR_Name.Location.X)
                ctl.Visible = False
            Next
        Else
            groupGosReg.Text = "Сведения о государственной регистрации"
            txtKSTR.Text = "Страна регистрации"
            cmbKSTR_Name.Size = New Size(dateDGR.Right - cmbKSTR_Name.Left, cmbKSTR_Name.Height)

            If groupGosReg.Tag IsNot Nothing Then
                ' Restores the size cached by the F branch; if the F layout never ran, the Tag is
                ' Nothing and the size is kept.
                groupGosReg.Size = CType(groupGosReg.Tag, Size)
            End If

            For Each ctrl In groupGosReg.Controls.Cast(Of Control)
                ctrl.Visible = True
            Next

            If typeResidentCodePr_Rez = "R" Then

                txtOGRN.Text = If(typeResidentCode = "B" Or typeResidentCode = "U", "ОГРН",
                                  If(typeResidentCode = "I", "ОГРНИП", "Регистрационный номер"))
            Else
                txtOGRN.Text = "Регистрационный номер"
            End If

            If typeResidentCodePr_Rez = "R" Then
                ' The date label follows the same residency and type split as the number label
                ' above.
                txtDGR.Text = If(typeResidentCode = "B" Or typeResidentCode = "U", "Дата внесения записи в ЕГРЮЛ",
                                 If(typeResidentCode = "I", "Дата внесения записи в ЕГРИП", "Дата приказа / распоряжения"))
            Else
                txtDGR.Text = "Дата присвоения номера"
            End If

        End If
        groupGosReg.Enabled = True

        'Контактную инфу Я СДВИГАЮ, если клиент - ФИЗИЧЕСКОЕ ЛИЦО !
        If typeResidentCode = "F" Then
            ' Caches the panel's original location the first time the F layout runs.
            If panelContactInfo.Tag Is Nothing Then panelContactInfo.Tag = panelContactInfo.Location

            ' Moves the panel up by the amount groupGosReg shrank, which is its Tag height minus
            ' its current height. For example, Y=200 with a shrink of 50 becomes 150. This relies
            ' on groupGosReg.Tag having been set in the F branch above, so that block must stay
            ' before this one.
            panelContactInfo.Location = New Point(panelContactInfo.Location.X, CType(panelContactInfo.Tag, Point).Y - (CType(groupGosReg.Tag, Size).Height - groupGosReg.Height))
        Else
            ' Leaving the F layout puts the panel back at its cached location.
            If panelContactInfo.Tag IsNot Nothing Then panelContactInfo.Location = CType(panelContactInfo.Tag, Point)
        End If
        panelContactInfo.Enabled = True

        'Подготавливаем форму для добавления (редактирования) данных о документах Ф/лица,
        'Индивидуального Предпринимателя (I) или ИП (P)
        If typeResidentCode = "F" Or typeResidentCode = "I" Or typeResidentCode = "P" Then

            ' A removed page has no Parent. Reinserting it at index 1 places the documents tab
            ' directly after the main tab.
            If tabDocs.Parent Is Nothing Then tabsResident.TabPages.Insert(1, tabDocs)

            tabDocs.Enabled = True

            ' The current code is saved before filtering, because changing Filter can move the
            ' selection.
            Dim current_ID_TYPE_Code = cmbID_TYPE.SelectedValue

            'отбор видов документов, подтверждающих личность, по факту резидент или нерезидент
            If typeResidentCodePr_Rez = "R" Then
                ' Residents see internal document kinds (BIT_INTERNAL NULL or 1) plus KOD 'VNZ';
                ' non-residents see kinds with BIT_INTERNAL NULL or 0.
                DirectCast(cmbID_TYPE.DataSource, BindingSource).Filter = "BIT_INTERNAL IS NULL OR BIT_INTERNAL = 1 OR KOD='VNZ'"
            Else
                DirectCast(cmbID_TYPE.DataSource, BindingSource).Filter = "BIT_INTERNAL IS NULL OR BIT_INTERNAL = 0"
            End If

            ' With no prior selection, the first item of the filtered list is chosen.
            If current_ID_TYPE_Code Is Nothing Then
                cmbID_TYPE.SelectedIndex = 0
            Else
                ' If the filter moved the selection off the saved code, the filter is cleared so
                ' that code can be reselected; the list then shows every document kind.
                If cmbID_TYPE.SelectedValue <> current_ID_TYPE_Code Then
                    DirectCast(cmbID_TYPE.DataSource, BindingSource).Filter = ""
                    cmbID_TYPE.SelectedItem = cmbID_TYPE.Items.Cast(Of DataRowView).First(Function(r) r(0) = current_ID_TYPE_Code)
                End If
            End If

            Dim current_RF_ID_TYPE_Code = cmbRF_ID_TYPE.SelectedValue

            ' RF documents are always limited to BIT_INTERNAL NULL or 0, regardless of residency.
            DirectCast(cmbRF_ID_TYPE.DataSource, BindingSource).Filter = "BIT_INTERNAL IS NULL OR BIT_INTERNAL = 0"

            If current_RF_ID_TYPE_Code Is Nothing Then
                cmbRF_ID_TYPE.SelectedIndex = 0
            Else
                ' This restores the saved RF selection the same way as the identity-document combo
                ' above.
                If cmbRF_ID_TYPE.SelectedValue <> current_RF_ID_TYPE_Code Then
                    DirectCast(cmbRF_ID_TYPE.DataSource, BindingSource).Filter = ""
                    cmbRF_ID_TYPE.SelectedItem = cmbRF_ID_TYPE.Items.Cast(Of DataRowView).First(Function(r) r(0) = current_RF_ID_TYPE_Code)
                End If
            End If

            ' The RF group is editable only for non-residents (residency N).
            groupRF.Enabled = typeResidentCodePr_Rez = "N"
        Else
            ' Types without personal documents have the documents tab removed, if it is present.
            If tabDocs.Parent IsNot Nothing Then tabsResident.TabPages.Remove(tabDocs)
        End If

        'Подготавливаем форму для добавления (редактирования) данных о Адресе Регистрации          
        If tabAdress.Parent Is Nothing Then tabsResident.TabPages.Add(tabAdress)

        'Корректируем Текст вкладки Адресс
        tabAdress.Text = If(tabsResident.TabPages.Contains(tabDocs), "3", "2") & tabAdress.Text.Remove(0, 1)

        ' The address tab is present here, and the first character of its text has been replaced
        ' with its position: "3" when the documents tab exists, "2" otherwise. Enabling it undoes
        ' the disabling done for an incomplete edit.
        tabAdress.Enabled = True

        If typeResidentCode = "U" Or typeResidentCode = "B" Then
            ' Types U and B get legal-entity address labels; every other type gets residence
            ' labels.
            groupAdress.Text = "Адрес юридического лица"
            groupLiveAdress.Text = "Почтовый адрес"

            buttonFillLiveAdressLikeAdress.Text = "Заполнить реквизитами адреса юридического лица"
        Else
            groupAdress.Text = "Адрес места жительства (регистрации)"
            groupLiveAdress.Text = "Адрес места пребывания (фактического проживания)"

            buttonFillLiveAdressLikeAdress.Text = "Заполнить реквизитами адреса места жительства"
        End If

        'Подготавливаем форму для добавления (редактирования) данных Прочей информации          
        If tabDop.Parent Is Nothing Then tabsResident.TabPages.Add(tabDop)

        'Корректируем Текст вкладки Прочие сведения
        tabDop.Text = If(tabsResident.TabPages.Contains(tabDocs), "4", "3") & tabDop.Text.Remove(0, 1)

        ' The last tab is numbered "4" or "3" in the same way. It is appended after the address
        ' tab, so when both had been removed they return in that order.
        tabDop.Enabled = True

        ' Ставим Активность сохранения
        EnableSaveButton()
    End Sub
#End Region

    ''' <summary>
    ''' Counterpart of EnableButtonsToUK called at Load, used while the type or residency code is
    ''' missing.
    ''' </summary>
    Private Sub DisableButtonsToUK()
        buttonToOpenUK.Enabled = False
        buttonToAllUK.Enabled = False
    End Sub

End Class
