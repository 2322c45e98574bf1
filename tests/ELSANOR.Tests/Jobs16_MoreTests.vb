' Group 16 of notes/jobs.md, the jobs Jobs16_ServiceTests.vb leaves: the Service menu's mass operations,
' transfers, loading, stream printing and distribution, through the main window's own menu handlers.

<Collection("Database")>
Public Class Jobs16_MoreTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    Private Function NewClient(prefix As String) As Tuple(Of Integer, String)
        Dim name = "ООО «" & prefix & " " & Guid.NewGuid().ToString("N").Substring(0, 6) & "»"
        Return Tuple.Create(Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", name, "@NAMER_FOR_LIST", name, "@TYPE", "U"), name)
    End Function

    Private Function NewUk(client As Integer, nPS As String) As Integer
        Return Insert(db.ConnectionString(), "UK_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@N_PS", nPS, "@D_PS", New Date(2026, 2, 1))
    End Function

    Private Function UkRow(id As Integer) As DataRow
        Return Rows(db.ConnectionString(), "UK_SELECT", "@PS_ID", id).Rows(0)
    End Function

    ' 16.7 Mass recommendation for ESVT/ESKR (4512-У): the chosen UK gets the recommendation date, the other none.
    <Fact>
    Public Sub MassRecommendation4512U_DatesTheChosenUk()
        Dim client = NewClient("Рекомендация")
        Dim chosen = NewUk(client.Item1, "16070001/1481/0000/2/1")
        Dim kept = NewUk(client.Item1, "16070002/1481/0000/2/1")
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmMassRecommendtoTransfer4512U)(
                    Sub(f)
                        f.cmbResidents.SelectedIndex = f.cmbResidents.FindStringExact(client.Item2)
                        f.GridUK.ChooseRow(f.GridUK.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("PS_ID").Value) = chosen).Index, True)
                        f.tbPRIM_REC_SEND.Text = "по запросу"
                        Run(f, "btnRecommend_Click")
                    End Sub)
                Run(main, "mnuMassRecommendtoTransfer4512U_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Успешно рекомендованы к передаче 1 из 1 УК"))
            End Using
            Assert.Equal(gBaseDate.Date, CDate(UkRow(chosen)("D_REC_SEND_FTS")).Date)
            Assert.Equal("по запросу", UkRow(chosen)("PRIM_REC_SEND_FTS"))
            Assert.False(UkRow(kept).Table.Columns.Contains("D_REC_SEND_FTS") AndAlso Not IsDBNull(UkRow(kept)("D_REC_SEND_FTS")))
        Finally
            CloseMainWindow()
        End Try
    End Sub
End Class
