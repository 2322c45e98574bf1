' Stands in for the Windows kernel32 profile calls GetPrivateProfileString and
' WritePrivateProfileString (ANSI forms), with the same names and signatures, reading and writing
' the ini file itself: [sections] of key=value lines, names compared without regard to case,
' spaces around names and values dropped, one pair of enclosing quotes removed from a value read,
' lines starting with ";" ignored. Text goes in the system code page, as the ANSI calls do.
Imports System.IO
Imports System.Text

Public Module Kernel32

    Private ReadOnly s_lock As New Object

    ' Copies the value of lpKeyName in section lpApplicationName into lpReturnedString, cut to
    ' nSize - 1 characters, and returns the number of characters copied. A missing file, section
    ' or key gives lpDefault (trailing blanks dropped). With lpKeyName Nothing the section's key
    ' names are returned, with lpApplicationName Nothing the section names, each ended by a null
    ' character and the list by another (cut to nSize - 2 characters when it does not fit).
    Public Function GetPrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As StringBuilder, ByVal nSize As Int32, ByVal lpFileName As String) As Int32
        SyncLock s_lock
            Dim lines As List(Of String) = ReadLines(lpFileName)
            Dim result As String
            If lpApplicationName Is Nothing OrElse lpKeyName Is Nothing Then
                Dim names As New List(Of String)
                Dim inSection As Boolean = False
                For Each line As String In lines
                    Dim section As String = SectionName(line)
                    If section IsNot Nothing Then
                        inSection = lpApplicationName IsNot Nothing AndAlso SameName(section, lpApplicationName)
                        If lpApplicationName Is Nothing Then names.Add(section)
                    ElseIf inSection Then
                        Dim key As String = KeyName(line)
                        If key IsNot Nothing Then names.Add(key)
                    End If
                Next
                Return PutList(names, lpReturnedString, nSize)
            End If
            Dim at As Integer = FindKey(lines, lpApplicationName, lpKeyName)
            If at >= 0 Then
                result = lines(at).Substring(lines(at).IndexOf("="c) + 1).Trim()
                If result.Length >= 2 AndAlso (result(0) = """"c OrElse result(0) = "'"c) AndAlso result(result.Length - 1) = result(0) Then
                    result = result.Substring(1, result.Length - 2)
                End If
            Else
                result = If(lpDefault, "").TrimEnd(" "c)
            End If
            If nSize <= 0 Then Return 0
            If result.Length > nSize - 1 Then result = result.Substring(0, nSize - 1)
            lpReturnedString.Length = 0
            lpReturnedString.Append(result)
            Return result.Length
        End SyncLock
    End Function

    ' Sets lpKeyName to lpString in section lpApplicationName, adding the section and the key when
    ' missing and the file when it does not exist. lpString Nothing removes the key, lpKeyName
    ' Nothing the whole section. Returns 0 when the file cannot be written, otherwise 1.
    Public Function WritePrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Int32
        If lpApplicationName Is Nothing Then Return 0
        SyncLock s_lock
            Dim lines As List(Of String) = ReadLines(lpFileName)
            Dim start As Integer = FindSection(lines, lpApplicationName)
            If lpKeyName Is Nothing Then
                If start >= 0 Then lines.RemoveRange(start, SectionEnd(lines, start) - start)
            ElseIf lpString Is Nothing Then
                Dim at As Integer = FindKey(lines, lpApplicationName, lpKeyName)
                If at >= 0 Then lines.RemoveAt(at)
            Else
                Dim at As Integer = FindKey(lines, lpApplicationName, lpKeyName)
                If at >= 0 Then
                    lines(at) = lpKeyName.Trim() & "=" & lpString
                ElseIf start >= 0 Then
                    Dim last As Integer = SectionEnd(lines, start)
                    While last > start + 1 AndAlso lines(last - 1).Trim().Length = 0
                        last -= 1
                    End While
                    lines.Insert(last, lpKeyName.Trim() & "=" & lpString)
                Else
                    lines.Add("[" & lpApplicationName.Trim() & "]")
                    lines.Add(lpKeyName.Trim() & "=" & lpString)
                End If
            End If
            Try
                File.WriteAllText(lpFileName, String.Join(vbCrLf, lines) & If(lines.Count > 0, vbCrLf, ""), Encoding.Default)
            Catch ex As IOException
                Return 0
            Catch ex As UnauthorizedAccessException
                Return 0
            End Try
            Return 1
        End SyncLock
    End Function

    Private Function ReadLines(ByVal fileName As String) As List(Of String)
        If String.IsNullOrEmpty(fileName) OrElse Not File.Exists(fileName) Then Return New List(Of String)
        Return File.ReadAllLines(fileName, Encoding.Default).ToList()
    End Function

    Private Function SameName(ByVal a As String, ByVal b As String) As Boolean
        Return String.Equals(a.Trim(), b.Trim(), StringComparison.OrdinalIgnoreCase)
    End Function

    Private Function SectionName(ByVal line As String) As String
        Dim t As String = line.Trim()
        If t.StartsWith("[") AndAlso t.Contains("]") Then Return t.Substring(1, t.IndexOf("]"c) - 1).Trim()
        Return Nothing
    End Function

    Private Function KeyName(ByVal line As String) As String
        Dim t As String = line.Trim()
        If t.Length = 0 OrElse t.StartsWith(";") Then Return Nothing
        Dim eq As Integer = t.IndexOf("="c)
        Return If(eq < 0, t, t.Substring(0, eq).Trim())
    End Function

    Private Function FindSection(ByVal lines As List(Of String), ByVal section As String) As Integer
        For i As Integer = 0 To lines.Count - 1
            Dim name As String = SectionName(lines(i))
            If name IsNot Nothing AndAlso SameName(name, section) Then Return i
        Next
        Return -1
    End Function

    ' The index of the line after the section's last line.
    Private Function SectionEnd(ByVal lines As List(Of String), ByVal start As Integer) As Integer
        Dim i As Integer = start + 1
        While i < lines.Count AndAlso SectionName(lines(i)) Is Nothing
            i += 1
        End While
        Return i
    End Function

    Private Function FindKey(ByVal lines As List(Of String), ByVal section As String, ByVal key As String) As Integer
        Dim start As Integer = FindSection(lines, section)
        If start < 0 Then Return -1
        For i As Integer = start + 1 To SectionEnd(lines, start) - 1
            Dim name As String = KeyName(lines(i))
            If name IsNot Nothing AndAlso lines(i).Contains("=") AndAlso SameName(name, key) Then Return i
        Next
        Return -1
    End Function

    Private Function PutList(ByVal names As List(Of String), ByVal buffer As StringBuilder, ByVal nSize As Integer) As Integer
        Dim text As String = String.Concat(names.Select(Function(n) n & vbNullChar))
        buffer.Length = 0
        If nSize < 2 Then Return 0
        If text.Length > nSize - 2 Then
            text = text.Substring(0, nSize - 2)
            buffer.Append(text & vbNullChar & vbNullChar)
            Return nSize - 2
        End If
        buffer.Append(text & vbNullChar)
        Return text.Length
    End Function

End Module
