Imports System.IO
Imports DocumentFormat.OpenXml.Packaging

' The printed forms: a FrmReportViewer.Print_ routine hands its report the rows and the parameters,
' and the report shows them in the form's viewer and writes them to the exported file.
<Collection("Database")>
Public Class ReportTests

    ' The exchange with the currency control agent: the routine reads the received XML file (with
    ' its schema beside it), shows the loan's page in the window, then saves it as a Word file named
    ' after the XML file and the PS.
    <Fact>
    Public Sub PrintSelnezoShowsAndExportsTheRowsOfTheReceivedFile()
        Dim folder = Path.Combine(Path.GetTempPath(), "ELSANOR_reports_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim data As New DataSet("PS")
        Dim ps = data.Tables.Add("U_PS")
        ps.Columns.Add("PS_ID", GetType(Integer))
        ps.Columns.Add("N_PS", GetType(String))
        ps.Rows.Add(42, "11110001/1481/0000/2/1")
        ps.Rows.Add(42, "11110001/1481/0000/2/2")
        Dim xmlName = "X_123456789ABCDEFGH.xml"
        Dim xml = Path.Combine(folder, xmlName)
        data.WriteXmlSchema(xml & ".s")
        data.WriteXml(xml)
        ' The routine appends a backslash to the folder and takes 8 characters of the XML name.
        Dim exported = folder & "\" & "X_ABCDEFGH_PS_42.doc"
        Try
            Using form As New FrmReportViewer(), closer As New Timer With {.Interval = 1000}
                ' The routine reports its errors in a message box: close it, the asserts tell.
                AddHandler closer.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(f) f IsNot form).ToList().ForEach(Sub(f) f.Close())
                closer.Start()
                form.Show()
                FrmReportViewer.Print_SELNEZO(New PS_Credit_SELNEZO(), "42", "0", xml, "Резидент", "WINDOWS", folder, "0", xmlName)
                Dim shown = form.CrystalReportViewer3.Controls(0).Text
                Assert.Contains("11110001/1481/0000/2/1", shown)
                Assert.Contains("11110001/1481/0000/2/2", shown)
                Assert.Contains("NAMEB = " & ELSANOR.Common.gBankName.Trim(), shown)

                FrmReportViewer.Print_SELNEZO(New PS_Credit_SELNEZO(), "42", "0", xml, "Резидент", "FILE", folder, "0", xmlName)
            End Using
            Using doc = WordprocessingDocument.Open(exported, False)
                Dim text = doc.MainDocumentPart.Document.Body.InnerText
                Assert.Contains("11110001/1481/0000/2/1", text)
                Assert.Contains("11110001/1481/0000/2/2", text)
            End Using
        Finally
            File.Delete(exported)
            Directory.Delete(folder, True)
        End Try
    End Sub

End Class
