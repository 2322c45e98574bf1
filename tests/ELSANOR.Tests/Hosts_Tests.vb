' The outside programs the jobs call, as their stand-ins (stubs/Arj, stubs/Notepad, stubs/Apps, stubs/Printer) take
' their place: what the tests read back from them (an archive's listing by Debian's arj, the stand-in processes the
' program started, the printer's PDF files).
Imports System.IO

Friend Module HostPrograms

    ''' <summary>The listing of an ARJ archive by Debian's arj (its exit code must be 0).</summary>
    Public Function ArjListing(archive As String) As String
        Using arj = Process.Start(New ProcessStartInfo("arj", "l """ & archive.Replace("\"c, "/"c) & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim listing = arj.StandardOutput.ReadToEnd()
            arj.WaitForExit()
            Assert.True(arj.ExitCode = 0, listing)
            Return listing
        End Using
    End Function

    ''' <summary>A new folder holding the files of an ARJ archive, taken out by Debian's arj.</summary>
    Public Function ArjExtracted(archive As String) As String
        Dim folder = Path.Combine(Path.GetTempPath(), "arj_out_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Using arj = Process.Start(New ProcessStartInfo("arj", "e -y """ & archive.Replace("\"c, "/"c) & """ """ & folder & "/""") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim output = arj.StandardOutput.ReadToEnd()
            arj.WaitForExit()
            Assert.True(arj.ExitCode = 0, output)
        End Using
        Return folder
    End Function

    ''' <summary>
    ''' The command lines (arguments after the program) of the running processes of a stand-in program that this
    ''' process (the program under test) started, by id.
    ''' </summary>
    Public Function Running(program As String) As Dictionary(Of Integer, String())
        Dim found As New Dictionary(Of Integer, String())
        For Each folder In Directory.GetDirectories("/proc")
            Dim id As Integer
            If Not Integer.TryParse(Path.GetFileName(folder), id) Then Continue For
            Dim args As String(), parent As String
            Try
                args = File.ReadAllText(Path.Combine(folder, "cmdline")).TrimEnd(ChrW(0)).Split(ChrW(0))
                parent = File.ReadAllLines(Path.Combine(folder, "status")).First(Function(l) l.StartsWith("PPid:")).Substring(5).Trim()
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
                Continue For
            End Try
            If parent <> CStr(Process.GetCurrentProcess().Id) Then Continue For
            Dim at = Array.FindIndex(args, Function(a) String.Equals(Path.GetFileName(a.Replace("\"c, "/"c)), program, StringComparison.OrdinalIgnoreCase))
            If at >= 0 Then found(id) = args.Skip(at + 1).ToArray()
        Next
        Return found
    End Function

    ''' <summary>
    ''' The command line of the process of the program started since 'before' was taken (waiting for it up to 20 s);
    ''' that process is ended once it has run a second, so a window of the stand-in is no longer shown.
    ''' </summary>
    Public Function Started(program As String, before As Dictionary(Of Integer, String())) As String()
        Dim until = Date.Now.AddSeconds(20)
        Do
            Dim now = Running(program).Where(Function(p) Not before.ContainsKey(p.Key)).ToList()
            If now.Count > 0 Then
                Threading.Thread.Sleep(1000)
                Dim state = File.ReadAllLines("/proc/" & now(0).Key & "/status").First(Function(l) l.StartsWith("State:"))
                Assert.False(state.Contains("zombie"), program & " ended at once")
                Process.GetProcessById(now(0).Key).Kill()
                Return now(0).Value
            End If
            Assert.True(Date.Now < until, program & " was not started")
            Threading.Thread.Sleep(200)
        Loop
    End Function

End Module

<Collection("Database")>
Public Class Hosts_Tests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ' 8.7 ВО → «Печать справки»: the certificate of the chosen operation goes to the default printer, the PDF printer
    ' of the printer stand-in (stubs/Printer), which writes it as a PDF file into its folder.
    <Fact>
    Public Sub PrintCurrencyOperationCertificate_PrintsToThePdfPrinter()
        Dim printed = "/var/spool/cups-pdf/" & Environment.UserName
        Dim started = Date.Now.AddSeconds(-1)
        Using jobs As New DocumentJobs(db)
            ' An operation of certificate 7 (form 181-И), as FrmSPR_VAL_OPRD_181I saves it.
            jobs.Insert("SPR_VAL_OPR_INSERT", "@VO_ID", "@RESIDENT_ID", jobs.ResidentID, "@SPR_ID", 7, "@PRIZ_138", "2", "@NPP", 1,
                        "@D_PRED", New Date(2024, 4, 2), "@N_UVED", "15", "@D_UVED", New Date(2024, 4, 1), "@D_SPR", New Date(2024, 4, 1),
                        "@DIRECTION", "1", "@KODOP", "10100", "@VALP", "840", "@SUMP", 1234.56D, "@VALK", "840", "@SUMK", 1234.56D,
                        "@N_DOG", "К-7", "@D_DOG", New Date(2024, 1, 10), "@PR_PRED_DOC", 4)
            ReadBCCASSET()
            Dim frm = jobs.Open(Of FrmMDI_VO)(MDI.MDIForm.VO)
            jobs.Answering(Sub() frm.Print())
            Assert.Empty(jobs.Messages)
        End Using
        ' cups-pdf writes the file once the job has gone through the print queue.
        Dim until = Date.Now.AddSeconds(60)
        Dim made As String() = {}
        While made.Length = 0 AndAlso Date.Now < until
            Threading.Thread.Sleep(500)
            made = If(Directory.Exists(printed), Directory.GetFiles(printed, "*.pdf").Where(Function(f) File.GetLastWriteTime(f) >= started).ToArray(), {})
        End While
        Dim pdf = File.ReadAllBytes(made.First())
        Assert.StartsWith("%PDF", Text.Encoding.ASCII.GetString(pdf, 0, 4))
        ' Every value is on the page, the sums and the contract's number (right of the first columns) too.
        Using pdfToText = Process.Start(New ProcessStartInfo("pdftotext", """" & made.First() & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim printedText = pdfToText.StandardOutput.ReadToEnd()
            Assert.Contains("1234,56", printedText)
            Assert.Contains("К-7", printedText)
        End Using
    End Sub

End Class
