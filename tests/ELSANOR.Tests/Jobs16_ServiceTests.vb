' Group 16 of notes/jobs.md: the Service menu (mass operations, loading, transfer, distribution, stream printing),
' through the main window's own menu handlers and the forms they open.

<Collection("Database")>
Public Class Jobs16_ServiceTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ' 16.13 Both «Загрузка информации из другого филиала» items only tell that the function is unavailable (6663-У).
    <Fact>
    Public Sub LoadFromAnotherBranch_OnlyTellsUnavailable()
        Dim main = MainWindow()
        Try
            Dim answers As New ModalAnswers()
            Using answers
                Run(main, "mnuFilialAcceptUK_Click")
                Run(main, "mnuFilialAcceptDogovor_Click")
            End Using
            Assert.Equal(2, answers.Texts.Count)
            Assert.All(answers.Texts, Sub(t) Assert.Contains("6663-У", t))
            Assert.Empty(Application.OpenForms.OfType(Of FrmMovePS))
            Assert.Empty(Application.OpenForms.OfType(Of FrmMoveDogovor))
        Finally
            CloseMainWindow()
        End Try
    End Sub

    ' 16.16 Text-file loading settings: the encoding and the protocol switch are saved to the settings file.
    <Fact>
    Public Sub TextFileLoadingSettings_SavedToSettingsFile()
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers().Answer(Of FrmTuning)(
                Sub(f)
                    f.cmbFileFormat.SelectedIndex = f.cmbFileFormat.FindStringExact("MS-DOS")
                    f.chkMakeProtokolOnLoad.Checked = True
                    f.BtnSaveAndExit.PerformClick()
                End Sub)
                Run(main, "mnuCSVLoadTuner_Click")
            End Using
            Assert.Equal("MS-DOS", GetPrivateIni(gAppName, "CSV_FormatFile", gBCCASSETFileName))
            Assert.Equal("1", GetPrivateIni(gAppName, "MakeFileProtokolOnLoad", gBCCASSETFileName))
            Assert.Equal("MS-DOS", gCSVFormatFile)
            Assert.True(gMakeProtokolOnLoad)
        Finally
            CloseMainWindow()
        End Try
    End Sub
End Class
