' Stands in for ARJ32.EXE, the Windows ARJ archiver the program expects in its own folder (VK.FilesArchivesAndTuner.vb
' AddFileToArjArchive/AddFolderToArjArchive, VK.ArchivesPathsAndClipboard.vb GetArchiveFileNames/ArchiveFileConversion,
' FrmViewSendCB_PS.vb's Shell). It hands its command line on to Debian's arj (/usr/bin/arj), which
' makes and reads the same archives. The program's Windows paths are made Unix ones: backslashes
' become slashes and each part of a path is found without regard to case, as Windows finds it; a
' mask among the files to add is matched the same way. arj's console text comes back as ARJ32
' writes it, in code page 866 with CRLF line ends, and its exit code is returned.
Module Arj32

    Function Main(args As String()) As Integer
        Dim parts As New List(Of String)
        Dim nonSwitches = 0
        For Each arg In args
            If arg.StartsWith("-") Then
                parts.Add(arg)
                Continue For
            End If
            nonSwitches += 1
            ' The first word is the command and the second the archive; the rest are files or a folder.
            If nonSwitches = 1 Then
                parts.Add(arg)
            ElseIf nonSwitches > 2 AndAlso (arg.Contains("*") OrElse arg.Contains("?")) AndAlso Matches(arg).Any() Then
                parts.AddRange(Matches(arg))
            Else
                parts.Add(FindPath(arg))
            End If
        Next

        Dim info As New ProcessStartInfo("arj", String.Join(" ", parts.Select(Function(p) """" & p.Replace("""", "\""") & """"))) With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        Using arj = Process.Start(info)
            Dim text = arj.StandardOutput.ReadToEnd().Replace(vbCr, "").Replace(vbLf, vbCrLf)
            arj.WaitForExit()
            Dim bytes = Encoding.GetEncoding(866).GetBytes(text)
            Using out = Console.OpenStandardOutput()
                out.Write(bytes, 0, bytes.Length)
            End Using
            Return arj.ExitCode
        End Using
    End Function

    ' The path with slashes, each existing part spelled as it is on disk.
    Private Function FindPath(windowsPath As String) As String
        Dim unixPath = windowsPath.Replace("\"c, "/"c)
        If File.Exists(unixPath) OrElse Directory.Exists(unixPath) Then Return unixPath
        Dim names = unixPath.Split("/"c)
        Dim found = If(unixPath.StartsWith("/"), "/", "")
        For i = 0 To names.Length - 1
            Dim name = names(i)
            If name <> "" AndAlso Directory.Exists(If(found = "", ".", found)) Then
                Dim onDisk = Directory.GetFileSystemEntries(If(found = "", ".", found)).Select(Function(e) Path.GetFileName(e)).
                    FirstOrDefault(Function(e) String.Equals(e, name, StringComparison.OrdinalIgnoreCase))
                If onDisk IsNot Nothing Then name = onDisk
            End If
            found = If(found = "" OrElse found.EndsWith("/"), found & name, found & "/" & name)
        Next
        Return If(unixPath.EndsWith("/") AndAlso Not found.EndsWith("/"), found & "/", found)
    End Function

    ' The files a mask such as C:\OUT\*.XML names, matched without regard to case.
    Private Function Matches(mask As String) As IEnumerable(Of String)
        Dim full = FindPath(mask)
        Dim folder = Path.GetDirectoryName(full)
        If folder = "" Then folder = "."
        If Not Directory.Exists(folder) Then Return {}
        Dim name = Path.GetFileName(full)
        Dim pattern = If(name = "*.*", "", "^" & System.Text.RegularExpressions.Regex.Escape(name).Replace("\*", ".*").Replace("\?", ".") & "$")
        Return Directory.GetFiles(folder).Where(Function(f) System.Text.RegularExpressions.Regex.IsMatch(Path.GetFileName(f), pattern, System.Text.RegularExpressions.RegexOptions.IgnoreCase)).OrderBy(Function(f) f).ToList()
    End Function

End Module
