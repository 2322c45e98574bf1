' Jobs that broke on Mono's old DataGrid, driven through the program's own windows: the payment list of a contract card
' positioned while the card loads.

<Collection("Database")>
Public Class Mono_GridTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ' 5.5 «Редактировать» in the contract list: the card of a contract, and that of a credit agreement, with a payment made
    ' under the UK on it opens with no message box, its payment list current on the payment, in the list's own columns.
    <Fact>
    Public Sub ContractCardsWithAPayment_OpenWithoutAnError()
        Dim shown As New List(Of String), expected As New List(Of String)
        Dim show = Sub(grid As DataGrid) shown.Add(If(grid.DataSource Is Nothing, "no payments read", CType(grid.BindingContext(grid.DataSource, grid.DataMember).Current, DataRowView)("OPL_ID") & " " &
                                                      grid.TableStyles("OPLATA").GridColumnStyles.Count))
        For Each credit In {False, True}
            Using jobs As New DocumentJobs(db)
                Dim uk = jobs.Rows("UK_SELECT", "@PS_ID", jobs.RegisterUK(credit)).Rows(0)
                expected.Add(jobs.AddPayment("100", nPS:=CStr(uk("N_PS"))) & " " & UBound(TSGrids.gGridFrmDOGOVOR_OPLATA))
                Dim frm = jobs.Open(Of FrmMDI_DOGOVOR)(MDI.MDIForm.Dogovor)
                frm.Table.CurrentCell = frm.Table.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("DOG_ID").Value) = CInt(uk("DOG_ID"))).Cells("DOG_ID")
                Using answers = New ModalAnswers().
                    Answer(Of FrmDOGOVOR_Contract)(Sub(d) show(d.gridOPLATA)).
                    Answer(Of FrmDOGOVOR_Credit)(Sub(d) show(d.gridOPLATA))
                    frm.Edit()
                    Assert.True(answers.Texts.Count = 0, String.Join(" | ", answers.Texts))
                End Using
            End Using
        Next
        Assert.Equal(expected, shown)
    End Sub

End Class
