' Group 16 of notes/jobs.md: the Service menu's re-registration, e-copy storage and acceptance of UK for servicing
' (VBK requests and VBK loaded from the Bank of Russia), through the main window's own menu handlers.

<Collection("Database")>
Public Class Jobs16_AcceptUkTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    Private Function NewClient(prefix As String) As Tuple(Of Integer, String)
        Dim name = "ООО «" & prefix & " " & Guid.NewGuid().ToString("N").Substring(0, 6) & "»"
        Return Tuple.Create(Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", name, "@NAMER_FOR_LIST", name, "@TYPE", "U", "@INN", "7701234567"), name)
    End Function

    ' 16.8 Mass change of the e-copy storage method: the chosen copy kept as a path is moved into the database (its
    ' file's bytes under its name), the other stays a path, and the protocol reports the one done.
    <Fact>
    Public Sub ChangeStorageMethod_MovesTheChosenCopyIntoTheDatabase()
        Dim client = NewClient("Копии")
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "ecd_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim files = {"устав.txt", "договор.txt"}.Select(Function(n) IO.Path.Combine(folder, n)).ToArray()
        For Each f In files
            IO.File.WriteAllText(f, IO.Path.GetFileNameWithoutExtension(f))
        Next
        Dim copies = files.Select(Function(f) Insert(db.ConnectionString(), "GRAFIC_FILES_INSERT", "@FILES_ID", "@RESIDENT_ID", client.Item1, "@TYPE_DOC", "RESIDENTS",
                                                     "@TYPE_SAVE", 1, "@PATH", f, "@NAME_FILE", DBNull.Value, "@EXTENSION", "TXT", "@NAME_DOC", "Устав")).ToArray()
        Dim protocols = gPathProtokol
        Dim main = MainWindow()
        Try
            gPathProtokol = folder
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmChangeTypeSaveGraficFiles)(
                    Sub(f)
                        f.cmbResidents.SelectedIndex = f.cmbResidents.FindStringExact(client.Item2)
                        Run(f, "BtnFilter_Click")
                        Dim grid = DirectCast(f.GridPrintDoc.DataSource, DataSet).Tables(0)
                        Assert.Equal(2, grid.Rows.Count)
                        f.GridPrintDoc.Item(grid.Rows.IndexOf(grid.Select("FILES_ID = " & copies(0)).Single()), 3) = True
                        Run(f, "btnPrint_Click")
                    End Sub)
                Run(main, "mnuChangeTypeSaveGraficFiles_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Выбрано 1 электронных копий документов"))
            End Using
            Dim copy = Function(id As Integer) Rows(db.ConnectionString(), "GRAFIC_FILES_SELECT_BY_ID", "@RESIDENT_ID", client.Item1, "@FILES_ID", id).Rows(0)
            Assert.Equal("2", copy(copies(0))("TYPE_SAVE").ToString())
            Assert.Equal("устав.txt", copy(copies(0))("NAME_FILE"))
            Assert.Equal(IO.File.ReadAllBytes(files(0)), DirectCast(copy(copies(0))("PIC"), Byte()))
            Assert.Equal("1", copy(copies(1))("TYPE_SAVE").ToString())
            Dim protocol = IO.File.ReadAllText(IO.Directory.GetFiles(folder, "Протокол_изменения_способа_хранения_ЭКД_*.txt").Single(), Text.Encoding.Default)
            Assert.Contains("выполнено", protocol)
            Assert.Contains("       1 - успешно изменён способ хранения", protocol)
        Finally
            CloseMainWindow()
            gPathProtokol = protocols
            IO.Directory.Delete(folder, True)
        End Try
    End Sub
End Class
