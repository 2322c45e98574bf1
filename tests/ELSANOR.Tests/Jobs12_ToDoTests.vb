' Group 12 of notes/jobs.md: the to-do list (Список дел), through the main window's own menu handlers and the forms
' they open.
Imports System.Data.SqlClient

<Collection("Database")>
Public Class Jobs12_ToDoTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ' 12.10-12.22 Every letter/notification generator is behind the licence option UVED_RUB_VAL: with the licence
    ' options empty each item stops at the program's own warning and opens no generator.
    <Fact>
    Public Sub LettersAndNotifications_WarnWithoutTheLicenceOption()
        Dim items = {"MnuUvedArrValRUB_Click_1", "MnuUVED_ALLRUB_MAKE_Click", "MnuUved_VAL_Click", "MnuUVED_ALLVAL_MAKE_Click",
                     "MnuLetter_Saldo_Click", "MnuLetter_EndPS_Click", "MnuLetter_All_EndPS_Click", "MnuUved_VIOLATIONS_Click",
                     "MnuUved_NO_VIOLATIONS_Click", "MnuUved_DT_Click", "MnuUved_STAT_Click", "MnuUved_173_19_1_Click",
                     "MnuUved_173_19_1_SROK_Click"}
        Dim main = MainWindow()
        Using answers As New ModalAnswers()
            Try
                For Each item In items
                    Run(main, item)
                Next
            Finally
                CloseMainWindow()
            End Try
            Assert.Equal(items.Length, answers.Texts.Count)
            Assert.All(answers.Texts, Sub(t) Assert.Contains("Опция «Уведомления о зачислении рублей и валюты» недоступна", t))
        End Using
    End Sub

    ' 12.25 321-П monitoring (and 12.26-12.30 inside its window) is behind the licence option V321_Verh.
    <Fact>
    Public Sub Monitoring321P_WarnsWithoutTheLicenceOption()
        Dim main = MainWindow()
        Using answers As New ModalAnswers()
            Try
                Run(main, "mnu321P_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.Equal(1, answers.Texts.Count)
            Assert.Contains("Опция «Проверка по 321-П» недоступна", answers.Texts(0))
        End Using
    End Sub

End Class
