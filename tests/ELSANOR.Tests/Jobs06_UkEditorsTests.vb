' Group 6: the editors of registered contracts (УК) and deal passports (ПС), opened from the list window FrmMDI_UK.

<Collection("Database")>
Public Class Jobs06_UkEditorsTests
    ''' <summary>
    ''' Database fixture shared through the "Database" collection; each test wraps it in a new
    ''' DocumentJobs.
    ''' </summary>
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ''' <summary>
    ''' Passes the call on to Jobs06_UkMoreTests.Registered. With isContract 0 that method asks
    ''' RegisterUK for a credit agreement rather than a trade contract.
    ''' </summary>
    Private Shared Function Registered(jobs As DocumentJobs, nPS As String, Optional isContract As Integer = 1) As Integer
        Return Jobs06_UkMoreTests.Registered(jobs, nPS, isContract)
    End Function

    <Fact>
    Public Sub RecommendCreditAgreementFor4512U_SetsAndClearsTheMark() ' 6.8
        Using jobs As New DocumentJobs(db)
            ' a is the credit agreement whose card is edited. other is a second UK that gets a
            ' message in the same archive, so the card's grid has to leave that message out.
            Dim other = jobs.RegisterUK(), a = Registered(jobs, "24020001/1481/0000/2/1", isContract:=0)
            ' Sent under 4512-У, as the forming windows register them (Frm4512U_ESKR_ARJ, Frm4512U_ECKR_ARJ): the UK's ЭСКР message
            ' and ЭККР copy, each in its archive, and another UK's message in the same archive.
            Dim nPs = Function(ps As Integer) CStr(jobs.Rows("UK_SELECT", "@PS_ID", ps).Rows(0)("N_PS"))
            ' Eight hex characters of a fresh GUID make the archive file names unique to this run,
            ' so they can be matched in the grid text below.
            Dim tag = Guid.NewGuid().ToString("N").Substring(0, 8)
            ' Inserts an archive row of the given kind and returns the id that Insert gives back
            ' for "@FILE_ID". The file is named kind_tag.ARJ, so ESKR gives ESKR_ followed by the
            ' tag and .ARJ.
            Dim archive = Function(kind As String) jobs.Insert("U4512_" & kind & "_INSERT", "@FILE_ID", "@NUM_F", 1, "@DATE_F", Common.gBaseDate.Date, "@DATE_O", Common.gBaseDate.Date,
                                                              "@ARJFILENAME", kind & "_" & tag & ".ARJ", "@ARJFILEPATH", IO.Path.GetTempPath(), "@UID", BCCAS.Current.User.UID)
            Dim es = archive("ESKR"), ec = archive("ECKR")
            jobs.Rows("U4512_ESKR_DETAILS_INSERT", "@FILE_ID", es, "@RESIDENT_ID", jobs.ResidentID, "@PS_ID", a, "@N_PC", nPs(a), "@D_ES", Common.gBaseDate.Date,
                      "@D_ES_LAST_WRITE", Common.gBaseDate.Date, "@SIZE_ES", 100, "@ND", "ES-1", "@RC", 0)
            jobs.Rows("U4512_ESKR_DETAILS_INSERT", "@FILE_ID", es, "@RESIDENT_ID", jobs.ResidentID, "@PS_ID", other, "@N_PC", nPs(other), "@D_ES", Common.gBaseDate.Date,
                      "@D_ES_LAST_WRITE", Common.gBaseDate.Date, "@SIZE_ES", 100, "@ND", "ES-2", "@RC", 0)
            jobs.Rows("U4512_ECKR_DETAILS_INSERT", "@FILE_ID", ec, "@RESIDENT_ID", jobs.ResidentID, "@PS_ID", a, "@GF_FILES_ID", 0, "@N_PC", nPs(a), "@CHANGES_NUMBER", 0,
                      "@D_EC", Common.gBaseDate.Date, "@D_EC_LAST_WRITE", Common.gBaseDate.Date, "@SIZE_EC", 100, "@ND", "EC-1", "@RC", 0)
            ' The copy's receipt of acceptance, as the ЭККР details journal sets it for all the archive's copies.
            jobs.Rows("U4512_ECKR_DETAILS_UPDATE_STATUS", "@FILE_ID", ec, "@STATUS_CHECK", 0, "@UID", BCCAS.Current.User.UID, "@RC", 0)
            Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)
            ' Positions the list on a, so that Edit opens the credit agreement and not other.
            FrmMDI_UK.RefreshUK(BCCAS.Data.RowSelect.Down, a)
            Dim marked As Object = Nothing, messages As String() = Nothing, copies As String() = Nothing
            ' Reads whatever the grid is bound to through ListBindingHelper, then joins each row's
            ' ND, archive file name, receipt name and status text with spaces. This gives one
            ' comparable string per listed document.
            Dim listed = Function(card As Form, grid As String) DirectCast(ListBindingHelper.GetList(CType(Jobs06_UkMoreTests.Field(card, grid), DataGridView).DataSource), Collections.IList).
                Cast(Of DataRowView).Select(Function(r) r("ND").ToString() & " " & r("ARJFILENAME").ToString() & " " & r("PR_KVITOK_NAME").ToString() & " " & r("STATUS_CHECK_DESCR").ToString()).ToArray()

            jobs.Driving(Of FrmUK_Credit)(Sub() frm.Edit(),
                Sub(card) Jobs06_UkMoreTests.OnCard(card, Sub()
                                           ' «Ежедневная передача (4512-У)»: its tabs «Электронные сообщения» and «Электронные копии».
                                           CType(Jobs06_UkMoreTests.Field(card, "cmbVBKSection"), ComboBox).SelectedValue = "4512U"
                                           messages = listed(card, "gridES")
                                           copies = listed(card, "gridEC")
                                           ' The mark is read between the two clicks because
                                           ' btn4512Clear_Click sets D_REC_SEND_FTS back to NULL.
                                           ' The value is checked below for both states.
                                           DocumentJobs.Handler(card, "btn4512Rec_Click", card, EventArgs.Empty)
                                           marked = jobs.Rows("UK_SELECT", "@PS_ID", a).Rows(0)("D_REC_SEND_FTS")
                                           DocumentJobs.Handler(card, "btn4512Clear_Click", card, EventArgs.Empty)
                                       End Sub))

            ' Exactly these two messages, in this order: the recommendation first, then its
            ' removal.
            Assert.Equal({"УК успешно рекомендован к передаче в рамках 4512-У.", "Информация о рекомендации к передаче в рамках 4512-У успешно удалена."}, jobs.Messages)
            Assert.Equal(Common.gBaseDate.Date, CDate(marked).Date)
            Assert.True(IsDBNull(jobs.Rows("UK_SELECT", "@PS_ID", a).Rows(0)("D_REC_SEND_FTS")))
            ' Only ES-1 is listed, so the other UK's message in the same archive is filtered out.
            ' The copy's status reflects the STATUS_CHECK 0 update made above.
            Assert.Equal({"ES-1 ESKR_" & tag & ".ARJ Отправлен Отправлено (ожидает квитанции о принятии/непринятии)"}, messages)
            Assert.Equal({"EC-1 ECKR_" & tag & ".ARJ Отправлен Получена квитанция о принятии"}, copies)
        End Using
    End Sub

End Class
