' What the job tests of groups 5-10 (documents registers) share: rows seeded the way the program's edit forms
' save them, rows read back the way the program reads them, the main window with a current client, and the
' user's answers to the program's message boxes.
Imports System.Data.SqlClient
Imports System.Reflection

Public Class DocumentJobs
    Implements IDisposable

    Private ReadOnly db As DatabaseFixture
    Public ReadOnly ResidentID As Integer
    ''' <summary>The texts of the message boxes the program showed, in order.</summary>
    Public ReadOnly Messages As New List(Of String)

    ''' <summary>A new client (or the one given, resident), with an account, made current in a new main window.</summary>
    Public Sub New(db As DatabaseFixture, Optional resident As Integer = 0)
        Me.db = db
        ResidentID = If(resident <> 0, resident, Insert("RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", "ООО «Документы»"))
        Insert("SCHET_INSERT", "@SCHET_ID", "@RESIDENT_ID", ResidentID, "@N_SCHET", "40702840000000000001")
        FFrmMain = New FrmMainNew()
        FFrmMain.FFrmDebug = New FrmDebug()
        FrmMDI_RESIDENTS.RefreshResidents(BCCAS.Data.RowSelect.Down, ResidentID)
        MDI.SelectDocument(MDI.MDIForm.Residents)
        Assert.Equal(ResidentID, MDI.CurrentID.RESIDENT_ID)
    End Sub

    ''' <summary>A row saved as the program's edit forms save it; the key comes back in the OUTPUT parameter.</summary>
    Public Function Insert(procedure As String, key As String, ParamArray values As Object()) As Integer
        Using con As New SqlConnection(db.ConnectionString())
            con.Open()
            Dim cmd As New SqlCommand(procedure, con) With {.CommandType = CommandType.StoredProcedure}
            cmd.Parameters.AddWithValue("@BANK_ID", 1)
            For i As Integer = 0 To values.Length - 1 Step 2
                cmd.Parameters.AddWithValue(CStr(values(i)), values(i + 1))
            Next
            cmd.Parameters.Add(key, SqlDbType.Int).Direction = ParameterDirection.Output
            cmd.ExecuteNonQuery()
            Return CInt(cmd.Parameters(key).Value)
        End Using
    End Function

    ''' <summary>A counterparty of the client, as its card (FrmIn_PartnerD) saves it.</summary>
    Public Function AddPartner(Optional name As String = "Lieferant GmbH") As Integer
        Return Insert("IN_PART_INSERT", "@PARTNER_ID", "@RESIDENT_ID", ResidentID, "@NAMEP", name, "@KODS", "276", "@TYPE", "1")
    End Function

    ''' <summary>
    ''' A contract (credit: a credit agreement) of 1000 USD from 10.01.2024 to 31.12.2025 with the client's first
    ''' counterparty, entered in its card from the contract list's «Добавить»; returns its DOG_ID.
    ''' </summary>
    Public Function AddContract(nKontr As String, Optional credit As Boolean = False) As Integer
        If Rows("IN_PART_SELECT", "@RESIDENT_ID", ResidentID).Rows.Count = 0 Then AddPartner()
        Dim frm = Open(Of FrmMDI_DOGOVOR)(MDI.MDIForm.Dogovor)
        Dim enter = Sub(partners As ComboBox, number As TextBox, dated As TextBox, currency As ComboBox, sum As TextBox, ends As TextBox)
                        partners.SelectedIndex = 0
                        number.Text = nKontr
                        dated.Text = "10.01.2024"
                        currency.SelectedIndex = currency.FindStringExact("840")
                        sum.Text = "1000"
                        ends.Text = "31.12.2025"
                    End Sub
        Using answers As New ModalAnswers()
            answers.Answer(Of FrmDOGOVOR_Contract)(Sub(d)
                                                       enter(d.cmbListInPartner, d.tbN_KONTR, d.tbD_KONTR, d.cmbKVALK, d.tbSUMK, d.tbD_END)
                                                       d.btnSave.PerformClick()
                                                   End Sub)
            answers.Answer(Of FrmDOGOVOR_Credit)(Sub(d)
                                                     enter(d.cmbListInPartner, d.tbN_KONTR, d.tbD_KONTR, d.cmbKVALK, d.tbSUMK, d.tbD_END)
                                                     d.cmbF2_R3_G10.SelectedIndex = 0
                                                     d.btnSave.PerformClick()
                                                 End Sub)
            frm.Add(Not credit)
            Assert.True(answers.Texts.Count = 1 AndAlso answers.Texts(0).Contains("добавлен"), String.Join(" | ", answers.Texts))
        End Using
        Return CInt(Rows("DOGOVOR_SELECT_LAST_NPP", "@RESIDENT_ID", ResidentID).Rows.Cast(Of DataRow).Single(Function(r) CStr(r("N_KONTR")) = nKontr)("DOG_ID"))
    End Function

    ''' <summary>
    ''' A UK of the 181-И form registered on a new contract (credit: a credit agreement) in its card from the UK list's
    ''' «Добавить»: the client a legal entity (as its card saves it), the kind, the client's sign, the way and date the
    ''' documents came and the contract chosen; returns its PS_ID.
    ''' </summary>
    Public Function RegisterUK(Optional credit As Boolean = False) As Integer
        Rows("RESIDENTS_UPDATE", "@RESIDENT_ID", ResidentID, "@TYPE", "U", "@DGR", New Date(2010, 1, 15), "@OGRN", "1027700000001", "@INN", "7700000001", "@KPP", "770001001")
        AddContract(If(credit, "КД-", "К-") & (Rows("DOGOVOR_SELECT_LAST_NPP", "@RESIDENT_ID", ResidentID).Rows.Count + 1), credit)
        Dim frm = Open(Of FrmMDI_UK)(MDI.MDIForm.UK)
        Dim fill = Sub(card As Form)
                       Jobs06_UkMoreTests.OnCard(card, Sub()
                                                           Jobs06_UkMoreTests.Pick(card, "cmbContractCode", If(credit, "5", "1"))
                                                           Jobs06_UkMoreTests.Pick(card, "cmbPR_RES", "1")
                                                           Jobs06_UkMoreTests.Pick(card, "cmbTYPE_DOC_PRED", "2")
                                                           Jobs06_UkMoreTests.Field(card, "tbDATE_DOC_PRED").Text = Common.gBaseDate.ToString("dd.MM.yyyy")
                                                           Jobs06_UkMoreTests.WhenOpen(Of FrmDogovorSelection)(Sub(f) Handler(f, "btnSelect_Click", f, EventArgs.Empty))
                                                           Handler(card, "btnDogovorSelect_Click", card, EventArgs.Empty)
                                                           Handler(card, "btnSave_Click", card, EventArgs.Empty)
                                                       End Sub)
                   End Sub
        If credit Then Driving(Of FrmUK_Credit)(Sub() frm.Add(False), fill, DialogResult.Yes) Else Driving(Of FrmUK_Contract)(Sub() frm.Add(True), fill, DialogResult.Yes)
        Assert.True(Messages.Last().StartsWith("Информация о постановке на учёт"), String.Join(" | ", Messages))
        Messages.Clear()
        Return Rows("UK_SELECT", "@RESIDENT_ID", ResidentID).Rows.Cast(Of DataRow).Max(Function(r) CInt(r("PS_ID")))
    End Function

    ''' <summary>
    ''' A currency operation (181-И, code 10100, credited, in USD, notice and contract К-7) entered as a new certificate
    ''' in its card from the operation list's «Добавить» (under the UK numbered nPS if given), dated dSpr; returns its VO_ID.
    ''' </summary>
    Public Function AddOperation(nUved As String, sum As String, Optional nPS As String = Nothing, Optional dSpr As String = "01.04.2024") As Integer
        Dim frm = Open(Of FrmMDI_VO)(MDI.MDIForm.VO)
        Using answers = New ModalAnswers() With {.Yes = True}
            answers.Answer(Of FrmSPR_VAL_OPRD_181I)(
                Sub(d)
                    d.tbD_PRED.Text = "02.04.2024"
                    d.cmbDIRECTION.SelectedIndex = d.cmbDIRECTION.FindString("1")
                    d.tbN_UVED.Text = nUved
                    d.tbD_UVED.Text = "01.04.2024"
                    d.tbD_SPR.Text = dSpr
                    If nPS IsNot Nothing Then d.cmbPS.SelectedIndex = d.cmbPS.FindString(nPS.Trim())
                    d.cmbKODOP.SelectedIndex = d.cmbKODOP.FindStringExact("10100")
                    d.cmbVALP.Text = "840"
                    d.tbSUMP.Text = sum
                    If nPS Is Nothing Then d.cmbVALK.Text = "840" ' under a UK the card proposes the UK's currency and contract
                    d.tbSUMK.Text = sum
                    If nPS Is Nothing Then d.tbN_DOG.Text = "К-7" : d.tbD_DOG.Text = "10.01.2024"
                    d.cmbPR_PRED_DOC.SelectedIndex = 4
                    d.cmdAdd.PerformClick()
                End Sub)
            frm.Add("2")
            Assert.True(answers.Texts.Count = 1 AndAlso answers.Texts(0).Contains("Справка добавлена."), String.Join(" | ", answers.Texts))
        End Using
        Return Rows("SPR_VAL_OPR_SELECT_VO", "@RESIDENT_ID", ResidentID).Rows.Cast(Of DataRow).Max(Function(r) CInt(r("VO_ID")))
    End Function

    ''' <summary>
    ''' A confirming document (181-И, code kodd, from Germany, of the given currencies and sums) of the UK entered as a new
    ''' certificate in its card from the certificate list's «Добавить» (notCalc: not counted in the totals), or with spr into
    ''' the UK's certificate of that number, chosen in the list, by «Добавить ПД»; returns its PD_ID.
    ''' </summary>
    Public Function AddDocument(ps As Integer, nDoc As String, sum As String, Optional valk As String = "840", Optional sumk As String = Nothing, Optional notCalc As Boolean = False, Optional kodd As String = "02_3", Optional spr As Integer = 0) As Integer
        Dim frm = Open(Of FrmMDI_SPD)(MDI.MDIForm.SPD)
        Using answers = New ModalAnswers() With {.Yes = True}
            answers.Answer(Of FrmSPR_CONFIRMD_181I)(
                Sub(d)
                    d.cmbUK.SelectedValue = ps
                    d.tbD_PRED.Text = "02.05.2024"
                    d.tbD_DOC.Text = "01.05.2024"
                    d.tbN_GTD.Text = nDoc
                    d.cmbKODD.SelectedIndex = d.cmbKODD.FindString(kodd)
                    d.cmbPRIZ_POST.SelectedIndex = 0
                    d.cmbKODS.SelectedIndex = d.cmbKODS.FindString("276")
                    d.cmbVALP.Text = "840"
                    d.tbSUMP.Text = sum
                    d.cmbVALK.Text = valk
                    d.tbSUMK.Text = If(sumk, sum)
                    d.chkPR_NOT_CALC.Checked = notCalc
                    d.cmdAdd.PerformClick()
                End Sub)
            If spr = 0 Then
                frm.Add("2")
            Else
                frm.GridSPD.CurrentCell = frm.GridSPD.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("PS_ID").Value) = ps AndAlso CInt(r.Cells("SPR_ID").Value) = spr).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
                frm.AddPD()
            End If
            Assert.True(answers.Texts.Count >= 1 AndAlso answers.Texts(0).Contains(If(spr = 0, "Справка добавлена.", "Подтверждающий документ добавлен.")), String.Join(" | ", answers.Texts))
        End Using
        frm.Dispose() ' the list window closed, as the user leaves it
        Return Rows("SPR_CONFIRM_SELECT_PD_181I", "@RESIDENT_ID", ResidentID).Rows.Cast(Of DataRow).Max(Function(r) CInt(r("PD_ID")))
    End Function

    ''' <summary>
    ''' A payment (181-И, country 840, under the UK numbered nPS if given) entered in the payment card from the payment list's «Добавить»;
    ''' returns its OPL_ID.
    ''' </summary>
    Public Function AddPayment(sum As String, Optional direction As String = "1", Optional kodop As String = "10100", Optional valp As String = "840",
                               Optional valk As String = "840", Optional sumk As String = Nothing, Optional dRefer As String = "04.03.2024", Optional nPS As String = Nothing) As Integer
        EnterPayment(Open(Of FrmMDI_OPLATA)(MDI.MDIForm.Oplata), sum, direction, kodop, valp, valk, sumk, dRefer, nPS)
        Return Rows("OPLATA_SELECT_181", "@RESIDENT_ID", ResidentID).Rows.Cast(Of DataRow).Max(Function(r) CInt(r("OPL_ID")))
    End Function

    ''' <summary>The payment's fields typed in the card the open payment list's «Добавить» opens, and «Добавить» pressed.</summary>
    Public Shared Sub EnterPayment(frm As FrmMDI_OPLATA, sum As String, Optional direction As String = "1", Optional kodop As String = "10100", Optional valp As String = "840",
                                   Optional valk As String = "840", Optional sumk As String = Nothing, Optional dRefer As String = "04.03.2024", Optional nPS As String = Nothing)
        Dim find = Function(f As Form, name As String) f.Controls.Find(name, True).Single()
        Dim pick = Sub(f As Form, name As String, text As String)
                       Dim c = DirectCast(find(f, name), ComboBox)
                       c.SelectedIndex = c.FindString(text)
                   End Sub
        Using answers = New ModalAnswers With {.Yes = True}
            answers.Answer(Of FrmOplataD)(
                Sub(f)
                    If nPS IsNot Nothing Then pick(f, "cmbPS", nPS)
                    pick(f, "cmbDIRECTION", direction)
                    find(f, "cmbKODOP").Text = kodop
                    pick(f, "cmbVALP", valp)
                    find(f, "tbSUMP").Text = sum
                    pick(f, "cmbVALK", valk)
                    find(f, "tbSUMK").Text = If(sumk, sum)
                    pick(f, "cmbKODS", "840")
                    pick(f, "cmbPR_PRED_DOC", "4")
                    find(f, "tbD_REFER").Text = dRefer
                    Run(f, "BtnAdd_Click")
                End Sub)
            frm.Add()
            Assert.True(answers.Texts.Any(Function(t) t.Contains("Платёж добавлен в базу данных.")), String.Join(" | ", answers.Texts))
        End Using
    End Sub

    ''' <summary>The rows a procedure answers, read as the program reads them.</summary>
    Public Function Rows(procedure As String, ParamArray values As Object()) As DataTable
        Using con As New SqlConnection(db.ConnectionString())
            con.Open()
            Dim cmd As New SqlCommand(procedure, con) With {.CommandType = CommandType.StoredProcedure}
            cmd.Parameters.AddWithValue("@BANK_ID", 1)
            For i As Integer = 0 To values.Length - 1 Step 2
                cmd.Parameters.AddWithValue(CStr(values(i)), values(i + 1))
            Next
            Dim t As New DataTable
            Using r = cmd.ExecuteReader()
                t.Load(r)
            End Using
            Return t
        End Using
    End Function

    ''' <summary>
    ''' The list window of a register, opened as the menu opens it, on the rows seeded since the client was chosen
    ''' (the main window's lists are reread as after an edit). The test's main window is never shown, so the
    ''' window's load is raised as showing it would.
    ''' </summary>
    Public Function Open(Of T As Form)(form As MDI.MDIForm) As T
        MDI.EditDocument(form)
        FFrmMain.OpenMDIForm(form)
        Dim frm = DirectCast(FFrmMain.GetMDIForm(form), T)
        GetType(Form).GetMethod("OnLoad", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {EventArgs.Empty})
        MDI.EditDocument(form)
        Return frm
    End Function

    ''' <summary>
    ''' Runs a step of the program; each message box it shows is answered with the given button (the first
    ''' answer for the first box, the last one for any later box) and its text kept in Messages.
    ''' </summary>
    Public Sub Answering(work As System.Action, ParamArray answers As DialogResult())
        Driving(Of Form)(work, Nothing, answers)
    End Sub

    ''' <summary>As Answering; the dialog of type T the step opens is handed once to drive (the user's input).</summary>
    Public Sub Driving(Of T As Form)(work As System.Action, drive As System.Action(Of T), ParamArray answers As DialogResult())
        Dim n = 0
        Dim driven = False
        Using closer As New Timer With {.Interval = 200}
            AddHandler closer.Tick,
                Sub()
                    For Each f In Application.OpenForms.Cast(Of Form).ToList()
                        If drive IsNot Nothing AndAlso Not driven AndAlso TypeOf f Is T AndAlso f.Visible Then
                            driven = True
                            drive(DirectCast(f, T))
                        ElseIf f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                            Dim textField = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                            Messages.Add(If(textField IsNot Nothing, CStr(textField.GetValue(f)), f.Text))
                            Dim answer = If(answers.Length = 0, DialogResult.OK, answers(Math.Min(n, answers.Length - 1)))
                            n += 1
                            f.DialogResult = answer
                        End If
                    Next
                End Sub
            closer.Start()
            work()
        End Using
    End Sub

    ''' <summary>Calls a private handler of a form as its control's event would.</summary>
    Public Shared Sub Handler(target As Object, name As String, ParamArray args As Object())
        target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(target, args)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        FFrmMain.Dispose()
        FFrmMain = Nothing
    End Sub

End Class
