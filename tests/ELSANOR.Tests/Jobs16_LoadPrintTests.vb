' Group 16 of notes/jobs.md, the jobs the other Jobs16 files leave: loading from АСВКБ files and stream printing,
' through the main window's own menu handlers; and 1.1, the change of branch.

<Collection("Database")>
Public Class Jobs16_LoadPrintTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    Private Function NewClient(prefix As String, inn As String) As Tuple(Of Integer, String)
        Dim name = "ООО «" & prefix & " " & Guid.NewGuid().ToString("N").Substring(0, 6) & "»"
        Return Tuple.Create(Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", name, "@NAMER_FOR_LIST", name,
                                   "@INN", inn, "@TYPE", "U"), name)
    End Function

    ' 16.21 Stream printing of electronic copies to a folder: the client's copy kept in the database is written there
    ' under its own file name.
    <Fact>
    Public Sub StreamPrintECopies_WritesTheChosenCopyToTheFolder()
        Dim client = NewClient("Копии", "7701000021")
        Dim content = Text.Encoding.UTF8.GetBytes("скан устава " & client.Item2)
        Insert(db.ConnectionString(), "GRAFIC_FILES_INSERT", "@FILES_ID", "@RESIDENT_ID", client.Item1, "@TYPE_DOC", "RESIDENTS",
               "@TYPE_SAVE", 2, "@NAME_FILE", "ustav.txt", "@PIC", content, "@EXTENSION", "TXT", "@NAME_DOC", "Устав")
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "ecopies_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim main = MainWindow()
        Dim protocols = gPathProtokol
        gPathProtokol = folder
        Try
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmStreamPrintGRAFIC_FILES)(
                    Sub(f)
                        f.cmbResidents.SelectedIndex = f.cmbResidents.FindStringExact(client.Item2)
                        f.BtnFilter.PerformClick()
                        f.btnSelectAll.PerformClick()
                        f.tbPathToFile.Text = folder
                        f.btnPrint.PerformClick()
                    End Sub)
                Run(main, "mnuStreamingPrintGraficFiles_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Выбрано 1 графических образов"))
                Assert.Contains(answers.Texts, Function(t) t.Contains("Печать документов выполнена"))
            End Using
            Assert.Equal(content, IO.File.ReadAllBytes(IO.Path.Combine(folder, "ustav.txt")))
        Finally
            gPathProtokol = protocols
            CloseMainWindow()
            IO.Directory.Delete(folder, True)
        End Try
    End Sub
End Class
