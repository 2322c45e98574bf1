Imports System.Data.SqlClient

' The database stand-in's procedures.tsv names each procedure once; where its answering line lacked a column the
' program reads that the line dropped from the file had, the column is answered again.
<Collection("Database")>
Public Class Db_DuplicatesTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ' 16.12 Review of a pre-loaded VBK (XML_VBK_CONTRACT_SELECT): section IV.I lists each record's note (D499,
    ' «Примечание») as the loader stored it.
    <Fact>
    Public Sub VbkReview_SectionIV1ShowsTheRecordsNote()
        Dim nPS = "2602" & New Random().Next(1000, 9999) & "/2222/0000/1/1"
        Dim xml = <TRANSPORT verspo="АСВК">
                      <THEADER date="05/12/2026" time="10:15:00" regn="2222/0000"><RepType>vbk_ei7</RepType><Bank>ПАО «Банк»</Bank>
                          <Pasport><%= nPS %></Pasport><Date>02/02/2026</Date></THEADER>
                      <TBODY><R1>
                          <Resident>ООО «Экспорт»</Resident><RegNum>1027700000001</RegNum><RegDate>15/05/2010</RegDate><Inn>7701234567/770101001</Inn>
                          <Table1><Rec><D101>Siemens AG</D101><D102>ГЕРМАНИЯ</D102><D103>276</D103></Rec></Table1>
                          <Table2><Rec><D104>K-16</D104><D105>20/01/2026</D105><D106></D106><D107>978</D107><D108>1500.50</D108><D109>31/12/2026</D109></Rec></Table2>
                          <Table3><Rec><D110>1</D110><D111>2222/0000</D111><D112></D112><D113>01/12/2026</D113><D114>6.1.1</D114></Rec></Table3>
                          <Razdel8/></R1><R2/><R3/><R4/><R5/></TBODY>
                  </TRANSPORT>
        Dim vbk = Insert(db.ConnectionString(), "XML_VBK_LOAD_VBK_CONTRACT_181_R4_R3_R2_R1_EI", "@XML_VBK_ID", "@XML_VBK", xml.ToString(),
                         "@FILENAME", "VBK" & nPS.Replace("/", "_") & ".xml", "@FILESIZE", 1)
        ' The section's record as the loader (FrmXmlDoc_PsLoad, Read_XmlDoc_Contract_181) sends it.
        Using con As New SqlConnection(db.ConnectionString())
            con.Open()
            Dim cmd As New SqlCommand("dbo.XML_VBK_PS_IV_I_VBK_INSERT", con) With {.CommandType = CommandType.StoredProcedure}
            Dim values As Object() = {"@BANK_ID", 1, "@XML_VBK_ID", vbk, "@D402", "10/06/2026", "@D403", "1", "@D404", "978", "@D405", "1500.50",
                                      "@D406", "01/07/2026", "@D407", "", "@D408", "", "@D499", "Оплата задержана банком контрагента",
                                      "@REGN0", "2222/0000", "@DATE", "05/12/2026"}
            For i = 0 To values.Length - 1 Step 2
                cmd.Parameters.AddWithValue(CStr(values(i)), values(i + 1))
            Next
            cmd.ExecuteNonQuery()
        End Using
        Dim note As Object = Nothing
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers()
                answers.Answer(Of FrmXmlDoc_ListView)(
                    Sub(f)
                        f.gridVBK.SetCurrentRow(f.gridVBK.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("XML_VBK_ID").Value) = vbk).Index)
                        Run(f, "bAccept_Click")
                    End Sub)
                ' The review starts the acceptance itself; the acceptance is left unanswered, the review ended.
                answers.Answer(Of FrmXmlDoc_Move)(Sub(m) Return)
                answers.Answer(Of FrmXmlDoc_UKContract)(
                    Sub(f)
                        note = f.gvVIOLATIONS_IV_I.Item("D499", 0).Value
                        f.DialogResult = DialogResult.Cancel
                    End Sub)
                Run(main, "mnuAcceptUKLoad_Click")
            End Using
        Finally
            CloseMainWindow()
        End Try
        Assert.Equal("Оплата задержана банком контрагента", note)
    End Sub
End Class
