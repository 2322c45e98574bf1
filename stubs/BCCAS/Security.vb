' Stands in for the platform library BCCAS: running commands on the session's database and the user's rights.
Imports System.Data.SqlClient

Namespace BCCAS.Security

    ''' <summary>How a command ended. Every spelling of success is 0, of "no connection" 1, of "execution error" 2.</summary>
    Public Enum ExecuteCommandStatus
        Success = 0
        OK = 0
        Done = 0
        Executed = 0
        Complete = 0
        Completed = 0
        NoError = 0
        Normal = 0
        NORMAL_EXIT = 0
        Succeeded = 0
        Successful = 0
        Successfull = 0
        Successfully = 0
        Succefully = 0
        SUCCESSFUL_COMPLETED = 0
        SuccessAndReturnSuccess = 0
        ExecuteWithoutException = 0
        ALLRIGHT = 0
        None = 0
        Успешно = 0
        Выполнено = 0
        NoConnect = 1
        NoConnection = 1
        NO_CONNECT = 1
        NotConnected = 1
        NoServerConnection = 1
        ConnectError = 1
        ConnectionError = 1
        CONNECTION_ERROR = 1
        ConnectionFailed = 1
        ConnectionFailure = 1
        ConnectionNotEstablished = 1
        FailedConnection = 1
        SqlConnectionFailed = 1
        ERR_NO_CONNECTION = 1
        ErrorConnect = 1
        NonExecute = 1
        SqlError = 1
        ExecuteError = 2
        EXECUTE_ERROR = 2
        ErrorExecute = 2
        ErrorWhileExecute = 2
        ExceptionOnExecuteCommand = 2
        SQLException = 2
        CommandError = 2
        CommandFailed = 2
        QueryError = 2
        AppError = 2
        Fail = 2
        Failed = 2
    End Enum

    Public Enum ExecuteStatus
        Success = 0
        NoConnect = 1
        ExecuteError = 2
    End Enum

    Public Enum AuthenticationMode
        SqlServer = 0
        Windows = 1
    End Enum

    ''' <summary>Result of Sql.ExecuteCommand: status, the exception on failure, the procedure's RETURN value.</summary>
    Public Class ExecuteInfo
        Public Property Status As ExecuteCommandStatus
        Public Property [Error] As Exception
        Public Property ReturnValue As Integer
    End Class

    Public Class ExecuteCommandInfo
        Inherits ExecuteInfo
    End Class

    ''' <summary>Result of Sql.ExecuteQuery: DS holds every result set, DT the first (an empty table when there is none).</summary>
    Public Class ExecuteQueryInfo
        Inherits ExecuteInfo
        Public Property DS As New DataSet()
        Public Property DT As New DataTable()
    End Class

    ''' <summary>Result of Sql.ExecuteFunction: ReturnValue is the scalar function's value.</summary>
    Public Class ExecuteFunctionInfo
        Public Property Status As ExecuteCommandStatus
        Public Property [Error] As Exception
        Public Property ReturnValue As Object
    End Class

    ''' <summary>Result of Sql.ExecuteScalar: Value is the first column of the first row.</summary>
    Public Class ExecuteScalarInfo
        Public Property Status As ExecuteCommandStatus
        Public Property [Error] As Exception
        Public Property Value As Object
    End Class

    ''' <summary>The session's database: one shared connection to the configured server, and the commands run on it.
    ''' Its members are shared (Current.Sql is an instance of it).</summary>
    Public NotInheritable Class Sql

        Friend Sub New()
        End Sub

        ''' <summary>The connection settings, read afresh on each use.</summary>
        Public Shared ReadOnly Property Parameters As ConnectionParameters
            Get
                Return New ConnectionParameters()
            End Get
        End Property

        Private Shared _connection As SqlConnection
        Private Shared _connectionString As String

        ''' <summary>The session's one connection; made anew only when the settings have changed while it was closed.</summary>
        Public Shared ReadOnly Property Connection As SqlConnection
            Get
                Dim connectionString As String = Parameters.ConnectionString
                If _connection Is Nothing OrElse (connectionString <> _connectionString AndAlso _connection.State = ConnectionState.Closed) Then
                    _connection = New SqlConnection(connectionString)
                    _connectionString = connectionString
                End If
                Return _connection
            End Get
        End Property

        Public Shared ReadOnly Property AuthMode As AuthenticationMode
            Get
                Return If(String.IsNullOrEmpty(Parameters.Login), AuthenticationMode.Windows, AuthenticationMode.SqlServer)
            End Get
        End Property

        Public Shared ReadOnly Property ServerVersion As String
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

        ''' <summary>A command on the shared connection with the configured timeout.</summary>
        Public Shared Function NewSqlCommand(commandText As String, commandType As CommandType) As SqlCommand
            Return New SqlCommand(commandText, Connection) With {.CommandType = commandType, .CommandTimeout = Parameters.ExecuteTimeout}
        End Function

        ''' <summary>Runs the command and keeps every result set.</summary>
        Public Shared Function ExecuteQuery(command As SqlCommand) As ExecuteQueryInfo
            Dim info As New ExecuteQueryInfo()
            Run(command, info, Sub()
                                   Using adapter As New SqlDataAdapter(command)
                                       adapter.Fill(info.DS)
                                   End Using
                                   If info.DS.Tables.Count > 0 Then info.DT = info.DS.Tables(0)
                               End Sub)
            Return info
        End Function

        Public Shared Function ExecuteCommand(command As SqlCommand) As ExecuteInfo
            Dim info As New ExecuteCommandInfo()
            Run(command, info, Sub() command.ExecuteNonQuery())
            Return info
        End Function

        ''' <summary>Runs a scalar function; its value comes back of the type given.</summary>
        Public Shared Function ExecuteFunction(command As SqlCommand, returnType As SqlDbType) As ExecuteFunctionInfo
            Dim info As New ExecuteFunctionInfo()
            Dim result As New SqlParameter("@RETURN_VALUE", returnType) With {.Direction = ParameterDirection.ReturnValue}
            command.Parameters.Add(result)
            Try
                Open(command, Sub() command.ExecuteNonQuery())
                info.ReturnValue = result.Value
                info.Status = ExecuteCommandStatus.Success
            Catch ex As Exception
                info.Error = ex
                info.Status = FailureStatus(ex)
            Finally
                command.Parameters.Remove(result)
            End Try
            Return info
        End Function

        Public Shared Function ExecuteScalar(command As SqlCommand) As ExecuteScalarInfo
            Dim info As New ExecuteScalarInfo()
            Try
                Open(command, Sub() info.Value = command.ExecuteScalar())
                If info.Value Is Nothing Then info.Value = DBNull.Value
                info.Status = ExecuteCommandStatus.Success
            Catch ex As Exception
                info.Error = ex
                info.Status = FailureStatus(ex)
            End Try
            Return info
        End Function

        ''' <summary>Runs the command with a RETURN value parameter of its own unless the caller added one.</summary>
        Private Shared Sub Run(command As SqlCommand, info As ExecuteInfo, action As System.Action)
            Dim result As SqlParameter = command.Parameters.Cast(Of SqlParameter)().FirstOrDefault(Function(p) p.Direction = ParameterDirection.ReturnValue)
            Dim added As Boolean = result Is Nothing AndAlso command.CommandType = CommandType.StoredProcedure
            If added Then
                result = New SqlParameter("@RETURN_VALUE", SqlDbType.Int) With {.Direction = ParameterDirection.ReturnValue}
                command.Parameters.Add(result)
            End If
            Try
                Open(command, action)
                If result IsNot Nothing AndAlso result.Value IsNot Nothing AndAlso Not IsDBNull(result.Value) Then info.ReturnValue = CInt(result.Value)
                info.Status = ExecuteCommandStatus.Success
            Catch ex As Exception
                info.Error = ex
                info.Status = FailureStatus(ex)
            Finally
                If added Then command.Parameters.Remove(result)
            End Try
        End Sub

        ''' <summary>Opens the command's connection for the call when it is closed, and closes it again after.</summary>
        Private Shared Sub Open(command As SqlCommand, action As System.Action)
            If command.Connection Is Nothing Then command.Connection = Connection
            Dim wasClosed As Boolean = command.Connection.State = ConnectionState.Closed
            If wasClosed Then
                Try
                    command.Connection.Open()
                Catch ex As Exception
                    Throw New ConnectionException(ex)
                End Try
            End If
            Try
                action()
            Finally
                If wasClosed Then command.Connection.Close()
            End Try
        End Sub

        Private Shared Function FailureStatus(ex As Exception) As ExecuteCommandStatus
            If TypeOf ex Is ConnectionException Then Return ExecuteCommandStatus.NoConnect
            Return ExecuteCommandStatus.ExecuteError
        End Function

        ''' <summary>The connection to the server could not be opened.</summary>
        Private Class ConnectionException
            Inherits Exception
            Public Sub New(inner As Exception)
                MyBase.New(inner.Message, inner)
            End Sub
        End Class

    End Class

    ''' <summary>Where the session's database is and how long its commands may take.</summary>
    Public Class ConnectionParameters
        Public ReadOnly Property Server As String = SignInSettings.Value("Server", "127.0.0.1,1433")
        Public ReadOnly Property DataBase As String = SignInSettings.Value("Database", "BCC_2240")
        Public ReadOnly Property Login As String = SignInSettings.Value("Login", "")
        Public ReadOnly Property Password As String = SignInSettings.Value("Password", "")
        Public ReadOnly Property ConnectTimeout As Integer = SignInSettings.IntValue("ConnectTimeout", 15)
        Public ReadOnly Property ExecuteTimeout As Integer = SignInSettings.IntValue("ExecuteTimeout", 30)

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

    ''' <summary>The signed-in user and his rights. Its members are shared (Current.User is an instance of it).</summary>
    Public Class User

        <Flags>
        Public Enum Access
            None = 0
            Read = 1
            GRANTED = 1
            View = 1
            [SELECT] = 1
            Insert = 2
            Add = 2
            Ins = 2
            Append = 2
            Create = 2
            Insertion = 2
            Inserting = 2
            InsertAccess = 2
            Vstavka = 2
            Edit = 4
            Update = 4
            Upd = 4
            Modify = 4
            ModifyExisting = 4
            UpdateAccess = 4
            Updating = 4
            Edition = 4
            Write = 4
            Redaktirovanie = 4
            ViewEdit = 5
            Delete = 8
            D = 8
            Del = 8
            DeleteAccess = 8
            Deletting = 8
            Udalenie = 8
            RightsD = 8
            Authorise = 16
            A = 16
            Authorisation = 16
            Accept = 16
            RightsA = 16
        End Enum

        Friend ReadOnly UserID As Integer
        Friend ReadOnly UserLogin As String
        Friend ReadOnly Audit As Boolean
        Friend BanksList As List(Of Integer)
        Friend ReadOnly Rights As UserDocuments

        Friend Sub New(uid As Integer, login As String, isAudit As Boolean)
            UserID = uid
            UserLogin = If(String.IsNullOrEmpty(login), Environment.UserName, login)
            Audit = isAudit
            Rights = New UserDocuments(isAudit)
        End Sub

        Private Shared ReadOnly Property Signed As User
            Get
                Session.SignIn()
                Return Session.User
            End Get
        End Property

        Public Shared ReadOnly Property UID As Integer
            Get
                Return Signed.UserID
            End Get
        End Property

        Public Shared ReadOnly Property Login As String
            Get
                Return Signed.UserLogin
            End Get
        End Property

        Public Shared ReadOnly Property Name As String
            Get
                Return Signed.UserLogin
            End Get
        End Property

        Public Shared ReadOnly Property NSet As String
            Get
                Return SignInSettings.Value("NSet", "000")
            End Get
        End Property

        Public Shared ReadOnly Property IsAUDIT As Boolean
            Get
                Return Signed.Audit
            End Get
        End Property

        Public Shared ReadOnly Property IsOPER As Boolean
            Get
                Return Not Signed.Audit
            End Get
        End Property

        Public Shared ReadOnly Property CanOpenClose As Boolean
            Get
                Return Not Signed.Audit
            End Get
        End Property

        ''' <summary>The banks (branches) the user may work in.</summary>
        Public Shared ReadOnly Property Banks As IEnumerable(Of Integer)
            Get
                Return Signed.BanksList
            End Get
        End Property

        Public Shared ReadOnly Property Documents As UserDocuments
            Get
                Return Signed.Rights
            End Get
        End Property

        ''' <summary>Arguments that hand this session on to another program of the platform.</summary>
        Public Shared Function MakeCommandLineArgs() As String
            Return String.Format("/BANKID={0} /UID={1}", Bank.ID, UID)
        End Function

        Public Shared Sub ShowInformation()
            MessageBox.Show(String.Format("Пользователь: {0}{1}Идентификатор: {2}{1}Аудитор: {3}", Name, vbCrLf, UID, If(IsAUDIT, "да", "нет")),
                            Application.ApplicationInfo.Name, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

        ''' <summary>The Windows account the program runs under, as DOMAIN\user.</summary>
        Public Shared ReadOnly Property GetWindowsIdentityName As String
            Get
                Return If(String.IsNullOrEmpty(Environment.UserDomainName), "", Environment.UserDomainName & "\") & Environment.UserName
            End Get
        End Property

    End Class

    ''' <summary>The user's rights on document kinds: an auditor reads, every other user has full rights.</summary>
    Public Class UserDocuments
        Public ReadOnly Property VBK As User.Access
        Public ReadOnly Property GraficFiles As User.Access
        ' One right per list of documents (ELSANOR's MDI.IsAccess).
        Public ReadOnly Property UpolnomB As User.Access
        Public ReadOnly Property Residents As User.Access
        Public ReadOnly Property UpolnomR As User.Access
        Public ReadOnly Property Scheta As User.Access
        Public ReadOnly Property InPart As User.Access
        Public ReadOnly Property InPartBanks As User.Access
        Public ReadOnly Property ThirdParty As User.Access
        Public ReadOnly Property Dogovor As User.Access
        Public ReadOnly Property UK As User.Access
        Public ReadOnly Property Oplata As User.Access
        Public ReadOnly Property VO As User.Access
        Public ReadOnly Property SVO As User.Access
        Public ReadOnly Property PD As User.Access
        Public ReadOnly Property SPD As User.Access

        Friend Sub New(isAudit As Boolean)
            Dim rights As User.Access = If(isAudit, User.Access.Read,
                User.Access.Read Or User.Access.Insert Or User.Access.Edit Or User.Access.Delete Or User.Access.Authorise)
            VBK = rights
            GraficFiles = rights
            UpolnomB = rights : Residents = rights : UpolnomR = rights : Scheta = rights : InPart = rights : InPartBanks = rights : ThirdParty = rights
            Dogovor = rights : UK = rights : Oplata = rights : VO = rights : SVO = rights : PD = rights : SPD = rights
        End Sub
    End Class

End Namespace
