' Group 13 of notes/jobs.md: the archive journals of 788-П, through the main window's menu handlers and the
' forms they open.
Imports System.IO

<Collection("Database")>
Public Class Jobs13_ArchivesTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    Private Shared Function NewFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "arj13_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ' 13.30 788-П → Формирование архивных файлов с запросами информации о ДТ, twice (two signed queries, one after the
    ' other); 13.31 Журнал регистрации архивных файлов → «Детализация архивного файла» of the second archive shows that
    ' archive in its header (its number of the day and name), not the first; the journal names its status and counts its
    ' queries (both signed ones are in it). The first saved «Не принят» with its notice, the second, which has no notice,
    ' keeps «Отправлен» when its send date is saved. (13.35, the messages' journal, likewise.) An auditor moving to the
    ' first (from the second) may open its stored notice, but not delete it.
    <Fact>
    Public Sub DtQueryJournal_DetailsShowTheChosenArchive()
        ReadBCCASSET()
        Dim signed = NewFolder(), archives = NewFolder()
        Dim main = MainWindow()
        Dim kept = {Common.gPathToZAPROS788P_KA_Secret, Common.gPathToZAPROS788P_ARJ, Common.gPathProtokol, gPathTemp}
        Dim made As New List(Of String)
        Dim header As String = Nothing, named As String = Nothing
        Common.gPathToZAPROS788P_KA_Secret = signed
        Common.gPathToZAPROS788P_ARJ = archives
        Common.gPathProtokol = NewFolder()
        gPathTemp = NewFolder()
        Try
            For Each n In {"1", "2"}
                Dim query = "UKDT_" & Common.gBankRegNumber.Replace("/", "_") & "_" & Format(Date.Today, "yyyyMMdd") & "_" & New Random().Next(10, 99) & n & ".xml"
                File.WriteAllText(Path.Combine(signed, query), "<P788_QUERY/>", Text.Encoding.GetEncoding(1251))
                Using answers = New ModalAnswers().Answer(Of Frm788P_ZAPROS_ARJ)(
                    Sub(f)
                        f.btnSelectAll.PerformClick()
                        f.btnMakeFile.PerformClick()
                    End Sub)
                    Run(main, "mnu788P_Zapros_Arj_Click")
                    Assert.True(answers.Texts.Any(Function(t) t.Contains("успешно сформирован")), String.Join(" | ", answers.Texts))
                End Using
                made.Add(Path.GetFileName(Directory.GetFiles(archives).Single(Function(a) Not made.Contains(Path.GetFileName(a)))))
            Next
            Dim notice = Path.Combine(NewFolder(), "UV" & Path.GetFileNameWithoutExtension(made(0)) & ".xml")
            File.WriteAllText(notice, "<UV/>")
            Using answers = New ModalAnswers().
                Answer(Of Frm788P_ZAPROS_JOURNAL)(
                    Sub(f)
                        Dim rows = Function() CType(f.GetType().GetField("DS", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), DataSet).Tables(0).Rows.Cast(Of DataRow).ToList()
                        For Each a In made
                            f.GridDoc.CurrentRowIndex = rows().FindIndex(Function(r) CStr(r("ARJ_FILENAME")) = a)
                            If a = made(0) Then f.cmbPR_KVITOK.SelectedIndex = 2
                            If a = made(0) Then f.tbReplyFile.Text = notice
                            f.tbDATE_O.Text = Format(Date.Today, "dd.MM.yyyy")
                            f.btnSave.PerformClick()
                        Next
                        f.GridDoc.CurrentRowIndex = rows().FindIndex(Function(r) CStr(r("ARJ_FILENAME")) = made(1))
                        named = CStr(rows()(f.GridDoc.CurrentRowIndex)("PR_KVITOK_NAME")) & "|" & CStr(rows()(f.GridDoc.CurrentRowIndex)("COUNT_ES"))
                        f.btnEdit.PerformClick()
                    End Sub).
                Answer(Of Frm788P_ZAPROS_JOURNAL_DETAILS)(Sub(f) header = f.tbNUM_F.Text & " " & f.tbFileName.Text)
                Run(main, "mnu788P_Zapros_Journal_Click")
                Assert.DoesNotContain(answers.Texts, Function(t) t.Contains("Ошибка"))
            End Using
        Finally
            CloseMainWindow()
            Common.gPathToZAPROS788P_KA_Secret = kept(0)
            Common.gPathToZAPROS788P_ARJ = kept(1)
            Common.gPathProtokol = kept(2)
            gPathTemp = kept(3)
        End Try
        Dim second = Rows(db.ConnectionString(), "P788_QUERY_ARJ_SELECT").Rows.Cast(Of DataRow).Single(Function(r) CStr(r("ARJ_FILENAME")) = made(1))
        Assert.Equal(CStr(second("NUM_F")) & " " & made(1), header)
        Assert.Equal("Отправлен|2", named)
        Assert.Equal("0", second("PR_KVITOK").ToString())
        Dim buttons As String = Nothing
        main = MainWindow()
        Try
            AsAuditor(Sub()
                          Using answers = New ModalAnswers().Answer(Of Frm788P_ZAPROS_JOURNAL)(
                              Sub(f)
                                  Dim rows = DsRows(f)
                                  For Each a In {made(1), made(0)}
                                      f.GridDoc.CurrentRowIndex = rows.FindIndex(Function(r) CStr(r("ARJ_FILENAME")) = a)
                                  Next
                                  buttons = f.btnShowReplyInDB.Enabled & "|" & f.btnDelReplyInDB.Enabled
                              End Sub)
                              Run(main, "mnu788P_Zapros_Journal_Click")
                          End Using
                      End Sub)
        Finally
            CloseMainWindow()
        End Try
        Assert.Equal("True|False", buttons)
    End Sub

End Class
