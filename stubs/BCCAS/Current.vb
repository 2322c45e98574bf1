' Stands in for the platform library BCCAS: the session context. The platform's sign-in is not rebuilt:
' the session signs in from its settings (see Settings.vb) and loads the bank and the user's banks from the
' database; when the database cannot be reached the fields keep plain defaults from the settings.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection

Namespace BCCAS
    Public Module Current

        Private _bank As CurrentBank
        Private _user As CurrentUser
        Private _sql As CurrentSql
        Private _inifile As CurrentIniFile
        Private _application As CurrentApplication
        Private ReadOnly _lock As New Object()

        Public ReadOnly Property Bank As CurrentBank
            Get
                SignIn()
                Return _bank
            End Get
        End Property

        Public ReadOnly Property User As CurrentUser
            Get
                SignIn()
                Return _user
            End Get
        End Property

        Public ReadOnly Property Sql As CurrentSql
            Get
                SyncLock _lock
                    If _sql Is Nothing Then _sql = New CurrentSql()
                    Return _sql
                End SyncLock
            End Get
        End Property

        Public ReadOnly Property Inifile As CurrentIniFile
            Get
                If _inifile Is Nothing Then _inifile = New CurrentIniFile()
                Return _inifile
            End Get
        End Property

        Public ReadOnly Property Application As CurrentApplication
            Get
                If _application Is Nothing Then _application = New CurrentApplication()
                Return _application
            End Get
        End Property

        ''' <summary>The business date of the session: the day it signed in.</summary>
        Public ReadOnly Property [Date] As Date
            Get
                SignIn()
                Return _signInDate
            End Get
        End Property
        Private _signInDate As Date

        Public ReadOnly Property ProductName As String
            Get
                Return Application.NameWithMainVersion
            End Get
        End Property

        Private Sub SignIn()
            SyncLock _lock
                If _bank IsNot Nothing Then Return
                _signInDate = System.DateTime.Today
                Dim bank As New CurrentBank(Settings.IntValue("BankID", 1))
                Dim user As New CurrentUser(Settings.IntValue("UserID", 1), Settings.Value("Login", ""), Settings.BoolValue("IsAudit"))
                user.Banks = New List(Of Integer) From {bank.ID}

                Dim cmd As SqlCommand = Sql.NewSqlCommand("dbo.BANKS_SELECT_BY_ID", CommandType.StoredProcedure)
                cmd.Parameters.AddWithValue("@BANK_ID", bank.ID)
                Dim res As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd)
                If res.Status = Security.ExecuteCommandStatus.Success Then
                    If res.DT.Rows.Count > 0 Then bank.Load(res.DT.Rows(0))

                    cmd = Sql.NewSqlCommand("dbo.BANKS_SELECT", CommandType.StoredProcedure)
                    cmd.Parameters.AddWithValue("@UID", user.UID)
                    res = Security.Sql.ExecuteQuery(cmd)
                    If res.Status = Security.ExecuteCommandStatus.Success AndAlso res.DT.Columns.Contains("BANK_ID") Then
                        Dim banks As New List(Of Integer)
                        For Each row As DataRow In res.DT.Rows
                            If Not IsDBNull(row("BANK_ID")) Then banks.Add(CInt(row("BANK_ID")))
                        Next
                        If Not banks.Contains(bank.ID) Then banks.Insert(0, bank.ID)
                        user.Banks = banks
                    End If
                End If
                _user = user
                _bank = bank
            End SyncLock
        End Sub

        ''' <summary>Signs in again as the bank given (used by the branch change).</summary>
        Friend Sub ChangeBank(bankID As Integer)
            SyncLock _lock
                Dim user As CurrentUser = Current.User
                Dim bank As New CurrentBank(bankID)
                Dim cmd As SqlCommand = Sql.NewSqlCommand("dbo.BANKS_SELECT_BY_ID", CommandType.StoredProcedure)
                cmd.Parameters.AddWithValue("@BANK_ID", bankID)
                Dim res As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd)
                If res.Status = Security.ExecuteCommandStatus.Success AndAlso res.DT.Rows.Count > 0 Then bank.Load(res.DT.Rows(0))
                _bank = bank
            End SyncLock
        End Sub

    End Module

    ''' <summary>The bank (branch) the session works in.</summary>
    Public Class CurrentBank
        Public ReadOnly Property ID As Integer
        Public Property REGNB As String = ""
        Public Property FullName As String = ""
        Public Property ShortName As String = ""
        Public Property TradeName As String = ""
        Public Property InternationalName As String = ""
        Public Property BIK As String = ""
        Public Property INN As String = ""
        Public Property KPP As String = ""
        Public Property OGRN As String = ""
        Public Property OKPO As String = ""
        Public Property OKATO As String = ""
        Public Property LegalAddress As String = ""
        Public Property PostalAddress As String = ""
        ''' <summary>The licence key. There is none: its options stay empty.</summary>
        Public ReadOnly Property Key As New BankKey()

        Friend Sub New(id As Integer)
            Me.ID = id
        End Sub

        Friend Sub Load(row As DataRow)
            REGNB = Text(row, "REGNB")
            FullName = Text(row, "NAMEB")
            ShortName = Text(row, "NAMEB_S")
            TradeName = Text(row, "NAMEB_B")
            InternationalName = Text(row, "NAMEB_F")
            BIK = Text(row, "BIK")
            INN = Text(row, "INN")
            KPP = Text(row, "KPP")
            OGRN = Text(row, "OGRNB")
            OKPO = Text(row, "OKPOB")
            OKATO = Text(row, "OKATO")
            LegalAddress = Text(row, "ADRES")
            PostalAddress = Text(row, "POST_ADRES")
        End Sub

        Private Shared Function Text(row As DataRow, column As String) As String
            If Not row.Table.Columns.Contains(column) OrElse IsDBNull(row(column)) Then Return ""
            Return CStr(row(column))
        End Function
    End Class

    ''' <summary>The bank's licence key. No key is issued by this stand-in, so Options is always empty.</summary>
    Public Class BankKey
        Public ReadOnly Property Type As Bank.KeyType = Bank.KeyType.None
        Public ReadOnly Property Options As Bank.OptionType
            Get
                Return Bank.OptionType.None
            End Get
        End Property
    End Class

    ''' <summary>The signed-in user.</summary>
    Public Class CurrentUser
        Public ReadOnly Property UID As Integer
        Public ReadOnly Property Login As String
        Public ReadOnly Property Name As String
        Public ReadOnly Property NSet As Integer
        Public ReadOnly Property IsAUDIT As Boolean
        Public ReadOnly Property IsOPER As Boolean
        Public ReadOnly Property CanOpenClose As Boolean
        Public Property Banks As IEnumerable(Of Integer)
        Public ReadOnly Property Documents As UserDocuments

        Friend Sub New(uid As Integer, login As String, isAudit As Boolean)
            Me.UID = uid
            Me.Login = If(String.IsNullOrEmpty(login), Environment.UserName, login)
            Me.Name = Me.Login
            Me.NSet = Settings.IntValue("NSet", 1)
            Me.IsAUDIT = isAudit
            Me.IsOPER = Not isAudit
            Me.CanOpenClose = Not isAudit
            Me.Documents = New UserDocuments(isAudit)
        End Sub

        ''' <summary>Arguments that hand this session on to another program of the platform.</summary>
        Public Function MakeCommandLineArgs() As String
            Return String.Format("/BANKID={0} /UID={1}", Current.Bank.ID, UID)
        End Function

        Public Sub ShowInformation()
            MessageBox.Show(String.Format("Пользователь: {0}{1}Идентификатор: {2}{1}Аудитор: {3}", Name, vbCrLf, UID, If(IsAUDIT, "да", "нет")),
                            Current.Application.Name, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub
    End Class

    ''' <summary>The user's rights on document kinds: an auditor reads, every other user has full rights.</summary>
    Public Class UserDocuments
        Public ReadOnly Property VBK As Security.User.Access
        Public ReadOnly Property GraficFiles As Security.User.Access

        Friend Sub New(isAudit As Boolean)
            Dim rights As Security.User.Access = If(isAudit, Security.User.Access.Read,
                Security.User.Access.Read Or Security.User.Access.Insert Or Security.User.Access.Edit Or Security.User.Access.Delete Or Security.User.Access.Authorise)
            VBK = rights
            GraficFiles = rights
        End Sub
    End Class

    ''' <summary>The session's database: one shared connection to the configured server.</summary>
    Public Class CurrentSql
        Public ReadOnly Property Parameters As New CurrentSqlParameters()
        Private _connection As SqlConnection

        Public ReadOnly Property Connection As SqlConnection
            Get
                If _connection Is Nothing Then _connection = New SqlConnection(Parameters.ConnectionString)
                Return _connection
            End Get
        End Property

        Public ReadOnly Property AuthMode As Security.AuthenticationMode
            Get
                Return If(String.IsNullOrEmpty(Parameters.Login), Security.AuthenticationMode.Windows, Security.AuthenticationMode.SqlServer)
            End Get
        End Property

        Public ReadOnly Property ServerVersion As String
            Get
                Dim wasClosed As Boolean = Connection.State = ConnectionState.Closed
                Try
                    If wasClosed Then Connection.Open()
                    Return Connection.ServerVersion
                Catch ex As Exception
                    Return ""
                Finally
                    If wasClosed Then Connection.Close()
                End Try
            End Get
        End Property

        Public Function NewSqlCommand(commandText As String, commandType As CommandType) As SqlCommand
            Return New SqlCommand(commandText, Connection) With {.CommandType = commandType, .CommandTimeout = Parameters.ExecuteTimeout}
        End Function

        Public Function ExecuteCommand(command As SqlCommand) As Security.ExecuteInfo
            Return Security.Sql.ExecuteCommand(command)
        End Function
    End Class

    Public Class CurrentSqlParameters
        Public ReadOnly Property Server As String = Settings.Value("Server", "127.0.0.1,1433")
        Public ReadOnly Property DataBase As String = Settings.Value("Database", "BCC_2240")
        Public ReadOnly Property Login As String = Settings.Value("Login", "")
        Public ReadOnly Property Password As String = Settings.Value("Password", "")
        Public ReadOnly Property ConnectTimeout As Integer = Settings.IntValue("ConnectTimeout", 15)
        Public ReadOnly Property ExecuteTimeout As Integer = Settings.IntValue("ExecuteTimeout", 30)

        Friend ReadOnly Property ConnectionString As String
            Get
                Dim builder As New SqlConnectionStringBuilder()
                builder.DataSource = Server
                builder.InitialCatalog = DataBase
                If String.IsNullOrEmpty(Login) Then
                    builder.IntegratedSecurity = True
                Else
                    builder.UserID = Login
                    builder.Password = Password
                End If
                builder.Encrypt = False
                builder.ConnectTimeout = ConnectTimeout
                Return builder.ConnectionString
            End Get
        End Property
    End Class

    ''' <summary>The program's settings in its ini file, section [application code].</summary>
    Public Class CurrentIniFile
        Public Function Read(key As String, defaultValue As String) As String
            Dim value As String = IniFileText.ReadValue(Configuration.GetFile(Configuration.Type.BccasIni), Current.Application.Code, key)
            Return If(value, defaultValue)
        End Function

        Public Function ReadInt(key As String, defaultValue As Integer) As Integer
            Dim result As Integer
            If Integer.TryParse(Read(key, ""), result) Then Return result
            Return defaultValue
        End Function

        Public Sub Write(key As String, value As Object)
            IniFileText.WriteValue(Configuration.GetFile(Configuration.Type.BccasIni), Current.Application.Code, key, CStr(value))
        End Sub
    End Class

    ''' <summary>The running program, as the platform names it.</summary>
    Public Class CurrentApplication
        Private ReadOnly _assembly As Assembly = If(Assembly.GetEntryAssembly(), Assembly.GetExecutingAssembly())

        Public ReadOnly Property Code As String
            Get
                Return _assembly.GetName().Name
            End Get
        End Property

        Public ReadOnly Property Name As String
            Get
                Dim product = _assembly.GetCustomAttribute(Of AssemblyProductAttribute)()
                If product Is Nothing OrElse String.IsNullOrEmpty(product.Product) Then Return Code
                Return product.Product
            End Get
        End Property

        Public ReadOnly Property MainVersion As String
            Get
                Dim version As Version = _assembly.GetName().Version
                Return version.Major & "." & version.Minor
            End Get
        End Property

        Public ReadOnly Property NameWithMainVersion As String
            Get
                Return Name & " " & MainVersion
            End Get
        End Property

        Public Sub [Exit]()
            System.Windows.Forms.Application.Exit()
        End Sub

        Public Sub ShowAbout()
            MessageBox.Show(NameWithMainVersion & vbCrLf & "Версия " & _assembly.GetName().Version.ToString(), Name, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

        Public Sub ShowContacts()
            MessageBox.Show(NameWithMainVersion, Name, MessageBoxButtons.OK, MessageBoxIcon.Information)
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
                        If sectionStart >= 0 Then sectionEnd = i : Exit For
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
End Namespace
