' Group 7: the payment editor FrmOplataD as the payments list opens it (Add, Edit, Dublicate), its own handlers,
' and the list's advanced filter FrmMDI_OPLATA_FILTER.
Imports System.Reflection

<Collection("Database")>
Public Class Jobs07_PaymentEditorTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    Private Shared Function Control(Of T As Windows.Forms.Control)(frm As Form, name As String) As T
        Return DirectCast(frm.Controls.Find(name, True).Single(), T)
    End Function

    Private Shared Sub Pick(frm As Form, combo As String, text As String)
        Dim c = Control(Of ComboBox)(frm, combo)
        c.SelectedIndex = c.FindString(text)
    End Sub

    ''' <summary>Raises a control's event (OnLostFocus, OnValidated, ...) as Windows Forms does, to the handlers joined to it.</summary>
    Private Shared Sub Raise(c As Windows.Forms.Control, onEvent As String, Optional e As EventArgs = Nothing)
        GetType(Windows.Forms.Control).GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {If(e, EventArgs.Empty)})
    End Sub

    Private Shared Function Listed(frm As FrmMDI_OPLATA) As List(Of Integer)
        Return CType(frm.Table, DataGridView).Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("OPL_ID").Value)).ToList()
    End Function

    ''' <summary>A payment saved as the editor saves it (OPLATA_INSERT with the editor's fields).</summary>
    Private Shared Function Payment(jobs As DocumentJobs, npp As Integer, sum As Decimal) As Integer
        Return jobs.Insert("OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", jobs.ResidentID, "@NPP", npp, "@D_REFER", New Date(2024, 3, 4),
                           "@DIRECTION", "1", "@KODOP", "10100", "@VALP", "840", "@SUMP", sum, "@VALK", "840", "@SUMK", sum,
                           "@KODS", "840", "@PRIZ_138", "2", "@PR_PRED_DOC", 4, "@D_LOAD", New Date(2024, 3, 5))
    End Function

    <Fact>
    Public Sub AddPayment_TheEditorSavesThePaymentTheListShows() ' 7.2
        Using jobs As New DocumentJobs(db)
            Dim frm = jobs.Open(Of FrmMDI_OPLATA)(MDI.MDIForm.Oplata)
            Dim shown As String = Nothing
            Using answers = New ModalAnswers With {.Yes = True}
                answers.Answer(Of FrmOplataD)(
                    Sub(f)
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
                        Run(f, "BtnAdd_Click")
                    End Sub)
                frm.Add()
                Assert.True(answers.Texts.Count = 1, String.Join(" | ", answers.Texts))
                Assert.Contains("Платёж добавлен в базу данных.", answers.Texts(0))
            End Using

            Assert.Equal("Добавление платежа", shown)
            Dim row = jobs.Rows("OPLATA_SELECT_181", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).Single()
            Assert.Equal("10100", CStr(row("KODOP")))
            Assert.Equal("1", CStr(row("DIRECTION")))
            Assert.Equal(150D, CDec(row("SUMP")))
            Assert.Equal(1, CInt(row("NPP")))
            Assert.Equal({CInt(row("OPL_ID"))}, Listed(frm))
        End Using
    End Sub

    <Fact>
    Public Sub EditPayment_TheEditorSavesTheChangedSum() ' 7.2
        Using jobs As New DocumentJobs(db)
            Dim opl = Payment(jobs, 1, 100D)
            Dim frm = jobs.Open(Of FrmMDI_OPLATA)(MDI.MDIForm.Oplata)
            Dim shown As String = Nothing, kodop As String = Nothing
            Using answers = New ModalAnswers With {.Yes = True}
                answers.Answer(Of FrmOplataD)(
                    Sub(f)
                        shown = f.Text
                        kodop = Control(Of ComboBox)(f, "cmbKODOP").Text
                        Control(Of TextBox)(f, "tbSUMP").Text = "250"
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
                        npp = Control(Of TextBox)(f, "tbNPP").Text
                        Run(f, "BtnAdd_Click")
                    End Sub)
                frm.Dublicate()
                Assert.True(answers.Texts.Count = 1, String.Join(" | ", answers.Texts))
                Assert.Contains("Платёж добавлен в базу данных.", answers.Texts(0))
            End Using

            Assert.Equal("2", npp)
            Dim copy = jobs.Rows("OPLATA_SELECT_181", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).Single(Function(r) CInt(r("OPL_ID")) <> opl)
            Assert.Equal("10100", CStr(copy("KODOP")))
            Assert.Equal(100D, CDec(copy("SUMP")))
            Assert.Equal("840", CStr(copy("VALK")))
        End Using
    End Sub

End Class
