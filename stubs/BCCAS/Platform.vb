' Stands in for the platform library BCCAS: its smaller members (statuses, folders, configuration, ini file,
' the bank's key types, common helpers).
Imports System.Globalization
Imports System.IO
Imports System.Reflection

Namespace BCCAS

    ''' <summary>Outcome of an operation, as shown by Message.ByType.</summary>
    Public Enum OperationStatus
        Success = 0
        OK = 0
        Complete = 0
        Completed = 0
        ' The registered-contracts window takes Undefined for the success of its own steps (FrmMDI_UK).
        Undefined = 0
        Info = 1
        Warning = 2
        WarningMessage = 2
        [Error] = 3
        Error1 = 3
        ErrorMessage = 3
        Failure = 3
        Fail = 3
        ServerError = 3
        EXECUTE_ERROR = 3
        Bug = 3
        IgnorableError = 4
        NoEditingError = 5
        NoClearError = 6
        Cancelled = 7
        ByPass = 8
        Blocked = 9
    End Enum

    ''' <summary>Return codes of the stored procedures.</summary>
    Public Enum SPReturnValue
        SUCCESSFUL = 0
        CKK_PS_MOD_DOUBLE_N_PS_MOD = 30
        REGISTRATION_EVENT_FAILED = 50
        FAILED = 100
    End Enum

    ''' <summary>What the user does to a record; the program passes its own Action values here, so Insert is 0 as there.</summary>
    Public Enum Action
        Insert = 0
        Add = 0
    End Enum

    Public Enum ApplicationType
        BCCAS
        SubordinatedInstitutions
        RBD_Manager
    End Enum


    ''' <summary>Temporary files and folders of the session.</summary>
    Public Module SpecialDirectory
        Private ReadOnly Property TempRoot As String
            Get
                Dim folder As String = Path.Combine(Path.GetTempPath(), Application.ApplicationInfo.Code)
                Directory.CreateDirectory(folder)
                Return folder
            End Get
        End Property

        ''' <summary>Full path of a new file of that name in a fresh temporary folder (the file is not created).</summary>
        Public Function CreateTempFile(fileName As String) As String
            Dim folder As String = Path.Combine(TempRoot, Guid.NewGuid().ToString("N"))
            Directory.CreateDirectory(folder)
            Return Path.Combine(folder, Path.GetFileName(fileName))
        End Function

        ''' <summary>Creates an empty temporary folder of that name and returns its full path.</summary>
        Public Function CreateTempFolder(folderName As String) As String
            Dim folder As String = Path.Combine(TempRoot, Guid.NewGuid().ToString("N"), folderName)
            Directory.CreateDirectory(folder)
            Return folder
        End Function
    End Module

    ''' <summary>Where the platform keeps its files (a class, so that its Type stays inside it).</summary>
    Public NotInheritable Class Configuration
        Public Enum Type
            BccasIni
            Local
        End Enum

        ''' <summary>The folder of the running program.</summary>
        Public Shared ReadOnly Property StartupPath As String
            Get
                Return AppDomain.CurrentDomain.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar)
            End Get
        End Property

        ''' <summary>The program's ini file, beside it; both kinds are the same file here.</summary>
        Public Shared Function GetFile(type As Type) As String
            Return Path.Combine(StartupPath, Application.ApplicationInfo.Code & ".ini")
        End Function
    End Class

    ''' <summary>The program's ini file: keys of the section [application code], and keys of any section. Its members are
    ''' shared (Current.Inifile is an instance of it).</summary>
    Public Class Inifile
        Friend Sub New()
        End Sub

        Public Shared Function Read(key As String, defaultValue As String) As String
            Dim value As String = IniFileText.ReadValue(Configuration.GetFile(Configuration.Type.BccasIni), Application.ApplicationInfo.Code, key)
            Return If(value, defaultValue)
        End Function

        Public Shared Function ReadInt(key As String, defaultValue As Integer) As Integer
            Dim result As Integer
            If Integer.TryParse(Read(key, ""), result) Then Return result
            Return defaultValue
        End Function

        Public Shared Sub Write(key As String, value As Object)
            IniFileText.WriteValue(Configuration.GetFile(Configuration.Type.BccasIni), Application.ApplicationInfo.Code, key, CStr(value))
        End Sub

        Public Shared Sub Write(section As String, key As String, value As String, Optional type As Configuration.Type = Configuration.Type.BccasIni)
            IniFileText.WriteValue(Configuration.GetFile(type), section, key, value)
        End Sub
    End Class

    ''' <summary>Reads and writes keys of an ini file ([section] and key=value lines, UTF-8).</summary>
    Friend Module IniFileText
        Private ReadOnly _lock As New Object()

        Friend Function ReadValue(path As String, section As String, key As String) As String
            SyncLock _lock
                If Not File.Exists(path) Then Return Nothing
                Dim inSection As Boolean = False
                For Each line As String In File.ReadAllLines(path)
                    Dim text As String = line.Trim()
                    If text.StartsWith("[") AndAlso text.EndsWith("]") Then
                        inSection = String.Equals(text.Substring(1, text.Length - 2).Trim(), section, StringComparison.OrdinalIgnoreCase)
                    ElseIf inSection Then
                        Dim eq As Integer = text.IndexOf("="c)
                        If eq > 0 AndAlso String.Equals(text.Substring(0, eq).Trim(), key, StringComparison.OrdinalIgnoreCase) Then
                            Return text.Substring(eq + 1).Trim()
                        End If
                    End If
                Next
                Return Nothing
            End SyncLock
        End Function

        Friend Sub WriteValue(path As String, section As String, key As String, value As String)
            SyncLock _lock
                Dim lines As New List(Of String)
                If File.Exists(path) Then lines.AddRange(File.ReadAllLines(path))
                Dim sectionStart As Integer = -1, sectionEnd As Integer = lines.Count
                For i As Integer = 0 To lines.Count - 1
                    Dim text As String = lines(i).Trim()
                    If text.StartsWith("[") AndAlso text.EndsWith("]") Then
                        If sectionStart >= 0 Then
                            sectionEnd = i
                            Exit For
                        End If
                        If String.Equals(text.Substring(1, text.Length - 2).Trim(), section, StringComparison.OrdinalIgnoreCase) Then sectionStart = i
                    End If
                Next
                Dim entry As String = key & "=" & value
                If sectionStart < 0 Then
                    lines.Add("[" & section & "]")
                    lines.Add(entry)
                Else
                    Dim found As Boolean = False
                    For i As Integer = sectionStart + 1 To sectionEnd - 1
                        Dim text As String = lines(i).Trim()
                        Dim eq As Integer = text.IndexOf("="c)
                        If eq > 0 AndAlso String.Equals(text.Substring(0, eq).Trim(), key, StringComparison.OrdinalIgnoreCase) Then
                            lines(i) = entry
                            found = True
                            Exit For
                        End If
                    Next
                    If Not found Then lines.Insert(sectionEnd, entry)
                End If
                Dim folder As String = System.IO.Path.GetDirectoryName(path)
                If Not String.IsNullOrEmpty(folder) Then Directory.CreateDirectory(folder)
                File.WriteAllLines(path, lines)
            End SyncLock
        End Sub
    End Module


    ''' <summary>Helpers the older modules call.</summary>
    Public NotInheritable Class Common
        Public Shared ReadOnly Property gBANK_ID As Integer
            Get
                Return Bank.ID
            End Get
        End Property

        Public Shared ReadOnly Property gBaseDate As Date
            Get
                Return Current.Date
            End Get
        End Property

        Public Shared ReadOnly Property gCommandTimeout As Integer
            Get
                Return Security.Sql.Parameters.ExecuteTimeout
            End Get
        End Property

        Public Shared ReadOnly Property gConString As System.Data.SqlClient.SqlConnection
            Get
                Return Security.Sql.Connection
            End Get
        End Property

        ''' <summary>"dd/MM/yyyy" or "dd-MM-yyyy" to "dd.MM.yyyy".</summary>
        Public Shared Function ChangeSepDate(text As Object) As String
            Return CStr(text).Replace("/"c, "."c).Replace("-"c, "."c)
        End Function

        Public Shared Function FormatApostropheForSQL(text As String) As String
            Return text.Replace("'", "''")
        End Function

        Public Shared Function FormatDateForDDdotMMdotYYYY_HHMM(value As Date) As String
            Return value.ToString("dd.MM.yyyy HH:mm", CultureInfo.InvariantCulture)
        End Function

        ''' <summary>"dd.MM.yyyy[ HH:mm]" to the SQL literal 'yyyyMMdd[ HH:mm]'.</summary>
        Public Shared Function FormatDateForSQL2(text As String) As String
            Dim value As Date = Date.ParseExact(text.Trim(), {"dd.MM.yyyy HH:mm", "dd.MM.yyyy"}, CultureInfo.InvariantCulture, DateTimeStyles.None)
            Return "'" & value.ToString(If(text.Trim().Length > 10, "yyyyMMdd HH:mm", "yyyyMMdd"), CultureInfo.InvariantCulture) & "'"
        End Function

        ''' <summary>"dd.MM.yyyy" to "yyyyMMdd", so that two dates compare as strings.</summary>
        Public Shared Function FormatDateForEqual(text As String) As String
            Dim value As Date = Date.ParseExact(text.Trim(), "dd.MM.yyyy", CultureInfo.InvariantCulture)
            Return value.ToString("yyyyMMdd", CultureInfo.InvariantCulture)
        End Function

        Public Shared Sub MsgError(text As String, caption As String)
            Message.Error(text, caption)
        End Sub

        ''' <summary>Makes the labels of the form bold.</summary>
        Public Shared Sub SetLabelsBold(form As Control)
            For Each child As Control In form.Controls
                If TypeOf child Is Label Then child.Font = New Font(child.Font, FontStyle.Bold)
                If child.HasChildren Then SetLabelsBold(child)
            Next
        End Sub

        Public Enum UserOperations
            AddNew = 0
        End Enum
    End Class

End Namespace
