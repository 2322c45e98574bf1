' Group 10: electronic copies of documents (FrmMDI_GRAFIC_FILES) and the journal of incoming and outgoing
' documents (FrmLOG_IN_OUT).

<Collection("Database")>
Public Class Jobs10_ElectronicCopiesTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    Private Shared Function Payment(jobs As DocumentJobs, npp As Integer) As Integer
        Return jobs.Insert("OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", jobs.ResidentID, "@NPP", npp, "@D_REFER", New Date(2024, 3, npp),
                           "@DIRECTION", "1", "@VALP", "840", "@SUMP", 1D, "@VALK", "840", "@SUMK", 1D)
    End Function

    ''' <summary>An electronic copy (a link to a file) attached to a payment, as FrmGRAFIC_FILESD_NEW saves it.</summary>
    Private Shared Function Copy(jobs As DocumentJobs, oplID As Integer, name As String) As Integer
        Return jobs.Insert("GRAFIC_FILES_INSERT", "@FILES_ID", "@RESIDENT_ID", jobs.ResidentID, "@TYPE_DOC", "OPLATA", "@OPL_ID", oplID,
                           "@TYPE_SAVE", 1, "@NAME_DOC", name, "@NAME_PATH_URL", "/tmp/" & name & ".pdf")
    End Function

    Private Shared Function Listed(frm As FrmMDI_GRAFIC_FILES) As List(Of Integer)
        Return CType(frm.Table, DataGridView).Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("FILES_ID").Value)).ToList()
    End Function

    <Fact>
    Public Sub BrowseElectronicCopies_ListsTheCopiesOfTheCurrentPayment() ' 10.1
        Using jobs As New DocumentJobs(db)
            Dim first = Payment(jobs, 1)
            Dim second = Payment(jobs, 2)
            Dim copy = Copy(jobs, first, "Платёжное поручение")
            Copy(jobs, second, "Другое поручение")

            Dim payments = jobs.Open(Of FrmMDI_OPLATA)(MDI.MDIForm.Oplata)
            payments.Table.SetCurrentRow(New BCCAS.Data.PrimaryKey From {{"OPL_ID", first}})
            MDI.SelectDocument(MDI.MDIForm.Oplata)
            Dim frm = jobs.Open(Of FrmMDI_GRAFIC_FILES)(MDI.MDIForm.GraficFiles)

            Assert.Equal({copy}, Listed(frm))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteElectronicCopy_AfterTheUsersYes_RemovesIt() ' 10.4
        Using jobs As New DocumentJobs(db)
            Dim opl = Payment(jobs, 1)
            Dim copy = Copy(jobs, opl, "Платёжное поручение")
            jobs.Open(Of FrmMDI_OPLATA)(MDI.MDIForm.Oplata)
            Dim frm = jobs.Open(Of FrmMDI_GRAFIC_FILES)(MDI.MDIForm.GraficFiles)

            jobs.Answering(Sub() frm.Delete(), DialogResult.Yes)

            Assert.Equal(0, jobs.Rows("GRAFIC_FILES_SELECT_BY_ID", "@FILES_ID", copy).Rows.Count)
            Assert.Empty(Listed(frm))
        End Using
    End Sub

    <Fact>
    Public Sub InOutJournal_ListsTheEntriesAndDeletesOneAfterTheUsersYes() ' 10.5
        Using jobs As New DocumentJobs(db)
            Dim entry = jobs.Insert("LOG_IN_OUT_INSERT", "@LOG_ID", "@RESIDENT_ID", jobs.ResidentID, "@DIRECTION_LOG", "1",
                                    "@NUMBER_LOG", "15", "@DATE_LOG", New Date(2024, 6, 3), "@NAME_DOC", "Письмо клиента")
            Dim listed As List(Of Integer) = Nothing

            jobs.Driving(Of FrmLOG_IN_OUT)(
                Sub() DocumentJobs.Handler(FFrmMain, "mnuLogInOut_Click", Nothing, EventArgs.Empty),
                Sub(journal)
                    listed = CType(journal.gridLOG, DataGridView).Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("LOG_ID").Value)).ToList()
                    DocumentJobs.Handler(journal, "btnDelete_Click", Nothing, EventArgs.Empty)
                    journal.Close()
                End Sub,
                DialogResult.Yes)

            Assert.Contains(entry, listed)
            Assert.Equal(0, jobs.Rows("LOG_IN_OUT_SELECT").Select("LOG_ID = " & entry).Length)
        End Using
    End Sub

End Class
