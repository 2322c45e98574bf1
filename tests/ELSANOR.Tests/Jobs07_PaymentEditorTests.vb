' Group 7: the payment editor FrmOplataD as the payments list opens it (Add, Edit, Dublicate), its own handlers,
' and the list's advanced filter FrmMDI_OPLATA_FILTER.
Imports System.Reflection

<Collection("Database")>
Public Class Jobs07_PaymentEditorTests
    ''' <summary>
    ''' The database fixture shared by the "Database" collection, given to every test through the
    ''' constructor.
    ''' </summary>
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    Private Shared Function Control(Of T As Windows.Forms.Control)(frm As Form, name As String) As T
        ' Find with True searches every nested container, so controls on tab pages and panels are
        ' found too. Single throws when the name is missing or repeated, and DirectCast throws
        ' when the control is of another type.
        Return DirectCast(frm.Controls.Find(name, True).Single(), T)
    End Function

    Private Shared Sub Pick(frm As Form, combo As String, text As String)
        Dim c = Control(Of ComboBox)(frm, combo)
        ' FindString matches the first item whose text begins with the given text, so "1" picks
        ' the first item starting with "1". When nothing matches it returns -1, which leaves the
        ' combo with no selection.
        c.SelectedIndex = c.FindString(text)
    End Sub

    ''' <summary>Raises a control's event (OnLostFocus, OnValidated, ...) as Windows Forms does, to the handlers joined to it.</summary>
    Private Shared Sub Raise(c As Windows.Forms.Control, onEvent As String, Optional e As EventArgs = Nothing)
        ' The protected On… method is looked up on Control itself, so only methods declared there
        ' are found; an unknown name gives Nothing and Invoke then throws. The same event object
        ' is passed through, so flags such as Handled set by the form's handlers can be read
        ' afterwards. When e is Nothing, EventArgs.Empty is passed instead.
        GetType(Windows.Forms.Control).GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>Brings the tab page holding the control to the front, as the user does before using it.</summary>
    Private Shared Sub ShowTab(c As Windows.Forms.Control)
        ' Walks up through every ancestor, not just the nearest one, so a control inside nested
        ' tab pages has each enclosing page selected in its TabControl. A TabPage whose parent is
        ' not a TabControl makes the DirectCast throw.
        Dim p = c.Parent
        While p IsNot Nothing
            If TypeOf p Is TabPage Then DirectCast(p.Parent, TabControl).SelectedTab = DirectCast(p, TabPage)
            p = p.Parent
        End While
    End Sub

    ''' <summary>A payment of the client entered in the payment card.</summary>
    Private Shared Function Payment(jobs As DocumentJobs, npp As Integer, sum As Decimal, Optional direction As String = "1", Optional kodop As String = "10100") As Integer
        ' The sum reaches AddPayment as text, so 100D is passed as "100". The direction and
        ' operation code default to "1" and "10100".
        Return jobs.AddPayment(sum.ToString(), direction, kodop)
    End Function

    <Fact>
    Public Sub AddPayment_TheEditorSavesThePaymentTheListShows() ' 7.2
        Using jobs As New DocumentJobs(db)
            Dim frm = jobs.Open(Of FrmMDI_OPLATA)(MDI.MDIForm.Oplata)
            Dim shown As String = Nothing
            ' The step registered with Answer runs while FrmOplataD is shown modally, and the
            ' message texts are collected in Texts. Yes = True answers the questions asked along
            ' the way.
            Using answers = New ModalAnswers With {.Yes = True}
                answers.Answer(Of FrmOplataD)(
                    Sub(f)
                        ' The caption is copied out of the step so that it can be checked after
                        ' the editor has closed.
                        shown = f.Text
                        Pick(f, "cmbDIRECTION", "1")
                        Control(Of ComboBox)(f, "cmbKODOP").Text = "10100"
                        Pick(f, "cmbVALP", "840")
                        Control(Of TextBox)(f, "tbSUMP").Text = "150"
                        Pick(f, "cmbVALK", "840")
                        Control(Of TextBox)(f, "tbSUMK").Text = "150"
                        Pick(f, "cmbKODS", "840")
                        Pick(f, "cmbPR_PRED_DOC", "4")
                        Control(Of Windows.Forms.Control)(f, "tbD_REFER").Text = "04.03.2024"
                        ' The save handler is called while the editor is still open, and the
                        ' editor's messages go into answers.Texts.
                        Run(f, "BtnAdd_Click")
                    End Sub)
                frm.Add()
                ' The collected texts are joined into the failure message, so a wrong count shows
                ' what the editor said.
                Assert.True(answers.Texts.Count = 1, String.Join(" | ", answers.Texts))
                Assert.Contains("Платёж добавлен в базу данных.", answers.Texts(0))
            End Using

            Assert.Equal("Добавление платежа", shown)
            ' Single requires exactly one payment for the client: the payment just added, numbered
            ' 1.
            Dim row = jobs.Rows("OPLATA_SELECT_181", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).Single()
            Assert.Equal("10100", CStr(row("KODOP")))
            Assert.Equal("1", CStr(row("DIRECTION")))
            Assert.Equal(150D, CDec(row("SUMP")))
            Assert.Equal(1, CInt(row("NPP")))
            ' The payments list must show that one OPL_ID and nothing else.
            Assert.Equal({CInt(row("OPL_ID"))}, Jobs07_PaymentsTests.Listed(frm))
        End Using
    End Sub

    ' 7.2 under a UK: the card reads the UK's contract (its counterparty, terms, services) and saves the payment with it;
    ' the list shows the UK's number, and the card opened on the payment shows the UK and the contract's kind.
    <Fact>
    Public Sub AddPaymentUnderAUK_IsSavedWithTheUK()
        Using jobs As New DocumentJobs(db)
            ' RegisterUK returns the PS_ID, and the contract number is read back from UK_SELECT so
            ' that the payment can name it.
            Dim ps = jobs.RegisterUK()
            Dim nPS = CStr(jobs.Rows("UK_SELECT", "@PS_ID", ps).Rows(0)("N_PS"))
            Dim opl = jobs.AddPayment("100", nPS:=nPS)
            ' A payment added under the number must be stored with that contract's PS_ID.
            Assert.Equal(ps, CInt(jobs.Rows("OPLATA_SEL_BY_ID", "@OPL_ID", opl).Rows(0)("PS_ID")))
            Dim list = jobs.Open(Of FrmMDI_OPLATA)(MDI.MDIForm.Oplata)
            ' Both sides are trimmed, because the cell and the stored number may carry padding.
            Assert.Equal(nPS.Trim(), list.Table.Rows(0).Cells("N_PS").Value.ToString().Trim())
            Dim shown As String = Nothing
            ' With edit:=True the editor is opened on the payment by Edit. The step records the
            ' contract chosen in cmbPS and the contract kind in tbVID_KONTR, separated by one
            ' space.
            Dim texts = InEditor(list, Sub(f) shown = Control(Of ComboBox)(f, "cmbPS").Text.Trim() & " " & Control(Of TextBox)(f, "tbVID_KONTR").Text, edit:=True)
            Assert.Empty(texts)
            ' The expected kind is the trimmed NAMEVID of the VID_KONTR_SELECT row whose KOD is
            ' "1".
            Assert.Equal(nPS.Trim() & " " & CStr(jobs.Rows("VID_KONTR_SELECT").Rows.Cast(Of DataRow).First(Function(r) CStr(r("KOD")) = "1")("NAMEVID")).Trim(), shown)
        End Using
    End Sub

    ' 7.2: the editor's checks: equal currencies with different sums are refused and nothing is saved.
    <Fact>
    Public Sub AddPayment_DifferentSumsInOneCurrencyAreRefused()
        Using jobs As New DocumentJobs(db)
            Dim list = jobs.Open(Of FrmMDI_OPLATA)(MDI.MDIForm.Oplata)
            ' Both currencies are 840 but the sums are 150 and 140, so saving must be refused.
            Dim texts = InEditor(list,
                Sub(f)
                    Pick(f, "cmbDIRECTION", "1")
                    Control(Of ComboBox)(f, "cmbKODOP").Text = "10100"
                    Pick(f, "cmbVALP", "840")
                    Control(Of TextBox)(f, "tbSUMP").Text = "150"
                    Pick(f, "cmbVALK", "840")
                    Control(Of TextBox)(f, "tbSUMK").Text = "140"
                    Control(Of Windows.Forms.Control)(f, "tbD_REFER").Text = "04.03.2024"
                    Run(f, "BtnAdd_Click")
                End Sub)
            Assert.Equal(1, texts.Count)
            Assert.Contains("Разные значения суммы платежа в валюте цены контракта и в валюте платежа при одинаковых валютах.", texts(0))
            ' After the refusal no payment row exists for the client.
            Assert.Equal(0, jobs.Rows("OPLATA_SELECT_181", "@RESIDENT_ID", jobs.ResidentID).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub EditPayment_TheEditorSavesTheChangedSum() ' 7.2
        Using jobs As New DocumentJobs(db)
            ' Creates the payment to edit: 100 in direction "1" with code "10100".
            Dim opl = Payment(jobs, 1, 100D)
            Dim frm = jobs.Open(Of FrmMDI_OPLATA)(MDI.MDIForm.Oplata)
            Dim shown As String = Nothing, kodop As String = Nothing
            Using answers = New ModalAnswers With {.Yes = True}
                answers.Answer(Of FrmOplataD)(
                    Sub(f)
                        shown = f.Text
                        ' The code is read as the editor loaded it, before anything is changed.
                        kodop = Control(Of ComboBox)(f, "cmbKODOP").Text
                        Control(Of TextBox)(f, "tbSUMP").Text = "250"
                        ' Both sums are changed together, because a differing pair in one currency
                        ' is refused, as the previous test shows.
                        Control(Of TextBox)(f, "tbSUMK").Text = "250"
                        Run(f, "BtnAdd_Click")
                    End Sub)
                frm.Edit()
                Assert.True(answers.Texts.Count = 1, String.Join(" | ", answers.Texts))
                Assert.Contains("Изменения внесены в базу данных.", answers.Texts(0))
            End Using

            Assert.Equal("Редактирование платежа", shown)
            Assert.Equal("10100", kodop)
            Dim row = jobs.Rows("OPLATA_SEL_BY_ID", "@OPL_ID", opl).Rows(0)
            Assert.Equal(250D, CDec(row("SUMP")))
            Assert.Equal(250D, CDec(row("SUMK")))
        End Using
    End Sub

    <Fact>
    Public Sub DuplicatePayment_TheEditorOpensFilledAndAddsACopyUnderTheNextNumber() ' 7.4
        Using jobs As New DocumentJobs(db)
            Dim opl = Payment(jobs, 1, 100D)
            Dim frm = jobs.Open(Of FrmMDI_OPLATA)(MDI.MDIForm.Oplata)
            Dim npp As String = Nothing
            Using answers = New ModalAnswers With {.Yes = True}
                answers.Answer(Of FrmOplataD)(
                    Sub(f)
                        ' The number is read before saving: the copy of payment 1 must be offered
                        ' as number 2.
                        npp = Control(Of TextBox)(f, "tbNPP").Text
                        Run(f, "BtnAdd_Click")
                    End Sub)
                frm.Dublicate()
                Assert.True(answers.Texts.Count = 1, String.Join(" | ", answers.Texts))
                Assert.Contains("Платёж добавлен в базу данных.", answers.Texts(0))
            End Using

            Assert.Equal("2", npp)
            ' The copy is the client's one row whose OPL_ID differs from the original; Single
            ' requires exactly one such row.
            Dim copy = jobs.Rows("OPLATA_SELECT_181", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).Single(Function(r) CInt(r("OPL_ID")) <> opl)
            Assert.Equal("10100", CStr(copy("KODOP")))
            Assert.Equal(100D, CDec(copy("SUMP")))
            Assert.Equal("840", CStr(copy("VALK")))
        End Using
    End Sub

    ''' <summary>The editor opened by the list's Add (or Edit on the payment given), handed to a step while it is shown.</summary>
    Private Shared Function InEditor(list As FrmMDI_OPLATA, stepOn As Action(Of FrmOplataD), Optional edit As Boolean = False) As List(Of String)
        ' Answer returns the ModalAnswers object itself, so the Using block disposes the object
        ' that holds the step. Yes is not set here, unlike in the tests that confirm a save.
        Using answers = New ModalAnswers().Answer(Of FrmOplataD)(stepOn)
            If edit Then list.Edit() Else list.Add()
            Return answers.Texts
        End Using
    End Function

    Private Shared Function Member(target As Object, name As String) As Object
        Dim p = target.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
        ' Looks for a property first and then a field, public or not. When neither exists,
        ' GetField gives Nothing and GetValue throws. This is how designer members such as
        ' ToolTipKODOP and menuFilterAdvanced are reached.
        Return If(p IsNot Nothing, p.GetValue(target), target.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(target))
    End Function

    ' 7.2: the operation code's name is looked up when the code field is left (an unknown code clears it), typing
    ' a code drops the hint of the one chosen before; leaving the contract currency equal to the payment's copies
    ' the sum; Enter in the detailing combo moves on.
    <Fact>
    Public Sub EditorFields_OperationNameAndContractSumFollowTheCodes()
        Using jobs As New DocumentJobs(db)
            Dim list = jobs.Open(Of FrmMDI_OPLATA)(MDI.MDIForm.Oplata)
            Dim texts = InEditor(list,
                Sub(f)
                    Dim kodop = Control(Of ComboBox)(f, "cmbKODOP"), name = Control(Of TextBox)(f, "tbKODOP")
                    Dim hint = DirectCast(Member(f, "ToolTipKODOP"), ToolTip)
                    ' Choosing 10100 from the list sets the hint. Typing "111" must clear it, and
                    ' leaving the field with that unknown code empties the name. Typing 11100 and
                    ' leaving the field fills in its name.
                    kodop.SelectedIndex = kodop.FindStringExact("10100")
                    Assert.Equal("Авансовый платеж за вывозимые товары", hint.GetToolTip(kodop))
                    kodop.Text = "111"
                    Assert.Equal("", hint.GetToolTip(kodop))
                    Raise(kodop, "OnLostFocus")
                    Assert.Equal("", name.Text)
                    kodop.Text = "11100"
                    Raise(kodop, "OnLostFocus")
                    Assert.Equal("Расчеты за ввозимые товары", name.Text)

                    Pick(f, "cmbVALP", "840")
                    Dim sump = Control(Of TextBox)(f, "tbSUMP")
                    sump.Text = "1500"
                    Dim valk = Control(Of ComboBox)(f, "cmbVALK"), sumk = Control(Of TextBox)(f, "tbSUMK")
                    ' With the payment in 840, choosing 978 and leaving the field leaves the
                    ' contract sum empty. Switching back to 840 and leaving copies 1500 into the
                    ' contract sum.
                    valk.SelectedIndex = valk.FindStringExact("978")
                    Raise(valk, "OnLostFocus")
                    Assert.Equal("", sumk.Text)
                    valk.SelectedIndex = valk.FindStringExact("840")
                    Raise(valk, "OnLostFocus")
                    Assert.Equal(sump.Text, sumk.Text)
                    Assert.Equal(1500D, CDec(sumk.Text))

                    Dim type = Control(Of ComboBox)(f, "cmbTYPE")
                    ' Enter is sent as both KeyDown and KeyPress, and the detailing combo's
                    ' handlers must mark each of them Handled.
                    Dim down As New KeyEventArgs(Keys.Enter), press As New KeyPressEventArgs(ControlChars.Cr)
                    Raise(type, "OnKeyDown", down)
                    Raise(type, "OnKeyPress", press)
                    Assert.True(down.Handled)
                    Assert.True(press.Handled)
                End Sub)
            ' None of these field changes may show a message.
            Assert.Empty(texts)
        End Using
    End Sub

    ' 7.2: the settlement through the resident's accounts abroad opens the account-abroad fields and the country of
    ' the bank abroad; a country code left there is looked up in the list, an unknown one is refused.
    <Fact>
    Public Sub EditorFields_SettlementAbroadOpensTheBankCountryWhichIsChecked()
        Using jobs As New DocumentJobs(db)
            Dim list = jobs.Open(Of FrmMDI_OPLATA)(MDI.MDIForm.Oplata)
            Dim texts = InEditor(list,
                Sub(f)
                    Dim abroad = Control(Of CheckBox)(f, "chkPRIZ_OUT"), country = Control(Of ComboBox)(f, "cmbKODS_IN_BANK")
                    Dim countryName = Control(Of ComboBox)(f, "cmbKodsInBank_CountryName")
                    Assert.False(country.Enabled)
                    ' Ticking the settlement abroad enables the country of the bank, the
                    ' account-abroad combo and its «+» button.
                    abroad.Checked = True
                    Assert.True(country.Enabled)
                    Assert.True(Control(Of ComboBox)(f, "cmbZARUBEZH_SCHET").Enabled)
                    Assert.True(Control(Of Button)(f, "btnZarubezhSchet_Add").Enabled)

                    ' Validating 276 selects its name in the list of countries. Validating 999
                    ' clears that selection and shows the one refusal message checked at the end.
                    country.Text = "276"
                    Raise(country, "OnValidated")
                    Assert.Equal("ГЕРМАНИЯ", countryName.Text)
                    country.Text = "999"
                    Raise(country, "OnValidated")
                    Assert.Equal(-1, countryName.SelectedIndex)

                    ' Unticking the box disables the country and the «+» button again.
                    abroad.Checked = False
                    Assert.False(country.Enabled)
                    Assert.False(Control(Of Button)(f, "btnZarubezhSchet_Add").Enabled)
                End Sub)
            Assert.Equal(1, texts.Count)
            Assert.Contains("Код страны отсутствует в справочнике.", texts(0))
        End Using
    End Sub

    ' 7.2: «Авторизовать» in the editor of a loaded payment authorises it through the payments list and turns into
    ' «Отменить авторизацию», which cancels it.
    <Fact>
    Public Sub EditorAuthorise_SetsAndClearsThePaymentsAuthorisation()
        Using jobs As New DocumentJobs(db)
            ' A payment loaded from the client's programme (its load date set), as the loader saves it: only those are authorised.
            Dim opl = jobs.Insert("OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", jobs.ResidentID, "@NPP", 1, "@D_REFER", New Date(2024, 3, 4),
                                  "@DIRECTION", "1", "@KODOP", "10100", "@VALP", "840", "@SUMP", 100D, "@VALK", "840", "@SUMK", 100D,
                                  "@KODS", "840", "@PRIZ_138", "2", "@PR_PRED_DOC", 4, "@D_LOAD", New Date(2024, 3, 5))
            Dim list = jobs.Open(Of FrmMDI_OPLATA)(MDI.MDIForm.Oplata)
            Dim authorised As Object = Nothing
            Dim texts = InEditor(list,
                Sub(f)
                    Dim autor = Control(Of Button)(f, "BtnAutor")
                    Assert.True(autor.Enabled)
                    Assert.Equal("Авторизовать", autor.Text)
                    autor.PerformClick()
                    Assert.Equal("Отменить авторизацию", autor.Text)
                    ' The authorisation date is read between the two clicks, because the second
                    ' click clears it.
                    authorised = jobs.Rows("OPLATA_SEL_BY_ID", "@OPL_ID", opl).Rows(0)("D_AUTHORISE")
                    autor.PerformClick()
                    Assert.Equal("Авторизовать", autor.Text)
                End Sub, edit:=True)
            Assert.Empty(texts)
            ' A Date value shows that the first click set D_AUTHORISE; the row read afterwards
            ' must hold DBNull again.
            Assert.IsType(Of Date)(authorised)
            Assert.True(IsDBNull(jobs.Rows("OPLATA_SEL_BY_ID", "@OPL_ID", opl).Rows(0)("D_AUTHORISE")))
        End Using
    End Sub

    ' 7.1: «Расширенный фильтр» of the payments list: the direction chosen in FrmMDI_OPLATA_FILTER narrows the list.
    <Fact>
    Public Sub AdvancedFilter_NarrowsThePaymentsListToTheChosenDirection()
        Using jobs As New DocumentJobs(db)
            Payment(jobs, 1, 100D, "1")
            ' Two payments in different directions, so a direction filter has something to remove.
            Dim outgoing = Payment(jobs, 2, 50D, "2")
            Dim list = jobs.Open(Of FrmMDI_OPLATA)(MDI.MDIForm.Oplata)
            Assert.Equal(2, Jobs07_PaymentsTests.Listed(list).Count)
            ' Filter and pDirection are Shared, so Finally restores them even when an assertion
            ' fails; otherwise later tests would open a list that is still filtered.
            Try
                Using answers = New ModalAnswers().Answer(Of FrmMDI_OPLATA_FILTER)(
                    Sub(f)
                        Pick(f, "cmbDirection", "2")
                        Control(Of Button)(f, "btnOK").PerformClick()
                    End Sub)
                    ' Calls the context menu's handler as a click on menuFilterAdvanced would,
                    ' with the menu as the sender. This opens FrmMDI_OPLATA_FILTER, where the step
                    ' picks direction "2" and confirms with OK.
                    Run(list, "DocumentsContextMenuFilter_ItemClicked", Member(list, "DocumentsContextMenuFilter"),
                        New ToolStripItemClickedEventArgs(DirectCast(Member(list, "menuFilterAdvanced"), ToolStripItem)))
                    Assert.Empty(answers.Texts)
                End Using
                Assert.Equal(FrmMDI_OPLATA.FilterOplata.Advanced, FrmMDI_OPLATA.Filter)
                ' Only the outgoing payment of direction "2" may remain in the list.
                Assert.Equal({outgoing}, Jobs07_PaymentsTests.Listed(list))
            Finally
                FrmMDI_OPLATA.Filter = FrmMDI_OPLATA.FilterOplata.All
                FrmMDI_OPLATA_FILTER.pDirection = ""
            End Try
        End Using
    End Sub

    ' 7.3: in the card of a payment with operation code 61210 a customs declaration is added (FrmOplata_DT), its
    ' sum corrected and the declaration removed again; the table of declarations follows each step.
    <Fact>
    Public Sub PaymentDeclarations_AddCorrectAndRemoveADeclaration()
        Using jobs As New DocumentJobs(db)
            ' Operation code 61210 gives the payment card its customs declarations.
            Dim opl = Payment(jobs, 1, 100D, kodop:="61210")
            Dim list = jobs.Open(Of FrmMDI_OPLATA)(MDI.MDIForm.Oplata)
            ' Queries the database again on each call, so each read shows the state at that
            ' moment.
            Dim declarations = Function() jobs.Rows("OPLATA_DT_SELECT", "@OPL_ID", opl)
            Dim counts As New List(Of Integer)
            Dim texts As List(Of String)
            Using answers = New ModalAnswers With {.Yes = True}
                answers.Answer(Of FrmOplataD)(
                    Sub(f)
                        Dim grid = Control(Of DataGridView)(f, "gridDT")
                        ' The grid is on a tab page, which is brought forward before its buttons
                        ' are used.
                        ShowTab(grid)
                        Control(Of Button)(f, "btnDTAdd").PerformClick()
                        ' The rows are counted after the add and after the remove, so counts must
                        ' come out as {1, 0}.
                        counts.Add(grid.Rows.Count)
                        Control(Of Button)(f, "btnDTEdit").PerformClick()
                        Control(Of Button)(f, "btnDTRemove").PerformClick()
                        counts.Add(grid.Rows.Count)
                    End Sub)
                answers.Answer(Of FrmOplata_DT)(
                    Sub(d)
                        ' The same step serves both declaration windows and branches on the
                        ' caption. "Добавление" fills in a new declaration. Any other caption
                        ' checks that the number was carried over and changes G222 to 80.
                        If d.Text.StartsWith("Добавление") Then
                            Control(Of TextBox)(d, "tbND").Text = "10702010/040324/0012345"
                            Control(Of TextBox)(d, "tbG0121").Text = "40"
                            Dim valk = Control(Of ComboBox)(d, "cmbVALK")
                            valk.SelectedIndex = valk.FindStringExact("USD")
                            Control(Of TextBox)(d, "tbG222").Text = "100"
                            Control(Of TextBox)(d, "tbG28221").Text = "010"
                            Control(Of TextBox)(d, "tbG28212").Text = "00"
                        Else
                            Assert.Equal("10702010/040324/0012345", Control(Of TextBox)(d, "tbND").Text)
                            Control(Of TextBox)(d, "tbG222").Text = "80"
                        End If
                        Control(Of Button)(d, "btnSave").PerformClick()
                        ' After the correction is saved, the stored row is read while still inside
                        ' the step: G222 must be 80 and the currency USD.
                        If d.Text.StartsWith("Коррекция") Then
                            Dim row = declarations().Rows(0)
                            Assert.Equal(80D, CDec(row("G222")))
                            Assert.Equal("USD", CStr(row("G221")))
                        End If
                    End Sub)
                list.Edit()
                texts = answers.Texts
            End Using
            ' The four texts are the add notice, the correction's message, the delete question and
            ' the delete notice; texts(1) is not checked.
            Assert.True(texts.Count = 4, String.Join(" | ", texts))
            Assert.Contains("Информация ДТ добавлена.", texts(0))
            Assert.Contains("Удалить информацию о ДТ?", texts(2))
            Assert.Contains("Информация ДТ удалена.", texts(3))
            Assert.Equal({1, 0}, counts)
            Assert.Equal(0, declarations().Rows.Count)
        End Using
    End Sub

    ' 7.3: in the declaration being added two previous DT numbers are entered, the second moved up and corrected; the
    ' correction replaces the number moved, not its neighbour, and both are saved with the declaration.
    <Fact>
    Public Sub PaymentDeclarations_APreviousNumberMovedUpAndCorrected_IsTheOneChanged()
        Using jobs As New DocumentJobs(db)
            Dim opl = Payment(jobs, 1, 100D, kodop:="61210")
            Dim list = jobs.Open(Of FrmMDI_OPLATA)(MDI.MDIForm.Oplata)
            Using answers = New ModalAnswers With {.Yes = True}
                answers.Answer(Of FrmOplataD)(
                    Sub(f)
                        ShowTab(Control(Of DataGridView)(f, "gridDT"))
                        Control(Of Button)(f, "btnDTAdd").PerformClick()
                    End Sub)
                answers.Answer(Of FrmOplata_DT)(
                    Sub(d)
                        Control(Of TextBox)(d, "tbND").Text = "10702010/040324/0012345"
                        Control(Of TextBox)(d, "tbG0121").Text = "40"
                        Dim valk = Control(Of ComboBox)(d, "cmbVALK")
                        valk.SelectedIndex = valk.FindStringExact("USD")
                        Control(Of TextBox)(d, "tbG222").Text = "100"
                        Control(Of TextBox)(d, "tbG28221").Text = "010"
                        Control(Of TextBox)(d, "tbG28212").Text = "00"
                        Dim prev = Control(Of ComboBox)(d, "cmbPrevDT")
                        ' The previous numbers are on their own tab. Adding 1 and then 2 gives the
                        ' list [1, 2]. Moving 2 up gives [2, 1], and the edit then replaces that
                        ' moved entry, 2, with 3, giving [3, 1].
                        ShowTab(prev)
                        prev.Text = "10702010/010324/0000001"
                        Control(Of Button)(d, "btnPrevDTAdd").PerformClick()
                        prev.Text = "10702010/010324/0000002"
                        Control(Of Button)(d, "btnPrevDTAdd").PerformClick()
                        Control(Of Button)(d, "btnUpPrevDT").PerformClick()
                        prev.Text = "10702010/010324/0000003"
                        Control(Of Button)(d, "btnPrevDTEdit").PerformClick()
                        Control(Of Button)(d, "btnSave").PerformClick()
                    End Sub)
                list.Edit()
            End Using
            ' Reads the stored previous numbers in the order the query returns them, which must be
            ' [3, 1] as traced above.
            Dim numbers = jobs.Rows("OPLATA_DT_G40_SELECT", "@OPL_ID", opl).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("ND"))).ToArray()
            Assert.Equal({"10702010/010324/0000003", "10702010/010324/0000001"}, numbers)
        End Using
    End Sub

    ' 7.2: «+» beside the counterparty and beside the account abroad open their cards (FrmIn_PartnerD,
    ' FrmZARUBEZH_SCHETD); what is saved there is listed and chosen in the payment.
    <Fact>
    Public Sub EditorAddButtons_TheNewCounterpartyAndAccountAbroadAreChosen()
        Using jobs As New DocumentJobs(db)
            Dim list = jobs.Open(Of FrmMDI_OPLATA)(MDI.MDIForm.Oplata)
            Dim partner As Object = Nothing, account As Object = Nothing, partnerName As String = Nothing
            ' Each Answer returns the same object, so the three windows each get their own step
            ' from one ModalAnswers.
            Using answers = New ModalAnswers().
                Answer(Of FrmOplataD)(
                    Sub(f)
                        Dim add = Control(Of Button)(f, "btnAddInPartner")
                        ShowTab(add)
                        ' Clicking «+» opens FrmIn_PartnerD, whose step saves the counterparty.
                        ' The payment's combo is then read for the chosen value and its text.
                        add.PerformClick()
                        Dim partners = Control(Of ComboBox)(f, "cmbListInPartner")
                        partner = partners.SelectedValue
                        partnerName = partners.Text
                        Dim abroad = Control(Of CheckBox)(f, "chkPRIZ_OUT")
                        ShowTab(abroad)
                        ' The account button is enabled only once the settlement abroad is ticked,
                        ' as shown earlier.
                        abroad.Checked = True
                        Control(Of Button)(f, "btnZarubezhSchet_Add").PerformClick()
                        account = Control(Of ComboBox)(f, "cmbZARUBEZH_SCHET").SelectedValue
                    End Sub).
                Answer(Of FrmIn_PartnerD)(
                    Sub(p)
                        p.TxtName.Text = "Global Trading GmbH"
                        p.CmbCountry.SelectedIndex = p.CmbCountry.FindStringExact("276")
                        p.BtnAdd.PerformClick()
                    End Sub).
                Answer(Of FrmZARUBEZH_SCHETD)(
                    Sub(z)
                        z.tbNAMEB.Text = "Deutsche Bank AG"
                        z.cmbKODS.SelectedIndex = z.cmbKODS.FindStringExact("276")
                        z.tbSWIFT.Text = "DEUTDEFF"
                        z.tbN_SCHET.Text = "DE89370400440532013000"
                        z.btnSave.PerformClick()
                    End Sub)
                list.Add()
            End Using
            ' Single requires that the client has exactly one counterparty: the one saved from the
            ' card. Its PARTNER_ID must be the value chosen in the payment.
            Dim savedPartner = jobs.Rows("IN_PART_SELECT", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).Single()
            Assert.Equal(savedPartner("PARTNER_ID"), partner)
            Assert.Equal("Global Trading GmbH", partnerName)
            Dim savedAccount = jobs.Rows("ZARUBEZH_SCHET_SELECT", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).Single()
            ' Likewise, the client's one account abroad must be the one chosen in
            ' cmbZARUBEZH_SCHET.
            Assert.Equal(savedAccount("SCHET_ID"), account)
        End Using
    End Sub

End Class
