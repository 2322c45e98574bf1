' Groups 13, 14, 15 of notes/jobs.md: exchange with the Bank of Russia, with FTS/FNS and with the client programme
' ВК УВЭД, through the main window's own menu handlers and the forms they open.
Imports System.IO

<Collection("Database")>
Public Class Jobs13_ExchangeTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ' 13.20 Журнал регистрации ВБК, переданных в ЦБ РФ: the sent VBK of this month are listed, and an entry is deleted.
    <Fact>
    Public Sub VbkSentLog_ListsAndDeletes()
        ReadBCCASSET()
        Dim nPs = "LOG" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim id = Insert(db.ConnectionString(), "SEND_LOG_VBK_4212U_INSERT", "@ID", "@REPORT_TYPE", 2, "@VBK_TYPE", 0,
                        "@YEAR", Common.gBaseDate.Year, "@MONTH", Common.gBaseDate.Month, "@DEKADE", 1, "@N_PS", nPs)
        Dim listed As New List(Of String)
        Dim main = MainWindow()
        Using answers = New ModalAnswers().Answer(Of FrmSendCB_LOG)(
            Sub(f)
                For Each r As DataGridViewRow In f.gridLOG.Rows
                    listed.Add(CStr(r.Cells("N_PS").FormattedValue))
                Next
                f.gridLOG.CurrentCell = f.gridLOG.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("N_PS").FormattedValue) = nPs).Cells("N_PS")
                Run(f, "mnuDeleteFromLog_Click")
            End Sub)
            answers.Yes = True
            Try
                Run(main, "mnuVBKLOG_s8A_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.Contains(answers.Texts, Function(t) t.Contains("Информация из журнала регистрации переданных ВБК удалена."))
        End Using
        Assert.Contains(nPs, listed)
        Assert.DoesNotContain(Rows(db.ConnectionString(), "SEND_LOG_VBK_4212U_SELECT").Rows.Cast(Of DataRow), Function(r) CInt(r("ID")) = id)
    End Sub

End Class
