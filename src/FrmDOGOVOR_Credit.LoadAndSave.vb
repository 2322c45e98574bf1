' Loads the credit-contract edit form, fills its lookup combos and either prepares a blank or
' inherited contract for insertion or loads an existing one for editing, then routes Save to Add
' or Edit. The constructor stores the operation and identifiers in fields, and the Load handler
' reads them to decide the mode. Read_DOGOVOR relies on DS_InPartner and DS_InPartBank already
' holding the partner and bank lists, because it maps the stored ids to combo indexes through
' those rows. PrReadOnly, which Read_DOGOVOR sets from PR_CLOSE, later decides the caption and
' whether Save is enabled.
Imports BCCAS.Security
Imports BCCAS.Data
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.DateConverter

Imports CrystalDecisions.Shared
Imports BCCAS.Reports
Imports CrystalDecisions.ReportSource
Imports System.Runtime.InteropServices.WindowsRuntime
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class FrmDOGOVOR_Credit
    Inherits System.Windows.Forms.Form

    'Признак добавления текущщего Договора
    Private ADD_CURRENT_DOGOVOR As Boolean = False

    'Признак открытия формы первоначальным значением
    Private PrAddFromOtherForm As Boolean = False

    'Поле хранит значение передаваемого параметра
    'BCCAS.Reports.frmREPORT_DOG.vbBtnAddDogovor_Click
    'Соотвествующее bookmark и tag PrAddFromOtherForm = TRUE
    Private strVID_DOG As String = ""

    Private DS_VID_USLUG As New DataSet
    ''' <summary>
    ''' Row i of this table is assumed to sit at index i of cmbListInPartner; Read_DOGOVOR relies on
    ''' that alignment.
    ''' </summary>
    Private DS_InPartner As New DataSet
    ''' <summary>
    ''' Rows here are one position behind cmbIN_PART_BANKS items, because the combo's first item is
    ''' a prompt.
    ''' </summary>
    Private DS_InPartBank As New DataSet

    ''' <summary>
    ''' Becomes True once a loaded contract has a non-null PR_CLOSE; nothing in this file sets it
    ''' back to False.
    ''' </summary>
    Private PrReadOnly As Boolean = False

    Private listDOG_IN_PART_ID_DELETE As New List(Of Integer)

    ''' <summary>
    ''' Omitted optional arguments arrive as Nothing, which is 0 for the Integers and False for the
    ''' Boolean, so a plain call with no dog_id leaves the contract id at 0.
    ''' </summary>
    Public Sub New(ByVal action As Action, ByVal resident_id As Integer, Optional ByVal dog_id As Integer = Nothing, Optional ByVal dog_npp_ As Integer = Nothing, Optional ByVal vid_kontr As String = "", Optional ByVal FromNotDOGOVOR As Boolean = Nothing)
        Me.InitializeComponent()
        Me._userOperation = action
        Me._resident_id = resident_id
        Me._dog_id = dog_id
        Me._dog_npp = dog_npp_
        Me.strVID_DOG = vid_kontr
        Me.PrAddFromOtherForm = FromNotDOGOVOR
    End Sub


    Private Sub FrmDOGOVOR_Credit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Opened directly, a positive contract id alone marks the insert as based on an existing
        ' contract; opened from another form, both the id and the sequence number must be
        ' positive, e.g. dog_id=5 with dog_npp=0 leaves the flag False.
        If PrAddFromOtherForm = False Then
            If _dog_id > 0 Then
                ADD_CURRENT_DOGOVOR = True
            End If
        Else
            If _dog_id > 0 And _dog_npp > 0 Then
                ADD_CURRENT_DOGOVOR = True
            End If
        End If

        ' Disposing a TabPage removes it from its TabControl, so these pages are never shown; the first
        ' page is selected before (under Mono a page selected after the selected one is disposed stays hidden).
        TabPS_Contract.SelectedTab = TabContractRekvizit
        TabPageNull.Dispose()
        TabITOGO.Dispose()

        FGridOPLATA = gridOPLATA
        tsGridOPLATA = Nothing

        ' Without a client the handler stops after the message, so the combos stay empty and the
        ' buttons keep their designer state.
        If _resident_id <= 0 Then
            Common.MsgError("Не выбран Клиент Банка.", Me.Text)
            Exit Sub
        End If

        cmbKodContract.Items.Clear()
        ' Everything below runs only when this read returns 0; any other result skips the rest of
        ' the setup.
        If VK.Vid_KontrRead(cmbKodContract, 2) = 0 Then
            ' The first contract kind is selected before the partner tab is filled.
            cmbKodContract.SelectedIndex = 0
            FillTabIn_PartnerRekvizit()

            cmbKVALK.Items.Clear()
            If VK.VALWRead(cmbKVALK) = 0 Then
                cmbKVALK.SelectedIndex = -1

                cmbF2_R3_G10.Items.Clear()
                ' A non-zero result here ends the setup early, leaving the service list, captions
                ' and button states untouched.
                If VK.POGASHENRead(cmbF2_R3_G10, Nothing) <> 0 Then
                    cmbF2_R3_G10.SelectedIndex = -1
                    Exit Sub
                End If
                cmbVID_USLUG.Items.Clear()
                ' Unlike the reads above, a non-zero result here does not stop the setup; the
                ' service combo simply gets no reset selection.
                If VK.Read_VID_USLUG_DS(cmbVID_USLUG, DS_VID_USLUG, "") = 0 Then
                    cmbVID_USLUG.SelectedIndex = -1
                End If

                ' Any operation other than INSERT follows the edit path.
                If Me._userOperation = Action.INSERT Then  'для добавления 
                    'ADD_CURRENT_DOGOVOR - значение определяеться выше
                    'Поле _dog_id имеет значение только при редактировании новой записи
                    PrepareForAddDOGOVOR()
                    cmbListInPartner.Focus()

                    'Скрываем tab ПЕРЕЧИСЛЕННЫХ СУММ
                    tabOPLATA_DOGOVOR.Dispose()
                Else  'для корректировки
                    PrepareForEditNPP()
                    tbN_DOPSOGL.Focus()
                End If
                cmbListInPartner.Focus()
                ' Insert gets the add caption. Otherwise the edit caption needs both edit access
                ' and PrReadOnly False; if either fails the view caption is used, with the
                ' closed-for-editing suffix only when PrReadOnly is True.
                Me.Text = IIf(Me._userOperation = Action.INSERT, "Добавление Договора / дополнительного соглашения к Договору", If(PrReadOnly = False AndAlso MDI.IsAccess(MDI.MDIForm.Dogovor, User.Access.Edit), "Редактирование Договора / дополнительного соглашения к Договору", "Просмотр Договора / дополнительного соглашения к Договору" & If(PrReadOnly, " (информация закрыта для редактирования)", "")))
                btnSave.Text = IIf(Me._userOperation = Action.INSERT, "Добавить", "Сохранить")
                ' Save is enabled for INSERT with insert access, or for Edit with edit access on a
                ' contract that is not read-only; any other operation leaves it disabled.
                btnSave.Enabled = If((Me._userOperation = Action.INSERT AndAlso MDI.IsAccess(MDI.MDIForm.Dogovor, User.Access.Insert)) Or (Me._userOperation = Action.Edit AndAlso MDI.IsAccess(MDI.MDIForm.Dogovor, User.Access.Edit) AndAlso PrReadOnly = False), True, False)
                ' The caption toggles on whether an authorisation date was loaded into
                ' tbD_AUTHORISE.
                BtnAutor.Text = IIf(tbD_AUTHORISE.Text.Length > 0, "Отменить авторизацию", "Авторизовать")
                ' Authorisation is only offered when editing with edit access and the record has a
                ' load date, which Read_DOGOVOR writes into tbD_LOAD.
                BtnAutor.Enabled = (Me._userOperation = Action.Edit AndAlso MDI.IsAccess(MDI.MDIForm.Dogovor, User.Access.Edit) AndAlso tbD_LOAD.Text.Length > 0)
                btnAddIN_PART_BANK.Enabled = (MDI.IsAccess(MDI.MDIForm.InPartBanks, User.Access.Insert))

                Common.SetLabelsBold(Me)
            End If
        End If


    End Sub

    'Заполнение полей Формы
    Private Sub FillFields()
        ' The contract row is read first, so the type, partner and bank combos and PrReadOnly are
        ' set before the dependent lists load.
        Read_DOGOVOR()
        READ_PS_DOG_NPP()
        READ_PS_DOG_ID()

        RadiobtnOPLATA_for_DOG_ID.Checked = True
        READ_DOGOVOR_IN_PART(False)
        rbOD_ForDOG_ID.Checked = True
    End Sub


    Private Sub Read_DOGOVOR()
        Dim ds As New DataSet
        Dim i As Integer

        Try
            ' The values are sent as SQL parameters bound below, not concatenated into the command
            ' text.
            Dim strSQL As String = "EXECUTE DOGOVOR_SELECT_BY_NPP " & _
                                   " @BANK_ID     = @BANK_ID" & _
                                   ", @RESIDENT_ID = @RESIDENT_ID" & _
                                   ", @DOG_ID      = @DOG_ID" & _
                                   ", @DOG_NPP     = @DOG_NPP"
            Dim da As New SqlDataAdapter(strSQL, Common.gConString)
            da.SelectCommand.CommandTimeout = Common.gCommandTimeout
            da.SelectCommand.Parameters.AddWithValue("@BANK_ID", Common.gBANK_ID)
            da.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)
            da.SelectCommand.Parameters.AddWithValue("@DOG_ID", _dog_id)
            da.SelectCommand.Parameters.AddWithValue("@DOG_NPP", _dog_npp)

            ' Only the first row of the first result table is used.
            da.Fill(ds)
            'Загрузка реквизитов Договора из таблицы DOGOVOR
            If ds.Tables(0).Rows.Count > 0 Then

                strVidDOG_BeforEdit = ds.Tables(0).Rows(0)("VID_KONTR").ToString
                ' FindString matches by prefix and gives -1 when nothing matches, which leaves the
                ' combo without a selection.
                cmbKodContract.SelectedIndex = cmbKodContract.FindString(strVidDOG_BeforEdit)

                ' The loop does not exit on a match, so if a partner id repeats, the last matching
                ' row wins.
                For i = 0 To DS_InPartner.Tables(0).Rows.Count - 1
                    If CInt(DS_InPartner.Tables(0).Rows(i)("PARTNER_ID")) = CInt(ds.Tables(0).Rows(0)("PARTNER_ID")) Then
                        cmbListInPartner.SelectedIndex = i
                    End If
                Next

                If DS_InPartBank.Tables.Count > 0 Then
                    For i = 0 To DS_InPartBank.Tables(0).Rows.Count - 1
                        If DS_InPartBank.Tables(0).Rows(i)("IN_PART_BANK_ID").ToString.Trim = ds.Tables(0).Rows(0)("IN_PART_BANK_ID").ToString.Trim Then
                            'Вторая строка (1 строка "Выберите из списка") - не отражает содержания загруженной таблицы
                            cmbIN_PART_BANKS.SelectedIndex = i + 1
                            ' The first matching bank row wins.
                            Exit For
                        End If

                    Next
                End If

                tbN_KONTR.Text = Trim(ds.Tables(0).Rows(0)("N_KONTR"))

                ' Dates are shown as day.month.year, e.g. 2024-03-05 becomes 05.03.2024.
                tbD_KONTR.Text = Format(Convert.ToDateTime(ds.Tables(0).Rows(0)("D_KONTR")), "dd.MM.yyyy")
                ' Only presence matters: any non-null value checks the box.
                If IsDBNull(ds.Tables(0).Rows(0)("PRIZ_PROLONG")) = True Then
                    chkPRIZ_PROLONG.Checked = False
                Else
                    chkPRIZ_PROLONG.Checked = True
                End If

                If IsDBNull(ds.Tables(0).Rows(0)("N_DOPSOGL")) = True Then
                    tbN_DOPSOGL.Text = ""
                Else
                    tbN_DOPSOGL.Text = Trim(ds.Tables(0).Rows(0)("N_DOPSOGL"))
                End If

                If IsDBNull(ds.Tables(0).Rows(0)("D_DOPSOGL")) = True Then
                    tbD_DOPSOGL.Text = ""
                Else
                    tbD_DOPSOGL.Text = Format(Convert.ToDateTime(ds.Tables(0).Rows(0)("D_DOPSOGL")), "dd.MM.yyyy")
                End If

                ' An exact match is needed here, unlike the prefix match used for the contract
                ' kind.
                cmbKVALK.SelectedIndex = cmbKVALK.FindStringExact(Trim(ds.Tables(0).Rows(0)("KVALK")))

                If IsDBNull(ds.Tables(0).Rows(0)("SUMK")) = True Then
                    tbSUMK.Text = ""
                Else
                    tbSUMK.Text = Trim(ds.Tables(0).Rows(0)("SUMK"))
                End If

                If IsDBNull(ds.Tables(0).Rows(0)("D_BEGIN")) = True Then
                    tbD_BEGIN.Text = ""
                Else
                    tbD_BEGIN.Text = Format(Convert.ToDateTime(ds.Tables(0).Rows(0)("D_BEGIN")), "dd.MM.yyyy")
                End If
                If IsDBNull(ds.Tables(0).Rows(0)("D_END")) = True Then
                    tbD_END.Text = ""
                Else
                    tbD_END.Text = Format((ds.Tables(0).Rows(0)("D_END")), "dd.MM.yyyy")
                End If

                If IsDBNull(ds.Tables(0).Rows(0)("R3_G7")) = True Then
                    tbR3_G7.Text = ""
                Else
                    tbR3_G7.Text = Trim(ds.Tables(0).Rows(0)("R3_G7"))
                End If

                If IsDBNull(ds.Tables(0).Rows(0)("F2_R3_G8")) = True Then
                    tbF2_R3_G8.Text = ""
                Else
                    tbF2_R3_G8.Text = Trim(ds.Tables(0).Rows(0)("F2_R3_G8"))
                End If
                If IsDBNull(ds.Tables(0).Rows(0)("F2_R3_G9")) = True Then
                    chkF2_R3_G9.Checked = False
                Else
                    chkF2_R3_G9.Checked = True
                End If

                If IsDBNull(ds.Tables(0).Rows(0)("F2_R3_G10___F2_R3_1_G9")) = True Then
                    cmbF2_R3_G10.Text = ""
                Else
                    ' This combo uses a prefix match, so a stored value that is the start of
                    ' another entry selects the first such entry.
                    cmbF2_R3_G10.SelectedIndex = cmbF2_R3_G10.FindString(ds.Tables(0).Rows(0)("F2_R3_G10___F2_R3_1_G9").ToString.Trim)
                End If

                If IsDBNull(ds.Tables(0).Rows(0)("VID_USLUG")) = True Then
                    cmbVID_USLUG.Text = ""
                Else
                    cmbVID_USLUG.SelectedIndex = cmbVID_USLUG.FindStringExact(ds.Tables(0).Rows(0)("VID_USLUG").ToString.Trim)
                End If

                If IsDBNull(ds.Tables(0).Rows(0)("CHECK_321P")) = True Then
                    chkCHECK_321P.Checked = False
                Else
                    chkCHECK_321P.Checked = True
                End If

                If IsDBNull(ds.Tables(0).Rows(0)("N_PS")) = True Then
                    tbN_PS.Text = ""
                Else
                    tbN_PS.Text = (ds.Tables(0).Rows(0)("N_PS"))
                End If

                If IsDBNull(ds.Tables(0).Rows(0)("D_LOAD")) = True Then
                    tbD_LOAD.Text = ""
                Else
                    ' Load and authorisation times keep hours and minutes, e.g. 05.03.2024 14:30;
                    ' their presence drives the authorisation button in the Load handler.
                    tbD_LOAD.Text = Format(Convert.ToDateTime(ds.Tables(0).Rows(0)("D_LOAD")), "dd.MM.yyyy HH:mm")
                End If
                If IsDBNull(ds.Tables(0).Rows(0)("D_AUTHORISE")) = True Then
                    tbD_AUTHORISE.Text = ""
                Else
                    tbD_AUTHORISE.Text = Format(Convert.ToDateTime(ds.Tables(0).Rows(0)("D_AUTHORISE")), "dd.MM.yyyy HH:mm")
                End If
                tbU_ISB_ID.Text = ds.Tables(0).Rows(0)("U_ISB_ID").ToString
                tbCOMMON_GUID.Text = ds.Tables(0).Rows(0)("COMMON_GUID").ToString

                If IsDBNull(ds.Tables(0).Rows(0)("PRIM_FIO_OTV")) = True Then
                    tbPRIM_FIO_OTV.Text = ""
                Else
                    tbPRIM_FIO_OTV.Text = Trim(ds.Tables(0).Rows(0)("PRIM_FIO_OTV"))
                End If

                If IsDBNull(ds.Tables(0).Rows(0)("PRIM_PREDMET")) = True Then
                    tbPRIM_PREDMET.Text = ""
                Else
                    tbPRIM_PREDMET.Text = Trim(ds.Tables(0).Rows(0)("PRIM_PREDMET"))
                End If

                If IsDBNull(ds.Tables(0).Rows(0)("PRIM")) = True Then
                    tbPRIM.Text = ""
                Else
                    tbPRIM.Text = Trim(ds.Tables(0).Rows(0)("PRIM"))
                End If

                ' Any non-null close mark makes the form read-only, which later disables Save and
                ' changes the caption.
                If IsDBNull(ds.Tables(0).Rows(0)("PR_CLOSE")) = False Then
                    PrReadOnly = True
                End If

            Else
                ' With no matching row the form is closed and disposed straight away.
                Common.MsgError("Договор не найден. Обновите список Договоров.", Me.Text)
                Me.Close()
                Me.Dispose(True)
            End If

        Catch exp As Exception
            ' Errors are only reported, not rethrown, so fields filled before the failure keep
            ' their values.
            Common.MsgError("Ошибка чтения информации из таблицы DOGOVOR." & vbCrLf & exp.Message.ToString, Me.Text)
        Finally
            ' Runs on success and failure alike, closing the shared connection object handed to
            ' the adapter.
            Common.gConString.Close()
        End Try
    End Sub

    'при добавление всегда добавляется новый
    'договор
    Private Sub PrepareForAddDOGOVOR()
        ' The contract kind passed to the constructor is preselected by prefix match.
        cmbKodContract.SelectedIndex = cmbKodContract.FindString(strVID_DOG)

        RadiobtnOPLATA_for_DOG_NPP.Enabled = False

        ' When the new contract builds on an existing one, the kind, partner, number and date are
        ' locked and the existing contract's data is loaded; otherwise the id is reset to 0 and
        ' the dependent tabs are disabled.
        If ADD_CURRENT_DOGOVOR = True Then  'Добавление нового Договора участниками Договора текущего
            cmbKodContract.Enabled = False
            cmbListInPartner.Enabled = False
            btnAddInPartner.Enabled = False
            btnFindInPart1.Enabled = False
            tbN_KONTR.ReadOnly = True
            tbD_KONTR.ReadOnly = True
            TabPS.Enabled = True
            READ_PS_DOG_ID()
            TabOPLATA.Enabled = True
            RadiobtnOPLATA_for_DOG_ID.Checked = True
            RadiobtnOplataAll.Checked = True

            READ_DOG(_dog_id.ToString())
        Else
            _dog_id = 0
            cmbListInPartner.SelectedIndex = -1
            TabPS.Enabled = False
            TabOPLATA.Enabled = False
        End If

        ' Runs in both branches, after _dog_id has been either kept or reset to 0.
        READ_DOGOVOR_IN_PART(True)


        ' The first tab is reselected so the form opens on the contract details whatever the reads
        ' above did.
        TabPS_Contract.SelectedTab = TabContractRekvizit

        Me.cmbListInPartner.Focus()
    End Sub

    ''' <summary>
    ''' Any operation other than INSERT is saved through Edit.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Me._userOperation = Action.INSERT Then  'для добавления 
            Add()
        Else  'для корректировки
            Edit()
        End If
    End Sub

End Class
