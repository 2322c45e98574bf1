' Group 6: more jobs on the cards of registered contracts (УК) and deal passports (ПС).

<Collection("Database")>
Public Class Jobs06_UkMoreTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ''' <summary>The client typed a legal entity, as the client card saves it; a registered contract of it (PRIZ_138 "2" the 181-И form).</summary>
    Private Shared Function Registered(jobs As DocumentJobs, nPS As String, Optional isContract As Integer = 1) As Integer
        jobs.Rows("RESIDENTS_UPDATE", "@RESIDENT_ID", jobs.ResidentID, "@TYPE", "U", "@DGR", New Date(2010, 1, 15))
        Return jobs.Insert("UK_INSERT", "@PS_ID", "@RESIDENT_ID", jobs.ResidentID, "@N_PS", nPS, "@D_PS", New Date(2024, 2, 1),
                           "@PRIZ_138", "2", "@IS_CONTRACT", isContract, "@NAMEB_OFORM", "АО «Банк»", "@NAMER", "ООО «Документы»", "@OGRN", "1027700000001", "@INN", "7700000001", "@KPP", "770001001", "@DOG_ID", 1, "@DOG_NPP", 1, "@DGR", New Date(2010, 1, 15), "@F2_R3_G10___F2_R3_1_G9", "1")
    End Function

    Private Shared Function Field(frm As Form, name As String) As Control
        Return CType(frm.GetType().GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(frm), Control)
    End Function

    ''' <summary>A step of the user on the open card, once its own message boxes (while it loads) are answered; then the card closed.</summary>
    Private Shared Sub OnCard(card As Form, work As System.Action)
        Dim later As New Timer With {.Interval = 100}
        AddHandler later.Tick,
            Sub()
                If Not card.Modal OrElse Application.OpenForms.Cast(Of Form).Any(Function(f) f.GetType().Name = "MessageBoxForm") Then Return
                later.Stop()
                later.Dispose()
                Try
                    work()
                Finally
                    If Not card.IsDisposed Then card.Close()
                End Try
            End Sub
        later.Start()
    End Sub

    ''' <summary>The card the list window opens for its current UK: its note changed and «Сохранить» pressed.</summary>
    Private Shared Sub EditingTheNote(Of T As Form)(jobs As DocumentJobs)
        Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)
        jobs.Driving(Of T)(Sub() frm.Edit(),
            Sub(card)
                Field(card, "tbPRIM").Text = "изменено"
                OnCard(card, Sub() DocumentJobs.Handler(card, "btnSave_Click", card, EventArgs.Empty))
            End Sub, DialogResult.Yes)
    End Sub

    <Fact>
    Public Sub EditRegisteredContract_SavesTheCardsChange() ' 6.4
        Using jobs As New DocumentJobs(db)
            Dim a = Registered(jobs, "24020001/1481/0000/1/1")

            EditingTheNote(Of FrmUK_Contract)(jobs)

            Assert.Equal("Изменения внесены в базу данных.", jobs.Messages.Last())
            Assert.Equal("изменено", CStr(jobs.Rows("UK_SELECT", "@PS_ID", a).Rows(0)("PRIM")))
        End Using
    End Sub

    ''' <summary>A credit agreement saved without the country of tab 9 (P_KODS NULL, as the card saves an empty one).</summary>
    <Fact>
    Public Sub EditRegisteredCreditAgreement_WithoutTheCountryOfTab9_SavesTheCardsChange() ' 6.4
        Using jobs As New DocumentJobs(db)
            Dim a = Registered(jobs, "24020001/1481/0000/3/1", isContract:=0)

            EditingTheNote(Of FrmUK_Credit)(jobs)

            Assert.Equal("Изменения внесены в базу данных.", jobs.Messages.Last())
            Assert.Equal("изменено", CStr(jobs.Rows("UK_SELECT", "@PS_ID", a).Rows(0)("PRIM")))
        End Using
    End Sub

End Class
