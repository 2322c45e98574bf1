' Across jobs: a UK registered on its card (6.2) has its VBK built by the program's own builder (the one 6.7, 13.17
' and 16.3 call), with the registration record the card saved, not one seeded for the test.

<Collection("Database")>
Public Class Jobs06_UkToVbkTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    <Fact>
    Public Sub UkRegisteredOnTheCard_HasItsRegistrationRecordInTheVbk() ' 6.2 then the VBK of 6.7 / 16.3
        Using jobs As New DocumentJobs(db)
            Jobs06_UkMoreTests.AddingTradeContract(jobs, True)
            Assert.Equal("Информация о постановке на учёт контракта добавлена в базу данных.", jobs.Messages.Last())
            Dim uk = jobs.Rows("UK_SELECT", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).Single()
            ' The counterparty of the UK's contract, as the builder's IN_PART_SELECT_BY_PS finds it here.
            Dim partner = jobs.Rows("IN_PART_SELECT", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).Single()
            jobs.Rows("IN_PART_UPDATE", "@PARTNER_ID", partner("PARTNER_ID"), "@PS_ID", uk("PS_ID"))
            Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "ukvbk_" & Guid.NewGuid().ToString("N"))
            IO.Directory.CreateDirectory(folder)
            ' The builder names its file folder & "\" & name, as it is here.
            Dim file = folder & "\VBK.xml"
            Try
                ReadBCCASSET()
                Assert.Equal(0, Make_XML_VBK_KONTRAKT_181I(CStr(uk("N_PS")), jobs.ResidentID, CInt(uk("PS_ID")), folder, "VBK.xml", Now))

                Dim vbk = IO.File.ReadAllText(file)
                Assert.Contains("<Pasport>" & CStr(uk("N_PS")) & "</Pasport>", vbk)
                Assert.Contains("<D111>" & gBankRegNumber & "</D111>", vbk)
            Finally
                IO.File.Delete(file)
                IO.Directory.Delete(folder, True)
            End Try
        End Using
    End Sub

End Class
