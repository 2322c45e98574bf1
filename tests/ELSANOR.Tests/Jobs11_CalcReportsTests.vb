' Group 11, the calculated reports (0409664, 0409402, 0409665) and the forms joined for them, with the legend
' windows of the exchange journals and the corrective-declaration lists of group 14: each opened as its menu or
' caller opens it, run, and checked on its effect (the file written, the report handed to the viewer).
Imports System.IO
Imports System.Reflection

<Collection("Database")>
Public Class Jobs11_CalcReportsTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ''' <summary>The text the report viewer shows: what the program handed the report.</summary>
    Private Shared Function ShownText() As String
        Dim viewer = CType(GetType(FrmReportViewer).GetField("Viewer", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), Control)
        Return If(viewer Is Nothing OrElse viewer.Controls.Count = 0, "", viewer.Controls(0).Text)
    End Function

    Private Shared Sub CloseViewers()
        For Each f In Application.OpenForms.OfType(Of FrmReportViewer)().ToList()
            f.Dispose()
        Next
    End Sub

    Private Shared Sub Pick(combo As ComboBox, text As String)
        combo.SelectedIndex = combo.Items.Cast(Of Object)().ToList().FindIndex(Function(x) x.ToString().Contains(text))
    End Sub

    ' 14.6 / 14.10 Lists of corrective declarations and statistical forms: one form, opened with True by the
    ' declarations item and False by the statistical forms item; the chosen client's documents reach the report.
    <Theory>
    <InlineData("mnuKDT_REPORTfromFTSMnu_Click", "SPR_CONFIRM_SELECT_KOR_GTD")>
    <InlineData("mnuKSF_REPORTfromFTSMnu_Click", "SPR_CONFIRM_SELECT_KOR_STAT")>
    Public Sub CorrectiveDeclarations_ShowTheChosenClientsDocuments(menu As String, procedure As String)
        Dim chosen = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", "ООО «Корректор»", "@NAMER_FOR_LIST", "ООО «Корректор»")
        Dim other = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", "ООО «Другой»", "@NAMER_FOR_LIST", "ООО «Другой»")
        Insert(db.ConnectionString(), "SPR_CONFIRM_INSERT", "@RC", "@RESIDENT_ID", chosen, "@N_GTD", "10702010/150326/0000101", "@KOR_GTD", 1)
        Insert(db.ConnectionString(), "SPR_CONFIRM_INSERT", "@RC", "@RESIDENT_ID", other, "@N_GTD", "10702010/150326/0000202", "@KOR_GTD", 1)
        Dim main = MainWindow()
        Dim title As String = Nothing
        Using answers = New ModalAnswers().Answer(Of FrmOTCHET_KOR_DT)(
            Sub(f)
                title = f.Text
                Pick(f.cmbResidents, "ООО «Корректор»")
                f.RadioBtnPrintWindow.Checked = True
                f.btnPrint.PerformClick()
            End Sub)
            Try
                Run(main, menu)
            Finally
                CloseMainWindow()
            End Try
            Assert.True(answers.Texts.Count = 0, String.Join(" | ", answers.Texts))
        End Using
        Dim shown = ShownText()
        CloseViewers()
        Assert.Equal(procedure = "SPR_CONFIRM_SELECT_KOR_STAT", title = "Список корректирующих статистических форм")
        Assert.Contains(procedure, shown)
        Assert.Contains("10702010/150326/0000101", shown)
        Assert.DoesNotContain("10702010/150326/0000202", shown)
    End Sub

End Class
