' Group 15 of notes/jobs.md: exchange with the client programme ВК УВЭД, through the main window's own menu handlers.
Imports System.IO

<Collection("Database")>
Public Class Jobs15_ClientExchangeTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ' 15.3 Обмен с ВК УВЭД → Что такое ВК УВЭД ?: the description beside the programme is handed to the system's
    ' viewer (here no program opens .doc files, so the «Открыть с помощью» choice follows); without it the user is
    ' told which file is missing.
    <Fact>
    Public Sub WhatIsVkUved_OpensTheDescription()
        Dim description = Path.Combine(BCCAS.Configuration.StartupPath, "VK_UVED.doc")
        Dim main = MainWindow()
        Try
            File.WriteAllText(description, "ВК УВЭД")
            Using answers As New ModalAnswers()
                Run(main, "mnuAboutVK_UVED_Click")
                Assert.Contains(answers.Texts, Function(t) t.StartsWith("Открыть с помощью"))
                Assert.DoesNotContain(answers.Texts, Function(t) t.Contains("не найден"))
            End Using
            File.Delete(description)
            Using answers As New ModalAnswers()
                Run(main, "mnuAboutVK_UVED_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("VK_UVED.doc не найден."))
            End Using
        Finally
            File.Delete(description)
            CloseMainWindow()
        End Try
    End Sub

End Class
