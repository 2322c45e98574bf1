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
        Undefined = 10
    End Enum

    ''' <summary>Return codes of the stored procedures.</summary>
    Public Enum SPReturnValue
        SUCCESSFUL = 0
        CKK_PS_MOD_DOUBLE_N_PS_MOD = 30
        REGISTRATION_EVENT_FAILED = 50
        FAILED = 100
    End Enum

    ''' <summary>What the user does to a record.</summary>
    Public Enum Action
        None = 0
        Insert = 1
        Update = 2
        Delete = 3
    End Enum

    Public Enum ApplicationType
        BCCAS
        SubordinatedInstitutions
        RBD_Manager
    End Enum

    ''' <summary>The programs of the platform.</summary>
    Public Class Application
        Public Shared Function GetName(type As ApplicationType) As String
            Select Case type
                Case ApplicationType.SubordinatedInstitutions : Return "Подчинённые учреждения"
                Case ApplicationType.RBD_Manager : Return "Менеджер РБД"
                Case Else : Return "BCCAS"
            End Select
        End Function
    End Class

    ''' <summary>Temporary files and folders of the session.</summary>
    Public Module SpecialDirectory
        Private ReadOnly Property TempRoot As String
            Get
                Dim folder As String = Path.Combine(Path.GetTempPath(), Current.Application.Code)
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

    ''' <summary>Where the platform keeps its files.</summary>
    Public Module Configuration
        Public Enum Type
            BccasIni
            Local
        End Enum

        ''' <summary>The folder of the running program.</summary>
        Public ReadOnly Property StartupPath As String
            Get
                Return AppDomain.CurrentDomain.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar)
            End Get
        End Property

        ''' <summary>The program's ini file, beside it; both kinds are the same file here.</summary>
        Public Function GetFile(type As Type) As String
            Return Path.Combine(StartupPath, Current.Application.Code & ".ini")
        End Function
    End Module

    ''' <summary>Writes a key into a section of one of the platform's ini files.</summary>
    Public Module Inifile
        Public Sub Write(section As String, key As String, value As String, Optional type As Configuration.Type = Configuration.Type.BccasIni)
            IniFileText.WriteValue(Configuration.GetFile(type), section, key, value)
        End Sub
    End Module

    ''' <summary>The bank: its licence key kinds and options, and the branch change.</summary>
    Public Class Bank
        Public Enum KeyType
            None = 0
            Demo = 1
            Otkaz = 2
        End Enum

        <Flags>
        Public Enum OptionType
            None = 0
            UVED_RUB_VAL = 1
            V321_Verh = 2
        End Enum

        Public Shared ReadOnly Property ID As Integer
            Get
                Return Current.Bank.ID
            End Get
        End Property

        Public Shared Function GetOptionTypeName(type As OptionType) As String
            Select Case type
                Case OptionType.UVED_RUB_VAL : Return "Уведомления о зачислении рублей и валюты"
                Case OptionType.V321_Verh : Return "Проверка по 321-П"
                Case Else : Return type.ToString()
            End Select
        End Function

        ''' <summary>Lets the user pick another bank (branch) of his; False when declined or there is no other.</summary>
        Public Shared Function ChangeFilial() As Boolean
            Dim banks As List(Of Integer) = Current.User.Banks.Where(Function(b) b <> Current.Bank.ID).ToList()
            If banks.Count = 0 Then Return False
            Dim answer As String = Interaction.InputBox("Идентификатор Банка (Филиала Банка): " & String.Join(", ", banks), Current.Application.Name, CStr(banks(0)))
            Dim bankID As Integer
            If Not Integer.TryParse(answer, bankID) OrElse Not banks.Contains(bankID) Then Return False
            Current.ChangeBank(bankID)
            Return True
        End Function
    End Class

    ''' <summary>Helpers the older modules call.</summary>
    Public Module Common
        Public ReadOnly Property gBANK_ID As Integer
            Get
                Return Current.Bank.ID
            End Get
        End Property

        Public ReadOnly Property gBaseDate As Date
            Get
                Return Current.Date
            End Get
        End Property

        Public ReadOnly Property gCommandTimeout As Integer
            Get
                Return Current.Sql.Parameters.ExecuteTimeout
            End Get
        End Property

        Public ReadOnly Property gConString As System.Data.SqlClient.SqlConnection
            Get
                Return Current.Sql.Connection
            End Get
        End Property

        ''' <summary>"dd/MM/yyyy" or "dd-MM-yyyy" to "dd.MM.yyyy".</summary>
        Public Function ChangeSepDate(text As Object) As String
            Return CStr(text).Replace("/"c, "."c).Replace("-"c, "."c)
        End Function

        Public Function FormatApostropheForSQL(text As String) As String
            Return text.Replace("'", "''")
        End Function

        Public Function FormatDateForDDdotMMdotYYYY_HHMM(value As Date) As String
            Return value.ToString("dd.MM.yyyy HH:mm", CultureInfo.InvariantCulture)
        End Function

        ''' <summary>"dd.MM.yyyy[ HH:mm]" to the SQL literal 'yyyyMMdd[ HH:mm]'.</summary>
        Public Function FormatDateForSQL2(text As String) As String
            Dim value As Date = Date.ParseExact(text.Trim(), {"dd.MM.yyyy HH:mm", "dd.MM.yyyy"}, CultureInfo.InvariantCulture, DateTimeStyles.None)
            Return "'" & value.ToString(If(text.Trim().Length > 10, "yyyyMMdd HH:mm", "yyyyMMdd"), CultureInfo.InvariantCulture) & "'"
        End Function

        ''' <summary>"dd.MM.yyyy" to "yyyyMMdd", so that two dates compare as strings.</summary>
        Public Function FormatDateForEqual(text As String) As String
            Dim value As Date = Date.ParseExact(text.Trim(), "dd.MM.yyyy", CultureInfo.InvariantCulture)
            Return value.ToString("yyyyMMdd", CultureInfo.InvariantCulture)
        End Function

        Public Sub MsgError(text As String, caption As String)
            Message.Error(text, caption)
        End Sub

        ''' <summary>Makes the labels of the form bold.</summary>
        Public Sub SetLabelsBold(form As Control)
            For Each child As Control In form.Controls
                If TypeOf child Is Label Then child.Font = New Font(child.Font, FontStyle.Bold)
                If child.HasChildren Then SetLabelsBold(child)
            Next
        End Sub

        Public Enum UserOperations
            AddNew = 0
        End Enum
    End Module

End Namespace
