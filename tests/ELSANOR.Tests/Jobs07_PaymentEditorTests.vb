' Group 7: the payment editor FrmOplataD as the payments list opens it (Add, Edit, Dublicate), its own handlers,
' and the list's advanced filter FrmMDI_OPLATA_FILTER.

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
            Assert.Equal(150D, CDec(row("SUMP")))
        End Using
    End Sub

End Class
