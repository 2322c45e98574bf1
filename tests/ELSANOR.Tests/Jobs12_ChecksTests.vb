' Group 12: the checks a job runs before its own work, through the window the menu opens.
Imports System.IO

<Collection("Database")>
Public Class Jobs12_ChecksTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ' 12.2 Предупреждение нарушений → 173-ФЗ ст. 19 ч. 1: opening the window lists in its protocol the clients whose type
    ' or residence is not filled (a client saved without residence), not the others, and opens it in notepad.
    <Fact>
    Public Sub Warning173_ListsTheClientsWithoutTypeOrResidence()
        Dim tag = Guid.NewGuid().ToString("N").Substring(0, 8)
        ' The client card sends "" for a residence not chosen (FrmRESIDENT.FormLoadMakeup.vb).
        Dim incomplete = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@TELEX", "", "@TYPE", "U", "@PR_REZ", "", "@NAMER", "ООО Check-" & tag,
                                "@NAMER_S", "", "@INN", "", "@KSTR", "643", "@UID", BCCAS.Current.User.UID)
        SavedClient(db.ConnectionString(), "ООО Full-" & tag)
        Dim folder = Path.Combine(Path.GetTempPath(), "WARN_173_" & tag)
        Directory.CreateDirectory(folder)
        Dim protocols = gPathProtokol
        Dim notepads = Running("notepad.exe")
        Dim main = MainWindow()
        gPathProtokol = folder
        Try
            Using answers = New ModalAnswers().Answer(Of FrmWARN_173_19_1)(Sub(f)
                                                                             End Sub)
                Run(main, "mnuWarn_173_19_1_Click")
                Assert.True(answers.Texts.Count = 0, String.Join(" | ", answers.Texts))
            End Using
            Dim protocol = File.ReadAllText(Path.Combine(folder, "173_19_1_WARN.TXT"))
            Assert.Contains("Check-" & tag, protocol)
            Assert.DoesNotContain("Full-" & tag, protocol)
            Assert.EndsWith("173_19_1_WARN.TXT", Started("notepad.exe", notepads).Last())
        Finally
            CloseMainWindow()
            gPathProtokol = protocols
            Rows(db.ConnectionString(), "RESIDENTS_DELETE", "@RESIDENT_ID", incomplete)
            Directory.Delete(folder, True)
        End Try
    End Sub

End Class
