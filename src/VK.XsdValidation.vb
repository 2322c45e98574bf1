' Checks a currency-control XML file against an embedded XSD and returns every problem found as a
' list of messages. The file is read as Windows-1251 text and parsed. The RepType value inside its
' single THEADER element selects the schema resource. Validation messages are then collected
' through a callback. Read, parse and schema-load exceptions become one prefixed message rather
' than propagating, so an empty list means the file passed.
Imports System.IO
Imports System.Text
Imports System.Xml
Imports System.Xml.Schema
Imports System.Xml.Linq
Imports BCCAS
Imports ClosedXML.Excel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.Threading.Thread

Partial Module VK

#Region "Валютный контроль. Инструкция №181-И"
    Public Function GetXSDValidationErrors(ByVal xmlFilePath As String) As List(Of String)
        Dim errors As New List(Of String)(5)
        Dim xmlContent As XDocument ' Новый объект XDocument
        Dim xpath As String
        Dim xsd As String

        Dim fileContent As String
        Try
            ' A read failure returns at once with just this message, so later steps never see
            ' missing content.
            fileContent = File.ReadAllText(xmlFilePath, Encoding.GetEncoding(1251))
        Catch ex As Exception
            errors.Add("Ошибка чтения файла: " & ex.Message)
            Return errors
        End Try

        Try
            xmlContent = XDocument.Parse(fileContent)
            ' Single throws unless exactly one THEADER descendant exists, which is reported as a
            ' structure error.
            Dim declaration As XElement = xmlContent.Root.Descendants("THEADER").Single
            xpath = GetXmlTagValue(declaration, "RepType", True)
        Catch ex As Exception
            errors.Add("Некорректная структура файла: " & ex.Message)
            Return errors
        End Try

        ' A RepType matching no case leaves this empty, so loading the schema below fails and is
        ' reported as a check error.
        xsd = ""

        Select Case xpath
            Case "vbk_ei7"
                xsd = My.Resources.vbk181_r4_ei
            Case "vbk_kr6"
                xsd = My.Resources.vbk181_r4_kr
            Case "vbk_ei6"
                xsd = My.Resources.vbk181_r3_ei
            Case "vbk_kr5"
                xsd = My.Resources.vbk181_r3_kr
            Case "vbk_ei5"
                xsd = My.Resources.vbk181_r2_ei
            Case "vbk_ei4"
                xsd = My.Resources.vbk181_r1_ei
            Case "vbk_kr4"
                xsd = My.Resources.vbk181_r1_kr
                '138
            Case "vbk_ei3"
                xsd = My.Resources.vbk138_r3_ei
            Case "vbk_kr3"
                xsd = My.Resources.vbk138_r3_kr
                'ps
            Case "ps_ei4"
                xsd = My.Resources.ps181_r1_ei
            Case "ps_kr4"
                xsd = My.Resources.ps181_r1_kr
                'ufts
            Case "ufts_vbk"
                xsd = My.Resources.ufts_vbk
            Case "ufts_vbk2"
                xsd = My.Resources.ufts_vbk2
        End Select

        Try
            Dim schemas As New XmlSchemaSet()
            Dim reader As XmlReader = XmlReader.Create(New IO.StringReader(xsd))
            schemas.Add("", reader)

            ' The handler appends every event, warnings included, so several messages can
            ' accumulate from one run.
            xmlContent.Validate(schemas, Sub(sender As Object, args As ValidationEventArgs) errors.Add(args.Message))
        Catch ex As Exception
            errors.Add("Ошибка проверки: " & ex.Message)
        End Try

        Return errors
    End Function
#End Region

End Module
