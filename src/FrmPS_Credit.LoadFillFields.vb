' Prepares the credit-contract passport form when it opens and loads an existing record. The Load
' handler fills the lookup combo boxes and the table of closing-reason texts. It then either
' resets the identifiers for a new record or loads every section of the existing one through
' FillFields. Last, it sets the window title, the Save and authorise buttons and which tabs and
' edit buttons the user can reach, based on the operation, the read-only flag and the user's
' access rights.
Imports BCCAS.Security
Imports System.Data.SqlClient
Imports ELSANOR.GLOBAL
Imports BCCAS


Partial Public Class FrmPS_Credit
    Inherits System.Windows.Forms.Form


    Private Sub FrmPS_Credit_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' Binds the shared grid and button fields to the debt grid and its edit and delete
        ' buttons, so code that works through those fields acts on these controls.
        FGridZadol = gridZADOL
        psbtnEdit = btnEditZadol
        psbtnDelete = btnDelZadol


        tbD_PS.Text = Format(Common.gBaseDate, "dd.MM.yyyy")
        ' Needs a bank registration number of at least 9 characters; the character at index 4 is
        ' skipped, so the two boxes get characters 0–3 and 5–8.
        tbRegN1.Text = Common.gBankRegNumber.Substring(0, 4)
        tbRegN2.Text = Common.gBankRegNumber.Substring(5, 4)

        cmbKodContract.Items.Clear()
        ' A nonzero result from any lookup read here or at LIBORRead ends Load early, so the
        ' title, Save and access settings below keep their designer defaults.
        If VK.Vid_KontrRead(cmbKodContract, 2) <> 0 Then Return

        cmbKodContract.SelectedIndex = 0
        cmbKodContract.Focus()

        cmbVID_USLUG.Items.Clear()
        If VK.Read_VID_USLUG_DS(cmbVID_USLUG, DS_VID_USLUG, "") = 0 Then
            cmbVID_USLUG.SelectedIndex = -1
        End If

        cmbF2_R61_G2.Items.Clear()
        If VK.LIBORRead(cmbF2_R61_G2, "") = 0 Then
            cmbF2_R61_G2.SelectedIndex = -1
        Else
            Return
        End If

        FillTabPodpisi()

        cmbO_CLOSE.Items.Clear()
        cmbO_CLOSE.Items.Add("3.18.1")
        cmbO_CLOSE.Items.Add("3.18.2")
        cmbO_CLOSE.Items.Add("3.18.3")
        ' Starts with no closing reason chosen; pO_CLOSE later records the value that was loaded.
        cmbO_CLOSE.Text = ""
        ' Each entry's text opens with the code of the matching combo item, in the same order.
        ReDim ArrayOsnClosePS(3)
        ArrayOsnClosePS(0) = "3.18.1 - в связи с переводом контракта (договора) на обслуживанием в другой банк"
        ArrayOsnClosePS(1) = "3.18.2 - в связи с исполнением сторонами всех обязательств по контракту (договору)"
        ArrayOsnClosePS(2) = "3.18.3 - по истечении 180 календарных дней, с завершения исполнения обязательств по контракту (договору)"

        '     ********************* Если открываем существующий режим на редактирование ********************************

        If _userOperation = Action.Add Then
            FillTabResidentRekvizit()

            ' Zero identifiers mark a record that has not been saved yet.
            _ps_id = 0
            _dog_id = 0
            _dog_npp = 0

            If ABN_FLAG_ADD_PS Then
                FillFields_ABN()
            End If

        Else
            ' Set for every existing record; the title, Save and button-visibility checks below
            ' read it after FillFields, so the value FillFields leaves decides between editing and
            ' viewing.
            PrReadOnly = True
            cmbKODS.Items.Clear()
            tbNAMES.Text = ""

            If VK.KODSRead(cmbKODS) = 0 Then cmbKODS.SelectedIndex = -1

            cmbVALK4.Items.Clear()
            cmbNameVALK4.Items.Clear()
            ' Each of the four currency pairs fills a code combo and a parallel name combo from
            ' the same resident and passport ids, and selects the first item only when the read
            ' succeeds.
            If VK.PSVALWRead(_resident_id, _ps_id, cmbVALK4, cmbNameVALK4) = 0 Then cmbVALK4.SelectedIndex = 0

            'ДЕНЬГИ К ПОЛУЧЕНИЮ
            cmbVALK68.Items.Clear()
            cmbNameVALK68.Items.Clear()
            If VK.PSVALWRead(_resident_id, _ps_id, cmbVALK68, cmbNameVALK68) = 0 Then cmbVALK68.SelectedIndex = 0

            cmbVALK64.Items.Clear()
            cmbNameVALK64.Items.Clear()
            If VK.PSVALWRead(_resident_id, _ps_id, cmbVALK64, cmbNameVALK64) = 0 Then cmbVALK64.SelectedIndex = 0

            CmbVALK63.Items.Clear()
            cmbNameVALK63.Items.Clear()
            If VK.PSVALWRead(_resident_id, _ps_id, CmbVALK63, cmbNameVALK63) = 0 Then CmbVALK63.SelectedIndex = 0

            cmbF2_R62_G1.Enabled = True

            VK.PSVALWReadForCmb(_resident_id, _ps_id, cmbF2_R62_G1)

            cmbInPartner.Items.Clear()
            cmbInPartner_ID.Items.Clear()

            FillTabIn_PartnerRekvizit(cmbInPartner)
            cmbInPartner.SelectedIndex = -1

            FillFields()

        End If


        ' Read after FillFields, so in edit mode it keeps the loaded closing reason, and for a new
        ' record it is empty.
        pO_CLOSE = cmbO_CLOSE.Text.Trim

        Text = If(_userOperation = Action.Add,
            "Добавление Паспорта сделки (кредитный договор) по форме Инструкции 117-И",
            If(Not PrReadOnly AndAlso MDI.IsAccess(MDI.MDIForm.UK, User.Access.Edit),
                  "Редактирование Паспорта сделки (кредитный договор) по форме Инструкции 117-И",
                  "Просмотр Паспорта сделки (кредитный договор) по форме Инструкции 117-И"))

        cmbSave.Text = If(_userOperation = Action.Add, "Добавить", "Сохранить")
        ' Save is enabled for Add with add rights, or for Edit with edit rights when the record is
        ' not read-only.
        cmbSave.Enabled = (_userOperation = Action.Add AndAlso MDI.IsAccess(MDI.MDIForm.UK, User.Access.Add)) _
                          Or
                          (_userOperation = Action.Edit AndAlso MDI.IsAccess(MDI.MDIForm.UK, User.Access.Edit) AndAlso Not PrReadOnly)

        BtnAutor.Text = If(D_AUTHORISE.Length > 0, "Отменить авторизацию", "Авторизовать")
        ' Authorisation needs edit mode, edit rights and a non-empty D_LOAD; the caption switches
        ' to cancelling when D_AUTHORISE is already set.
        BtnAutor.Enabled = _userOperation = Action.Edit AndAlso MDI.IsAccess(MDI.MDIForm.UK, User.Access.Edit) _
                           AndAlso D_LOAD.Length > 0

        ' A new record has no saved id yet, so the sections that depend on it stay disabled until
        ' it is saved.
        If _userOperation = Action.Add Then
            'таб страниц Разрешения
            btnTransh.Enabled = False
            TabRazreshenia.Enabled = False
            TabGrafPayment.Enabled = False
            TabGRAF_VOZVRAT.Enabled = False
            TabZAIM.Enabled = False
            PnlZadol.Enabled = False

            cmbF2_R62_G1.Enabled = False
            btnKontrakt.Enabled = False

            BtnPS_MOD.Enabled = False
        Else
            BtnPS_MOD.Enabled = True

            If PrReadOnly Or Not MDI.IsAccess(MDI.MDIForm.UK, User.Access.Edit) Then
                cmbSave.Visible = False
                BtnAutor.Visible = False
                btnAdd.Visible = False
                btnEdit.Visible = False
                btnDel.Visible = False
                btnAddZadol.Visible = False
                btnEditZadol.Visible = False
                btnDelZadol.Visible = False

                btnAdd63.Visible = False
                btnEdit63.Visible = False
                btnDel63.Visible = False

                btnAdd64.Visible = False
                btnEdit64.Visible = False
                btnDel64.Visible = False

                btnAdd68.Visible = False
                btnEdit68.Visible = False
                btnDel68.Visible = False

                BtnRekvFromSprav.Visible = False

                btnAddDogovor.Visible = False
                btnEditDogovor.Visible = False
                BtnClrDogovor.Visible = False
                btnFindDogovor.Visible = False

            End If

        End If

        Common.SetLabelsBold(Me)

    End Sub

    Private Sub FillFields()
        ' Passport data is read first, and the contract snapshot is taken right after Read_DOGOVOR
        ' so it holds the values just loaded, before the remaining sections are read.
        Read_PS()

        Read_DOGOVOR(False)
        SaveValueFieldsDogovor()

        Load_Razresh()

        Read_UpolnomB()
        Read_UpolnomR()

        Load_GRAF_PLAT()

        Load_GRAF_VOZVR()

        Load_ZAIM()

        Load_ZADOL()
    End Sub


End Class
