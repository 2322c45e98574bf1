' Jobs of groups 11 and 14 left by the other job test classes: the 0409664 comparison with the fixed periods and the
' 172-У receipts of the messages, each opened as its menu opens it and checked on its effect.
Imports System.IO
Imports System.Reflection

<Collection("Database")>
Public Class Jobs11_12LastTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ' 11.8 0409664 → «Выявление предыдущих отчётных периодов, в которых произошли изменения»: the month's report formed
    ' with its state fixed is listed in the journal; marked and compared, the previous comparison is cleared, the period
    ' recalculated and compared, and with nothing changed the program says so.
    <Fact>
    Public Sub F664Compare_ListsTheFixedPeriodAndComparesTheMarkedOne()
        Dim uid = BCCAS.Current.User.UID
        ' The previous comparison is a row only the database makes (F664_4_COMPARE_RESULTS_FILL, its differences of the
        ' 0409664 figures; verification.md section 4, the columns only in the .rpt): no window enters it, so it is seeded.
        Rows(db.ConnectionString(), "F664_4_COMPARE_RESULTS_INSERT", "@UID", uid, "@YEAR", "2024", "@MONTH", "04")
        Dim folder = Path.Combine(Path.GetTempPath(), "F664_FIX_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim protocols = gPathProtokol
        Dim main = MainWindow()
        gPathProtokol = folder
        ' The report of 05/2024 formed with «Зафиксировать состояние отчётности после её формирования?» answered Yes.
        Using answers = New ModalAnswers With {.Yes = True}
            answers.Answer(Of Frm664)(
                Sub(f)
                    f.rbtnMon.Checked = True
                    f.cmbYear.Text = "2024"
                    f.cmbMonth.SelectedIndex = 4
                    f.chkXML_CB.Checked = False
                    f.chkPTK_PCD.Checked = False
                    f.tbPath.Text = folder
                    f.btnRun.PerformClick()
                End Sub)
            Try
                Run(main, "mnu664Report_Click")
            Finally
                For Each v In Application.OpenForms.OfType(Of FrmReportViewer)().ToList()
                    v.Dispose()
                Next
                CloseMainWindow()
                gPathProtokol = protocols
            End Try
            Assert.True(answers.Texts.Any(Function(t) t.Contains("Зафиксировать состояние отчётности")), String.Join(" | ", answers.Texts))
        End Using
        Directory.Delete(folder, True)
        Dim listed As New List(Of String)
        main = MainWindow()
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
        ' An auditor (the user signed in with the auditor flag) has «Удалить» and «Удалить все» closed, also on a period he fixed.
        Dim deletable As New List(Of Boolean)
        main = MainWindow()
        Try
            AsAuditor(Sub()
                          Using answers = New ModalAnswers().Answer(Of Frm664CalcAmountPrevMonth)(
                              Sub(f)
                                  f.Grid.CurrentRowIndex = CType(f.Grid.DataSource, DataSet).Tables("F664_FIX").Rows.Cast(Of DataRow)().ToList().FindIndex(Function(r) r("YEAR").ToString() = "2024" AndAlso r("MONTH").ToString() = "05")
                                  deletable.AddRange({f.btnDel.Enabled, f.btnDelAll.Enabled})
                              End Sub)
                              Run(main, "mnu664Compare_Click")
                          End Using
                      End Sub)
        Finally
            CloseMainWindow()
        End Try
        Assert.Equal({False, False}, deletable)
        ' «Удалить» of the journal takes the fixed 05/2024 off the list, the other periods stay.
        Dim left As New List(Of String)
        main = MainWindow()
        Using answers = New ModalAnswers With {.Yes = True}
            answers.Answer(Of Frm664CalcAmountPrevMonth)(
                Sub(f)
                    Dim dt = CType(f.Grid.DataSource, DataSet).Tables("F664_FIX")
                    f.Grid.CurrentRowIndex = dt.Rows.Cast(Of DataRow)().ToList().FindIndex(Function(r) r("YEAR").ToString() = "2024" AndAlso r("MONTH").ToString() = "05")
                    f.btnDel.PerformClick()
                    For Each r As DataRow In CType(f.Grid.DataSource, DataSet).Tables("F664_FIX").Rows
                        left.Add(r("YEAR").ToString() & "/" & r("MONTH").ToString())
                    Next
                End Sub)
            Try
                Run(main, "mnu664Compare_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.True(answers.Texts.Any(Function(t) t.Contains("Изменения внесены")), String.Join(" | ", answers.Texts))
        End Using
        Assert.DoesNotContain("2024/05", left)
        Assert.Equal(listed.Count - 1, left.Count)
    End Sub

    ' 14.18 172-У: «Приём квитанций о принятии (непринятии) ЭС»: the archive of two messages made as 14.16 makes it, the
    ' receipt of the folder is listed, taken, and marks its own message (by the message's file name) accepted, with the
    ' receipt kept; the receipt moves into the dated subfolder and the other message of the archive stays as it was.
    <Fact>
    Public Sub GasMessageReceipts_MarkTheirMessageAccepted()
        ReadBCCASSET()
        Dim tail = (Date.Now.Ticks Mod 9000 + 1000).ToString()
        Dim newFolder = Function(prefix As String) Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), prefix & Guid.NewGuid().ToString("N"))).FullName
        Dim kaDir = newFolder("ka172_"), arjDir = newFolder("arj172_"), protocols = newFolder("prot_")
        ' The client as its card (FrmRESIDENT) saves it, its two UK as the UK card (FrmUK_Contract) saves them with their
        ' 172-У requests (FrmUK_Contract.U172Requests.vb:20), and their signed messages in the folder, named as 14.15 names them.
        Dim client = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@TELEX", "", "@TYPE", "U", "@PR_REZ", "R", "@NAMER", "ООО «ГАС»",
                            "@NAMER_S", "", "@INN", "", "@KSTR", "643", "@UID", BCCAS.Current.User.UID)
        Dim names As New List(Of String)
        For Each m In {New With {.NPs = "2403" & tail & "/1000/0000/1/1", .Size = 2048}, New With {.NPs = "2404" & tail & "/1000/0000/1/1", .Size = 1024}}
            Dim uk = Insert(db.ConnectionString(), "UK_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@NAMEB_OFORM", "АО «Банк»", "@D_PS", #3/1/2024#, "@N_PS", m.NPs, "@NAMER", "ООО «ГАС»")
            Insert(db.ConnectionString(), "U172_INFO_INSERT", "@NPP", "@RESIDENT_ID", client, "@PS_ID", uk, "@INFO_DATE", Common.gBaseDate, "@INFO_RESULT", 1)
            names.Add("VBK" & m.NPs.Replace("/", "_") & "_1000_0000.xml")
            File.WriteAllText(Path.Combine(kaDir, names.Last()), "<TRANSPORT/>".PadRight(m.Size))
            File.WriteAllText(Path.Combine(kaDir, names.Last() & "." & [GLOBAL].gExpUKEP), "signature")
        Next
        Dim es = names(0), other = names(1)
        Dim before = Rows(db.ConnectionString(), "U172_ES_SELECT").Rows.Count
        Dim arjMain = MainWindow()
        Dim keptArj = {Common.gPathToES172U_ARJ, Common.gPathToES172U_KA_Secret, Common.gPathProtokol}
        Common.gPathToES172U_ARJ = arjDir
        Common.gPathToES172U_KA_Secret = kaDir
        Common.gPathProtokol = protocols
        Try
            Using answers = New ModalAnswers().Answer(Of Frm172U_ES_ARJ)(
                Sub(f)
                    f.cmbFIO.Text = "Иванова"
                    f.tbDOLGNOST.Text = "Экономист"
                    f.tbTELEFON.Text = "100"
                    f.btnMakeFile.PerformClick()
                End Sub)
                Run(arjMain, "mnu172U_ES_Arj_Click")
            End Using
        Finally
            CloseMainWindow()
            Common.gPathToES172U_ARJ = keptArj(0)
            Common.gPathToES172U_KA_Secret = keptArj(1)
            Common.gPathProtokol = keptArj(2)
        End Try
        Dim journal = Rows(db.ConnectionString(), "U172_ES_SELECT").Rows
        Assert.Equal(before + 1, journal.Count)
        Dim fileId = CInt(journal(journal.Count - 1)("FILE_ID"))
        Dim kvitDir = newFolder("kvit172_")
        Dim receipt = "FBK2403" & tail & "_1000_0000_1_1_" & gBankRegNumber.Replace("/", "_") & tail
        File.WriteAllText(Path.Combine(kvitDir, receipt), "<?xml version=""1.0"" encoding=""utf-8""?><KVIT><ES>" & es & "</ES><REZ_ES>ЭС принято</REZ_ES>" &
                          "<DATE_ES>05/03/2024</DATE_ES><TIME_ES>09:30:00</TIME_ES><DATE_KVIT>06/03/2024</DATE_KVIT><TIME_KVIT>11:15:00</TIME_KVIT>" &
                          "<SIZE_ES>2048</SIZE_ES><OPER>Петрова</OPER><TEL_OPER>200</TEL_OPER></KVIT>", New Text.UTF8Encoding(False))
        Dim main = MainWindow()
        Dim kept = Common.gPathToES172U_KVIT
        Common.gPathToES172U_KVIT = kvitDir
        Try
            Using answers = New ModalAnswers().Answer(Of Frm172U_ES_KVIT)(Sub(f) f.btnSaveKvitok.PerformClick())
                Run(main, "mnu172U_ES_Kvit_Click")
                Assert.True(answers.Texts.Count = 1 AndAlso answers.Texts(0).Contains("Приём квитанций осуществлён успешно."), String.Join(" | ", answers.Texts))
            End Using
        Finally
            CloseMainWindow()
            Common.gPathToES172U_KVIT = kept
        End Try
        Dim details = Rows(db.ConnectionString(), "U172_ES_DETAILS_SELECT_BY_FILE_ID", "@FILE_ID", fileId).Rows.Cast(Of DataRow).ToList()
        Dim taken = details.Single(Function(r) r("ND").ToString() = es)
        Assert.Equal("0", taken("STATUS_CHECK").ToString())
        Assert.Equal(#3/6/2024 11:15:00 AM#, CDate(taken("D_REPLY")))
        Assert.Equal(receipt, taken("REPLY_FILENAME").ToString())
        Assert.True(TypeOf details.Single(Function(r) r("ND").ToString() = other)("D_REPLY") Is DBNull)
        Assert.True(File.Exists(Path.Combine(kvitDir, Date.Today.ToString("dd.MM.yyyy"), receipt)))
    End Sub
End Class
