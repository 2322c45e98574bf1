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

    Public Module Sql

        Public Function NewSqlCommand(commandText As String, commandType As CommandType) As SqlCommand
            Return Current.Sql.NewSqlCommand(commandText, commandType)
        End Function

        Public Function ExecuteQuery(command As SqlCommand) As ExecuteQueryInfo
            Dim info As New ExecuteQueryInfo()
            Run(command, info, Sub()
                                   Using adapter As New SqlDataAdapter(command)
                                       adapter.Fill(info.DS)
                                   End Using
                                   If info.DS.Tables.Count > 0 Then info.DT = info.DS.Tables(0)
                               End Sub)
            Return info
        End Function

        Public Function ExecuteCommand(command As SqlCommand) As ExecuteInfo
            Dim info As New ExecuteInfo()
            Run(command, info, Sub() command.ExecuteNonQuery())
            Return info
        End Function

        Public Function ExecuteFunction(command As SqlCommand, returnType As SqlDbType) As ExecuteFunctionInfo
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

        Public Function ExecuteScalar(command As SqlCommand) As ExecuteScalarInfo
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
        Private Sub Run(command As SqlCommand, info As ExecuteInfo, action As System.Action)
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
        Private Sub Open(command As SqlCommand, action As System.Action)
            If command.Connection Is Nothing Then command.Connection = Current.Sql.Connection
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

        Private Function FailureStatus(ex As Exception) As ExecuteCommandStatus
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

    End Module

    ''' <summary>The user's rights.</summary>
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

        ''' <summary>The Windows account the program runs under, as DOMAIN\user.</summary>
        Public Shared ReadOnly Property GetWindowsIdentityName As String
            Get
                Return If(String.IsNullOrEmpty(Environment.UserDomainName), "", Environment.UserDomainName & "\") & Environment.UserName
            End Get
        End Property

    End Class

End Namespace
