Imports System.Data.SqlClient

Partial Public Class FrmDOGOVOR_Contract

    Inherits System.Windows.Forms.Form

    ' Используется при вызове этой формы для редактирования Доп.Соглашения Договора, 
    ' или при добавлении Нового Доп.Соглашения

    'Договор на услуги

    Private Sub FrmDOGOVOR_Contract_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' For a plain add, a positive _dog_id means a supplementary agreement is being added to an
        ' existing contract. When opened from another form, both _dog_id and _dog_npp must be
        ' positive.
        If PrAddFromOtherForm = False Then 'Если просто добавляется Контракт, то difault
            Me.TypeContract = "4"
            If Me._dog_id > 0 Then
                ADD_CURRENT_DOGOVOR = True
            End If
        Else ' Иначе - Если необходимо добавить Подд.Договор или Поручительство или Ген.обяз., то _dog_id и _dog_npp - известны из таблицы DOGOVOR_NPP
            If Me._dog_id > 0 And Me._dog_npp > 0 Then ADD_CURRENT_DOGOVOR = True ' Значение флага, что нужно добавлять договор
        End If

        ' Disposing these pages removes them from TabPS_Contract for the life of the form; the first
        ' page is selected before (under Mono a page selected after the selected one is disposed stays hidden).
        Me.TabPS_Contract.SelectedTab = Me.TabContractRekvizit
        Me.TabPageNull.Dispose()
        Me.TabITOGO.Dispose()

        ' FGridOPLATA and tsGridOPLATA are Shared, so every open instance of this form shares
        ' them. Each Load points the grid at its own gridOPLATA and clears any table style left by
        ' an earlier instance.
        Me.FGridOPLATA = Me.gridOPLATA
        Me.tsGridOPLATA = Nothing
        ' Without a client, Load stops before any lookup list is filled.
        If Me._resident_id <= 0 Then
            Common.MsgError("Не выбран Клиент Банка.", Me.Text) : Exit Sub
        End If

        Me.cmbKodContract.Items.Clear()
        ' A non-zero return means the lookup failed, and the rest of Load is skipped. On success,
        ' index 0 needs at least one item in the list.
        If VK.Vid_KontrRead_DS(Me.cmbKodContract, Me.TypeContract, Me.DS_VID_KONTR) <> 0 Then Exit Sub
        Me.cmbKodContract.SelectedIndex = 0

        FillTabIn_PartnerRekvizit()

        'Для заполнения KVALK
        Me.cmbKVALK.Items.Clear()
        If VK.VALWRead(Me.cmbKVALK) <> 0 Then Exit Sub
        ' The index -1 leaves no currency chosen until a record or the user sets one.
        Me.cmbKVALK.SelectedIndex = -1 'Пустое значение WithText="0"

        'Это поле предназначенно для того, чтобы отображать может ли Контракт отличаться в срок от 5 лет
        Me.cmbKONTR_SROK.Items.Clear()
        ' "0000" is the first of the three fixed term codes; the list has no blank entry.
        Me.cmbKONTR_SROK.Items.Add("0000")
        Me.cmbKONTR_SROK.Items.Add("НДАН")
        Me.cmbKONTR_SROK.Items.Add("СВТР")

        Me.cmbVID_USLUG.Items.Clear()
        ' Unlike the other lookups, a failure here does not stop Load. The combo is simply left as
        ' it is.
        If VK.Read_VID_USLUG_DS(Me.cmbVID_USLUG, Me.DS_VID_USLUG, "") = 0 Then
            Me.cmbVID_USLUG.SelectedIndex = -1 'Пустое значение WithText="0"
        End If

        If Me._userOperation = Action.Add Then
            'Добавление НОВОГО Договора:
            'В VID_KONTR может быть: "4" то-есть это Контракт
            'В комбо не может быть более одного Контракта
            'Оно должно быть сразу Выбрано и Заблокировано
            '----------------------------------------------
            PrepareForAddDOGOVOR()
            Me.cmbListInPartner.Focus()
            ' A contract being added has no saved payments, so this tab is removed.
            Me.tabOPLATA_DOGOVOR.Dispose()
        Else
            PrepareForEditNPP()
            Me.tbN_DOPSOGL.Focus()
        End If
        If Me._userOperation = Action.Add Then
            Me.Text = "Добавление Контракта / дополнительного соглашения к Контракту"
        Else
            ' PrReadOnly is set only by Read_DOGOVOR, when PR_CLOSE is not null. The title and
            ' button states use whatever value it has at this point.
            If Not Me.PrReadOnly AndAlso MDI.IsAccess(MDI.MDIForm.Dogovor, BCCAS.Security.User.Access.ModifyExisting) Then
                Me.Text = "Редактирование Контракта / дополнительного соглашения к Контракту"
            Else
                Me.Text = "Просмотр Контракта / дополнительного соглашения к Контракту" & If(Me.PrReadOnly, " (информация закрыта для редактирования)", "")
            End If
        End If
        Me.btnSave.Text = If(Me._userOperation = Action.Add, "Добавить", "Сохранить")
        ' Add needs the Accept right. Edit needs ModifyExisting and a record that is not closed.
        ' Any other operation leaves Save disabled.
        Me.btnSave.Enabled = _
            (Me._userOperation = Action.Add AndAlso MDI.IsAccess(MDI.MDIForm.Dogovor, BCCAS.Security.User.Access.Accept)) _
            Or _
            (Me._userOperation = Action.Edit AndAlso MDI.IsAccess(MDI.MDIForm.Dogovor, BCCAS.Security.User.Access.ModifyExisting) AndAlso Not Me.PrReadOnly)
        ' An empty authorisation date means the record is not authorised yet, so the button offers
        ' to authorise it.
        Me.BtnAutor.Text = If(Me.tbD_AUTHORISE.Text.Length > 0, "Отменить авторизацию", "Авторизовать")
        ' Authorisation is offered only while editing a record that has a load date.
        Me.BtnAutor.Enabled = Me._userOperation = Action.Edit AndAlso MDI.IsAccess(MDI.MDIForm.Dogovor, BCCAS.Security.User.Access.ModifyExisting) AndAlso Me.tbD_LOAD.Text.Length > 0
        Me.btnAddIN_PART_BANK.Enabled = MDI.IsAccess(MDI.MDIForm.InPartBanks, BCCAS.Security.User.Access.Accept)
        Common.SetLabelsBold(Me)
    End Sub

    ' ---   Subs   --- '
    Private Sub FillFields()
        Read_DOGOVOR()
        READ_PS_DOG_NPP()
        READ_PS_DOG_ID()
        ' CheckedChanged fires only when the value actually changes. If the button is already
        ' checked, assigning True raises no event and the payment grid is not refilled.
        Me.RadiobtnOPLATA_for_DOG_ID.Checked = True ' чтобы срабатывало событие CheckedChanged

        READ_DOGOVOR_IN_PART(False)
        ' This assignment has the same rule: the CheckedChanged handler runs only if
        ' rbOD_ForDOG_ID was not already checked.
        Me.rbOD_ForDOG_ID.Checked = True ' чтобы срабатывало событие CheckedChanged
    End Sub

    Private Sub Read_DOGOVOR()
        Dim DS As New DataSet
        Try
            With New SqlClient.SqlDataAdapter( _
                "EXECUTE DOGOVOR_SELECT_BY_NPP  @BANK_ID     = " & Common.gBANK_ID.ToString & "," & _
                                            " @RESIDENT_ID = " & Me._resident_id.ToString & "," & _
                                            " @DOG_ID      = " & Me._dog_id.ToString & "," & _
                                            " @DOG_NPP     = " & Me._dog_npp.ToString, _
                Common.gConString)
                .SelectCommand.CommandTimeout = Common.gCommandTimeout
                .Fill(DS)
            End With

            ' With no row, the form is closed and disposed here. Nothing after this point in the
            ' method runs.
            If DS.Tables(0).Rows.Count <= 0 Then
                Common.MsgError("Контракт не найден. Обновите список Контрактов.", Me.Text)
                Me.Close()
                Me.Dispose(True)
                Exit Sub
            End If

            ' This is kept so a later change of the contract kind can be compared with the value
            ' read here.
            Me.strVidDOG_BeforEdit = DS.Tables(0).Rows(0).Item("VID_KONTR").ToString   'Это потом позволит контролировать изменение Kодов вида договора
            Me.FindVID_KONTRInCmbKodContract(Me.strVidDOG_BeforEdit)

            Dim i As Integer

            'Поиск и выбор заполнение Наименование партнера кредита
            For i = 0 To Me.DS_InPartner.Tables(0).Rows.Count - 1
                If Convert.ToInt32(Me.DS_InPartner.Tables(0).Rows(i)("PARTNER_ID")) = Convert.ToInt32(DS.Tables(0).Rows(0)("PARTNER_ID")) Then
                    Me.cmbListInPartner.SelectedIndex = i
                End If
            Next

            'Поиск и выбор заполнение кредитора
            'заполнение кредитора в контракте
            If Me.DS_InPartBank.Tables.Count > 0 Then
                For i = 0 To Me.DS_InPartBank.Tables(0).Rows.Count - 1
                    If Me.DS_InPartBank.Tables(0).Rows(i)("IN_PART_BANK_ID").ToString.Trim = DS.Tables(0).Rows(0).Item("IN_PART_BANK_ID").ToString.Trim Then
                        ' The combo has a blank first item, so row i of DS_InPartBank sits at
                        ' index i + 1. For example, row 0 is shown at index 1.
                        Me.cmbIN_PART_BANKS.SelectedIndex = i + 1 ' учитывая пустую строку
                        Exit For
                    End If
                Next
            End If

            Me.tbN_KONTR.Text = DS.Tables(0).Rows(0).Item("N_KONTR").ToString.Trim
            Me.tbD_KONTR.Text = Format(Convert.ToDateTime(DS.Tables(0).Rows(0)("D_KONTR")), "dd.MM.yyyy")

            'проверка и выбор признака пролонгации
            If IsDBNull(DS.Tables(0).Rows(0).Item("PRIZ_PROLONG")) Then
                Me.chkPRIZ_PROLONG.Checked = False
            Else
                Me.chkPRIZ_PROLONG.Checked = True
            End If

            'проверка и выбор номера дополнительного соглашения
            If IsDBNull(DS.Tables(0).Rows(0).Item("N_DOPSOGL")) Then
                Me.tbN_DOPSOGL.Text = ""
            Else
                Me.tbN_DOPSOGL.Text = Trim(DS.Tables(0).Rows(0).Item("N_DOPSOGL"))
            End If

            'проверка и выбор даты дополнительного соглашения
            If IsDBNull(DS.Tables(0).Rows(0).Item("D_DOPSOGL")) Then
                Me.tbD_DOPSOGL.Text = ""
            Else
                Me.tbD_DOPSOGL.Text = Format(Convert.ToDateTime(DS.Tables(0).Rows(0)("D_DOPSOGL")), "dd.MM.yyyy")
            End If

            'выбор кредитной валюты
            Me.cmbKVALK.SelectedIndex = Me.cmbKVALK.FindStringExact(DS.Tables(0).Rows(0).Item("KVALK").ToString.Trim)

            'проверка и показ суммы договора контракта
            If IsDBNull(DS.Tables(0).Rows(0).Item("SUMK")) Then
                Me.tbSUMK.Text = ""
            Else
                Me.tbSUMK.Text = DS.Tables(0).Rows(0).Item("SUMK").ToString.Trim
            End If

            'проверка и показ даты начала действия договора
            If IsDBNull(DS.Tables(0).Rows(0).Item("D_BEGIN")) Then
                Me.tbD_BEGIN.Text = ""
            Else
                Me.tbD_BEGIN.Text = Format(Convert.ToDateTime(DS.Tables(0).Rows(0)("D_BEGIN")), "dd.MM.yyyy")
            End If

            'проверка и показ даты окончания действия договора
            If IsDBNull(DS.Tables(0).Rows(0).Item("D_END")) Then
                Me.tbD_END.Text = ""
            Else
                Me.tbD_END.Text = Format(Convert.ToDateTime(DS.Tables(0).Rows(0)("D_END")), "dd.MM.yyyy")
            End If

            'проверка и показ признак отличия в процент. ставки
            If IsDBNull(DS.Tables(0).Rows(0).Item("R3_G7")) Then
                Me.tbR3_G7.Text = ""
            Else
                Me.tbR3_G7.Text = DS.Tables(0).Rows(0).Item("R3_G7").ToString.Trim
            End If

            'проверка и отметка о предусмотрении в составе графика компенсации
            If IsDBNull(DS.Tables(0).Rows(0).Item("F1_R3_G8")) Then
                Me.tbF1_R3_G8.Checked = False
            Else
                Me.tbF1_R3_G8.Checked = True
            End If

            'проверка и отметка о пересмотре
            If IsDBNull(DS.Tables(0).Rows(0).Item("F1_R3_G9")) Then
                Me.chkF1_R3_G9.Checked = False
            Else
                Me.chkF1_R3_G9.Checked = True
            End If

            'проверка и отметка о пересмотре во время действия Контракта
            If IsDBNull(DS.Tables(0).Rows(0).Item("F1_R3_G10")) Then
                Me.chkF1_R3_G10.Checked = False
            Else
                Me.chkF1_R3_G10.Checked = True
            End If

            'проверка и выбор вида услуги
            If IsDBNull(DS.Tables(0).Rows(0).Item("VID_USLUG")) Then
                Me.cmbVID_USLUG.Text = ""
            Else 'Поиск и выбор заполнение вида услуги
                Me.cmbVID_USLUG.SelectedIndex = Me.cmbVID_USLUG.FindStringExact(DS.Tables(0).Rows(0).Item("VID_USLUG").ToString.Trim)
            End If

            'проверка и выбор признак настраиваемой платежности
            If IsDBNull(DS.Tables(0).Rows(0).Item("CHECK_321P")) Then
                Me.chkCHECK_321P.Checked = False
            Else
                Me.chkCHECK_321P.Checked = True
            End If

            '
            ' выбор Контракт может быть в рамках НДАН.., СВТР... или 5 лет
            ' Это поле предназначенно для того, чтобы отображать может ли Контракт отличаться в срок от 5 лет
            '
            If IsDBNull(DS.Tables(0).Rows(0).Item("KONTR_SROK")) Then
                Me.cmbKONTR_SROK.Text = ""
            Else
                Me.cmbKONTR_SROK.Text = DS.Tables(0).Rows(0).Item("KONTR_SROK").ToString
            End If

            'проверка и показ номера счета
            If IsDBNull(DS.Tables(0).Rows(0).Item("N_PS")) Then
                Me.tbN_PS.Text = ""
            Else
                Me.tbN_PS.Text = DS.Tables(0).Rows(0).Item("N_PS").ToString.Trim
            End If

            'проверка и показ даты ввода данных изменения
            If IsDBNull(DS.Tables(0).Rows(0).Item("D_LOAD")) Then
                Me.tbD_LOAD.Text = ""
            Else
                ' The time part is shown here because BtnAutor is enabled only when this text is
                ' not empty.
                Me.tbD_LOAD.Text = Format(Convert.ToDateTime(DS.Tables(0).Rows(0)("D_LOAD")), "dd.MM.yyyy HH:mm")
            End If

            'проверка и показ даты авторизации записей
            If IsDBNull(DS.Tables(0).Rows(0).Item("D_AUTHORISE")) Then
                Me.tbD_AUTHORISE.Text = ""
            Else
                Me.tbD_AUTHORISE.Text = Format(Convert.ToDateTime(DS.Tables(0).Rows(0)("D_AUTHORISE")), "dd.MM.yyyy HH:mm")
            End If

            'проверка и показ ид исполн–шей процедуры
            Me.tbU_ISB_ID.Text = DS.Tables(0).Rows(0).Item("U_ISB_ID").ToString

            Me.tbCOMMON_GUID.Text = DS.Tables(0).Rows(0).Item("COMMON_GUID").ToString

            'проверка и показ ФИО ответственного
            If IsDBNull(DS.Tables(0).Rows(0).Item("PRIM_FIO_OTV")) Then
                Me.tbPRIM_FIO_OTV.Text = ""
            Else
                Me.tbPRIM_FIO_OTV.Text = DS.Tables(0).Rows(0).Item("PRIM_FIO_OTV").ToString.Trim
            End If

            'проверка и показ предмета контракта
            If IsDBNull(DS.Tables(0).Rows(0).Item("PRIM_PREDMET")) Then
                Me.tbPRIM_PREDMET.Text = ""
            Else
                Me.tbPRIM_PREDMET.Text = DS.Tables(0).Rows(0).Item("PRIM_PREDMET").ToString.Trim
            End If

            'проверка и показ примечания расширенный
            If IsDBNull(DS.Tables(0).Rows(0).Item("PRIM")) Then
                Me.tbPRIM.Text = ""
            Else
                Me.tbPRIM.Text = DS.Tables(0).Rows(0).Item("PRIM").ToString.Trim
            End If

            ' This only ever sets the flag to True. A record without PR_CLOSE leaves the current
            ' value unchanged.
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("PR_CLOSE")) Then
                'Блокирование редактирования информации в Строке Договора или вызова данной формы
                Me.PrReadOnly = True
            End If
        Catch ex As System.Exception
            ' After an error, the form stays open with the fields filled up to the failing column.
            Common.MsgError("Ошибка чтения информации из таблицы DOGOVOR." & vbCrLf & ex.Message.ToString, Me.Text)
        Finally
            Common.gConString.Close()
        End Try
    End Sub

    Private Sub PrepareForAddDOGOVOR()
        ' strVID_DOG picks the contract kind shown in cmbKodContract for a new record.
        FindVID_KONTRInCmbKodContract(Me.strVID_DOG)

        ' A record being added has no _dog_npp of its own, so payments cannot be filtered by it.
        Me.RadiobtnOPLATA_for_DOG_NPP.Enabled = False

        ' When adding to an existing contract, its kind, partner, number and date are fixed and
        ' locked. Only the agreement fields stay editable.
        If Me.ADD_CURRENT_DOGOVOR = True Then
            ' Поиск и выбранного Контракта для Добавления текущего дополнительного соглашение в подразделе Расширенные, содержащего
            ' Доходные и расходные операции
            Me.cmbKodContract.Enabled = False
            Me.cmbListInPartner.Enabled = False
            Me.btnAddInPartner.Enabled = False
            Me.btnFindInPart1.Enabled = False
            Me.tbN_KONTR.ReadOnly = True
            Me.tbD_KONTR.ReadOnly = True
            Me.TabPS.Enabled = True
            Me.READ_PS_DOG_ID()
            Me.TabOPLATA.Enabled = True
            Me.RadiobtnOPLATA_for_DOG_ID.Checked = True
            Me.RadiobtnOplataAll.Checked = True
            Me.READ_DOG(Me._dog_id.ToString)
        Else
            ' Any _dog_id passed in is dropped, so READ_DOGOVOR_IN_PART and the save see a new
            ' contract.
            Me._dog_id = 0 ' Новый Контракт не имеет _dog_id
            Me.cmbListInPartner.SelectedIndex = -1
            Me.TabPS.Enabled = False
            Me.TabOPLATA.Enabled = False
        End If

        ' The True argument is used in both add branches, while FillFields passes False when
        ' editing.
        Me.READ_DOGOVOR_IN_PART(True)
        ' Назначение Видимых вкладок 
        ' -------------------- 
        Me.TabPS_Contract.SelectedTab = Me.TabContractRekvizit

        'Фокусировка курсора            
        ' -------------------- 
        Me.cmbListInPartner.Focus()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Any operation other than Add is saved through Edit.
        If Me._userOperation = Action.Add Then
            Me.Add()
        Else 'Edit
            Me.Edit()
        End If
    End Sub

End Class
