Imports System.IO
Imports System.Reflection
Imports System.Resources

' The program's embedded resources: the forms' .resx (ComponentResourceManager), My.Resources and
' the XSD check of the files the program writes for the bank of Russia.
Public Class ResourceTests

    Private Shared ReadOnly Program As Assembly = GetType(ELSANOR.VK).Assembly

    Private Shared Function MissingResource(ex As Exception) As Exception
        While ex IsNot Nothing
            If TypeOf ex Is MissingManifestResourceException Then Return ex
            ex = ex.InnerException
        End While
        Return Nothing
    End Function

    ' Every form the program builds finds its own .resources: a missing manifest throws in
    ' InitializeComponent. Other failures (platform, database) are not this test's concern; a
    ' message box a constructor raises is closed by the timer.
    <Fact>
    Public Sub EveryFormFindsItsResources()
        Dim missing As New List(Of String)
        Dim forms = Program.GetTypes().Where(Function(t) GetType(Form).IsAssignableFrom(t) AndAlso Not t.IsAbstract AndAlso t.GetConstructor(Type.EmptyTypes) IsNot Nothing).ToList()
        Assert.NotEmpty(forms)
        Using closer As New Timer With {.Interval = 1000}
            AddHandler closer.Tick, Sub() Application.OpenForms.Cast(Of Form).ToList().ForEach(Sub(f) f.Close())
            closer.Start()
            For Each t In forms
                Try
                    Using f = CType(Activator.CreateInstance(t), Form)
                    End Using
                Catch ex As Exception
                    Dim m = MissingResource(ex)
                    If m IsNot Nothing Then missing.Add(t.Name & ": " & m.Message)
                End Try
            Next
        End Using
        Assert.Empty(missing)
    End Sub

    ' Every My.Resources entry loads; the Excel templates are workbooks holding the names the
    ' reports fill.
    <Fact>
    Public Sub MyResourcesLoad()
        Dim module_ = Program.GetType("ELSANOR.My.Resources.Resources")
        For Each p In module_.GetProperties(BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public)
            If p.Name = "ResourceManager" OrElse p.Name = "Culture" Then Continue For
            Assert.True(p.GetValue(Nothing) IsNot Nothing, p.Name)
        Next
        Dim template = CType(module_.GetProperty("WARN_173_19_1_2", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing), Byte())
        Using wb As New ClosedXML.Excel.XLWorkbook(New MemoryStream(template))
            Assert.Equal(1, wb.NamedRange("NAMER").Ranges.First().FirstCell().Address.ColumnNumber)
            Assert.NotNull(wb.NamedRange("SUM_VOZV"))
            Assert.NotNull(wb.NamedRange("REPORT_DATE"))
        End Using
    End Sub

    ' A file of the kind the program writes validates against the schema its RepType picks; a
    ' file with another root is reported.
    <Fact>
    Public Sub WrittenFilePassesItsSchema()
        Dim path = IO.Path.GetTempFileName()
        Try
            File.WriteAllText(path, "<?xml version=""1.0"" encoding=""windows-1251""?>" & vbCrLf &
                              "<TRANSPORT verspo=""ELSANOR""><THEADER><RepType>vbk_ei7</RepType></THEADER><TBODY><R1/></TBODY></TRANSPORT>",
                              Text.Encoding.GetEncoding(1251))
            Assert.Empty(ELSANOR.VK.GetXSDValidationErrors(path))
            File.WriteAllText(path, "<OTHER><THEADER><RepType>ps_kr4</RepType></THEADER></OTHER>", Text.Encoding.GetEncoding(1251))
            Assert.NotEmpty(ELSANOR.VK.GetXSDValidationErrors(path))
        Finally
            File.Delete(path)
        End Try
    End Sub

End Class
