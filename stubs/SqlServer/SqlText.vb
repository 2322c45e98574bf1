' Stands in for Microsoft SQL Server: the only SQL text the program sends, `EXECUTE [dbo.]NAME @P = literal, ...`
' and `SELECT [dbo].[FUNCTION] (literal, ...) AS ALIAS`, with literals NULL, numbers, 'text' ('' escaped),
' 'yyyymmdd[ hh:mm[:ss]]' dates and @placeholders.
Imports System.Text.RegularExpressions

''' <summary>One argument of a call: by name, or by position (Name "#n").</summary>
Public Class SqlArg
    Public Name As String
    Public Value As Object = DBNull.Value
    Public Placeholder As String
    Public Type As TdsType
    Public IsOutput As Boolean
    Public Ordinal As Integer
End Class

Public Class SqlCall
    Public Name As String
    Public IsSelect As Boolean
    Public IsRpc As Boolean
    Public [Alias] As String
    Public ReadOnly Args As New List(Of SqlArg)
End Class

Public Class SqlText
    Private ReadOnly s As String
    Private i As Integer

    Private Sub New(text As String)
        s = text
    End Sub

    ''' <summary>A procedure or parameter name without @, brackets, owner or case.</summary>
    Public Shared Function CleanName(name As String) As String
        Dim n = name.Trim().Replace("[", "").Replace("]", "").TrimStart("@"c)
        If n.StartsWith("dbo.", StringComparison.OrdinalIgnoreCase) Then n = n.Substring(4)
        Return n.ToUpperInvariant()
    End Function

    Public Shared Function Parse(text As String) As SqlCall
        Return New SqlText(text).ParseCall()
    End Function

    Private Sub SkipSpace()
        While i < s.Length AndAlso (Char.IsWhiteSpace(s(i)) OrElse s(i) = ";"c)
            i += 1
        End While
    End Sub

    Private Function Word() As String
        SkipSpace()
        Dim start = i
        While i < s.Length AndAlso (Char.IsLetterOrDigit(s(i)) OrElse s(i) = "_"c OrElse s(i) = "@"c OrElse s(i) = "#"c)
            i += 1
        End While
        Return s.Substring(start, i - start)
    End Function

    ''' <summary>A name such as X, dbo.X or [dbo].[X].</summary>
    Private Function ObjectName() As String
        SkipSpace()
        Dim sb As New StringBuilder()
        While i < s.Length
            If s(i) = "["c Then
                Dim close = s.IndexOf("]"c, i)
                sb.Append(s.Substring(i + 1, close - i - 1))
                i = close + 1
            ElseIf Char.IsLetterOrDigit(s(i)) OrElse s(i) = "_"c OrElse s(i) = "."c Then
                sb.Append(s(i))
                i += 1
            Else
                Exit While
            End If
        End While
        Return CleanName(sb.ToString())
    End Function

    Private Function Peek() As Char
        SkipSpace()
        Return If(i < s.Length, s(i), ChrW(0))
    End Function

    Private Sub Expect(c As Char)
        If Peek() <> c Then Throw New FormatException("Incorrect syntax near '" & s.Substring(Math.Min(i, s.Length)) & "': '" & c & "' expected.")
        i += 1
    End Sub

    Private Function ParseCall() As SqlCall
        Dim verb = Word().ToUpperInvariant()
        Dim c As New SqlCall()
        If verb = "EXECUTE" OrElse verb = "EXEC" Then
            c.Name = ObjectName()
            Do
                If Peek() = ChrW(0) Then Exit Do
                Dim a As New SqlArg With {.Ordinal = c.Args.Count}
                If Peek() = "@"c Then
                    Dim save = i
                    Dim n = Word()
                    If Peek() = "="c Then
                        i += 1
                        a.Name = CleanName(n)
                    Else
                        i = save
                    End If
                End If
                If a.Name Is Nothing Then a.Name = "#" & c.Args.Count
                ReadValue(a)
                If Peek() = "O"c OrElse Peek() = "o"c Then Word()
                c.Args.Add(a)
                If Peek() = ","c Then i += 1 Else Exit Do
            Loop
        ElseIf verb = "SELECT" Then
            c.IsSelect = True
            c.Name = ObjectName()
            Expect("("c)
            If Peek() <> ")"c Then
                Do
                    Dim a As New SqlArg With {.Name = "#" & c.Args.Count, .Ordinal = c.Args.Count}
                    ReadValue(a)
                    c.Args.Add(a)
                    If Peek() = ","c Then i += 1 Else Exit Do
                Loop
            End If
            Expect(")"c)
            If Word().ToUpperInvariant() = "AS" Then c.Alias = ObjectName()
        Else
            Throw New FormatException("Incorrect syntax near '" & verb & "'. Only EXECUTE and SELECT of a function are served.")
        End If
        SkipSpace()
        If i < s.Length Then Throw New FormatException("Incorrect syntax near '" & s.Substring(i) & "'.")
        Return c
    End Function

    Private Shared ReadOnly DateLiteral As New Regex("^\d{8}( \d{2}:\d{2}(:\d{2})?)?$")

    Private Sub ReadValue(a As SqlArg)
        Dim ch = Peek()
        If ch = "N"c AndAlso i + 1 < s.Length AndAlso s(i + 1) = "'"c Then i += 1 : ch = "'"c
        If ch = "'"c Then
            i += 1
            Dim sb As New StringBuilder()
            Do
                If i >= s.Length Then Throw New FormatException("Unclosed quotation mark after the character string '" & sb.ToString() & "'.")
                If s(i) = "'"c Then
                    If i + 1 < s.Length AndAlso s(i + 1) = "'"c Then
                        sb.Append("'"c) : i += 2
                    Else
                        i += 1 : Exit Do
                    End If
                Else
                    sb.Append(s(i)) : i += 1
                End If
            Loop
            Dim text = sb.ToString()
            Dim n = If(a.Name, "")
            If DateLiteral.IsMatch(text) AndAlso (n.StartsWith("D_") OrElse n.Contains("DATE") OrElse n.StartsWith("#")) Then
                a.Value = TdsType.ToDate(text)
            Else
                a.Value = text
            End If
            Return
        End If
        If ch = "@"c Then
            a.Placeholder = CleanName(Word())
            Return
        End If
        Dim start = i
        While i < s.Length AndAlso s(i) <> ","c AndAlso s(i) <> ")"c AndAlso Not Char.IsWhiteSpace(s(i))
            i += 1
        End While
        Dim token = s.Substring(start, i - start)
        Dim iv As Integer, lv As Long, dv As Decimal
        If token.Equals("NULL", StringComparison.OrdinalIgnoreCase) OrElse token.Equals("DEFAULT", StringComparison.OrdinalIgnoreCase) Then
            a.Value = DBNull.Value
        ElseIf Integer.TryParse(token, NumberStyles.AllowLeadingSign, CultureInfo.InvariantCulture, iv) Then
            a.Value = iv
        ElseIf Long.TryParse(token, NumberStyles.AllowLeadingSign, CultureInfo.InvariantCulture, lv) Then
            a.Value = lv
        ElseIf Decimal.TryParse(token, NumberStyles.Float, CultureInfo.InvariantCulture, dv) Then
            a.Value = dv
        ElseIf token = "" Then
            Throw New FormatException("Incorrect syntax near '" & s.Substring(i) & "'.")
        Else
            a.Value = token
        End If
    End Sub

End Class
