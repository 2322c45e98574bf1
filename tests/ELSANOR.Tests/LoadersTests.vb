Imports System.IO
Imports System.Data.SqlClient
Imports System.Xml

' Сервис → Загрузка информации из внешних систем → XML-файлы формата АСВКБ: FrmXMLLoad reads the file,
' checks every record and loads it through IMPORT_EXPORT_DATA, against the database stand-in.
<Collection("Database")>
Public Class LoadersTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ' A client record of the file arrives as a client of the bank, and the file marks it as added,
    ' so loading the same file again leaves it alone.
    <Fact>
    Public Sub XmlFileClientIsLoadedAndMarkedAsAdded()
        Dim folder = Path.Combine(Path.GetTempPath(), "ELSANOR_loaders_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim xml = Path.Combine(folder, "clients.xml")
        File.WriteAllText(xml,
            "<?xml version=""1.0"" encoding=""utf-8""?>" & vbCrLf &
            "<RECORDS ver_app=""ASVKB"" ver=""2.0"">" &
            "<RESIDENTS><RESIDENTS__NAMER>ООО Загружаемый клиент</RESIDENTS__NAMER>" &
            "<RESIDENTS__INN>7701234567</RESIDENTS__INN><RESIDENTS__KPP>770101001</RESIDENTS__KPP>" &
            "<RESIDENTS__DGREG>2010-05-17</RESIDENTS__DGREG></RESIDENTS>" &
            "</RECORDS>")

        Using form As New FrmXMLLoad(), closer As New Timer With {.Interval = 200}
            ' Settings not found, the end of the load and the protocol viewer are reported in message boxes.
            AddHandler closer.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(f) f IsNot form).ToList().ForEach(Sub(f) f.Close())
            closer.Start()
            form.Show()
            form.tbNameXmlFile.Text = xml
            form.tbPathProtocol.Text = folder
            form.ChkRESIDENTS.Checked = True
            form.btnLoad.PerformClick()
            closer.Stop()
        End Using

        Using con As New SqlConnection(db.ConnectionString())
            con.Open()
            Dim cmd As New SqlCommand("RESIDENTS_SELECT", con) With {.CommandType = CommandType.StoredProcedure}
            cmd.Parameters.AddWithValue("@INN", "7701234567")
            Dim names As New List(Of String)
            Using r = cmd.ExecuteReader()
                While r.Read()
                    names.Add(CStr(r("NAMER")))
                End While
            End Using
            Assert.Equal("ООО Загружаемый клиент", Assert.Single(names))
        End Using

        Dim marked As New XmlDocument()
        marked.Load(xml)
        Assert.Equal("0", marked.SelectSingleNode("RECORDS/RESIDENTS/SYSTEM__PR_ADD_ITEM").InnerText)
        Directory.Delete(folder, True)
    End Sub

End Class
