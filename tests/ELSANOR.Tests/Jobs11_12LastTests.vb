' Jobs of groups 11 and 14 left over by the earlier helpers: the 0409664 comparison with the fixed periods and the
' 172-У receipts of the messages, each opened as its menu opens it and checked on its effect.
Imports System.Reflection

<Collection("Database")>
Public Class Jobs11_12LastTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ' 11.8 0409664 → «Выявление предыдущих отчётных периодов, в которых произошли изменения»: the journal lists the
    ' fixed period; marked and compared, the previous comparison is cleared, the period recalculated and compared, and
    ' with nothing changed the program says so.
    <Fact>
    Public Sub F664Compare_ListsTheFixedPeriodAndComparesTheMarkedOne()
        Dim uid = BCCAS.Current.User.UID
        Rows(db.ConnectionString(), "F664_4_R1_FIX_INSERT", "@UID", uid, "@MARK", False, "@DATE_FIX", New Date(2024, 6, 3),
             "@YEAR", "2024", "@MONTH", "05", "@N_SET", "001", "@FIO", "Иванов И.И.", "@DEL_FLAG", False)
        Rows(db.ConnectionString(), "F664_4_COMPARE_RESULTS_INSERT", "@UID", uid, "@YEAR", "2024", "@MONTH", "04")
        Dim listed As New List(Of String)
        Dim main = MainWindow()
        Using answers = New ModalAnswers().Answer(Of Frm664CalcAmountPrevMonth)(
            Sub(f)
                Dim dt = CType(f.Grid.DataSource, DataSet).Tables("F664_FIX")
                For Each r As DataRow In dt.Rows
                    listed.Add(r("YEAR").ToString() & "/" & r("MONTH").ToString())
                Next
                Dim row = dt.Rows.Cast(Of DataRow)().ToList().FindIndex(Function(r) r("YEAR").ToString() = "2024" AndAlso r("MONTH").ToString() = "05")
                dt.Rows(row)("MARK") = True
                Run(f, "BtnCompare_Click")
            End Sub)
            Try
                Run(main, "mnu664Compare_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.Contains("2024/05", listed)
            Assert.True(answers.Texts.Count = 1 AndAlso answers.Texts(0).Contains("Различий не найдено."), String.Join(" | ", answers.Texts))
        End Using
        Assert.Empty(Rows(db.ConnectionString(), "F664_4_COMPARE_RESULTS_SELECT", "@UID", uid).Rows)
    End Sub
End Class
