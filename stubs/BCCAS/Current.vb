' Stands in for the platform library BCCAS: the session context. The platform's sign-in is not rebuilt:
' the session signs in from its settings (see SignInSettings.vb) and loads the bank and the user's banks from the
' database; when the database cannot be reached the fields keep plain defaults from the settings.
' Current.Bank, .User, .Inifile and .Application are instances of BCCAS.Bank, Security.User, BCCAS.Inifile
' and Application.ApplicationInfo, whose members are shared, and Current.Sql passes on to Security.Sql: so "Bank.ID",
' "User.UID", "Sql.NewSqlCommand" mean the same whichever of Imports BCCAS, BCCAS.Current and BCCAS.Security a file has.
Imports System.Data.SqlClient

Namespace BCCAS.Current
    Public Module CurrentSession

        Public ReadOnly Property Bank As BCCAS.Bank
            Get
                Session.SignIn()
                Return Session.Bank
            End Get
        End Property

        Public ReadOnly Property User As Security.User
            Get
                Session.SignIn()
                Return Session.User
            End Get
        End Property

        Public ReadOnly Property Inifile As BCCAS.Inifile = New BCCAS.Inifile()

        Public ReadOnly Property Application As BCCAS.Application.ApplicationInfo = New BCCAS.Application.ApplicationInfo()

        ''' <summary>The business date of the session: the day it signed in.</summary>
        Public ReadOnly Property [Date] As Date
            Get
                Session.SignIn()
                Return Session.SignInDate
            End Get
        End Property

        Public ReadOnly Property ProductName As String
            Get
                Return BCCAS.Application.ApplicationInfo.NameWithMainVersion
            End Get
        End Property

    End Module
End Namespace

Namespace BCCAS.Current.Sql
    ''' <summary>Current.Sql: the session's database (a namespace, so that a file can import it). Passes on to Security.Sql.</summary>
    Public Module SqlFunctions
        Public ReadOnly Property Parameters As Security.ConnectionParameters
            Get
                Return Security.Sql.Parameters
            End Get
        End Property

        Public ReadOnly Property Connection As SqlConnection
            Get
                Return Security.Sql.Connection
            End Get
        End Property

        Public ReadOnly Property AuthMode As Security.AuthenticationMode
            Get
                Return Security.Sql.AuthMode
            End Get
        End Property

        Public ReadOnly Property ServerVersion As String
            Get
                Return Security.Sql.ServerVersion
            End Get
        End Property

        Public Function NewSqlCommand(commandText As String, commandType As CommandType) As SqlCommand
            Return Security.Sql.NewSqlCommand(commandText, commandType)
        End Function

        Public Function ExecuteCommand(command As SqlCommand) As Security.ExecuteInfo
            Return Security.Sql.ExecuteCommand(command)
        End Function
    End Module
End Namespace

Namespace BCCAS
    ''' <summary>The signed-in session: bank and user.</summary>
    Friend Module Session
        Friend Bank As Bank
        Friend User As Security.User
        Friend SignInDate As Date
        Private ReadOnly _lock As New Object()

        Friend Sub SignIn()
            SyncLock _lock
                ' A sign-in whose bank could not be read (database unreachable) is made again on the next call.
                If Bank IsNot Nothing AndAlso Bank.Loaded Then Return
                SignInDate = System.DateTime.Today
                Dim newBank As New Bank(SignInSettings.IntValue("BankID", 1))
                Dim newUser As New Security.User(SignInSettings.IntValue("UserID", 1), SignInSettings.Value("Login", ""), SignInSettings.BoolValue("IsAudit"))
                newUser.BanksList = New List(Of Integer) From {newBank.BankID}

                If newBank.Load() Then
                    Dim cmd As SqlCommand = Security.Sql.NewSqlCommand("dbo.BANKS_SELECT", CommandType.StoredProcedure)
                    cmd.Parameters.AddWithValue("@UID", newUser.UserID)
                    Dim res As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd)
                    If res.Status = Security.ExecuteCommandStatus.Success AndAlso res.DT.Columns.Contains("BANK_ID") Then
                        Dim banks As New List(Of Integer)
                        For Each row As DataRow In res.DT.Rows
                            If Not IsDBNull(row("BANK_ID")) Then banks.Add(CInt(row("BANK_ID")))
                        Next
                        If Not banks.Contains(newBank.BankID) Then banks.Insert(0, newBank.BankID)
                        newUser.BanksList = banks
                    End If
                End If
                User = newUser
                Bank = newBank
            End SyncLock
        End Sub

        ''' <summary>Works in another bank of the user from now on (the branch change).</summary>
        Friend Sub ChangeBank(bankID As Integer)
            SignIn()
            Dim newBank As New Bank(bankID)
            newBank.Load()
            SyncLock _lock
                Bank = newBank
            End SyncLock
        End Sub
    End Module

    ''' <summary>The bank (branch) the session works in, its licence key kinds and options, and the branch change.</summary>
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

        Friend ReadOnly BankID As Integer
        Private _values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(id As Integer)
            BankID = id
        End Sub

        ''' <summary>Reads the bank's details from the database; False when they could not be read.</summary>
        Friend Loaded As Boolean

        Friend Function Load() As Boolean
            Dim cmd As SqlCommand = Security.Sql.NewSqlCommand("dbo.BANKS_SELECT_BY_ID", CommandType.StoredProcedure)
            cmd.Parameters.AddWithValue("@BANK_ID", BankID)
            Dim res As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd)
            If res.Status <> Security.ExecuteCommandStatus.Success Then Return False
            Loaded = True
            If res.DT.Rows.Count > 0 Then
                For Each column As DataColumn In res.DT.Columns
                    Dim value As Object = res.DT.Rows(0)(column)
                    _values(column.ColumnName) = If(IsDBNull(value), "", CStr(value))
                Next
            End If
            Return True
        End Function

        Private Shared Function Field(column As String) As String
            Session.SignIn()
            Dim value As String = Nothing
            If Session.Bank._values.TryGetValue(column, value) Then Return value
            Return ""
        End Function

        Public Shared ReadOnly Property ID As Integer
            Get
                Session.SignIn()
                Return Session.Bank.BankID
            End Get
        End Property

        Public Shared ReadOnly Property REGNB As String
            Get
                Return Field("REGNB")
            End Get
        End Property

        Public Shared ReadOnly Property FullName As String
            Get
                Return Field("NAMEB")
            End Get
        End Property

        Public Shared ReadOnly Property ShortName As String
            Get
                Return Field("NAMEB_S")
            End Get
        End Property

        Public Shared ReadOnly Property TradeName As String
            Get
                Return Field("NAMEB_B")
            End Get
        End Property

        Public Shared ReadOnly Property InternationalName As String
            Get
                Return Field("NAMEB_F")
            End Get
        End Property

        Public Shared ReadOnly Property BIK As String
            Get
                Return Field("BIK")
            End Get
        End Property

        Public Shared ReadOnly Property INN As String
            Get
                Return Field("INN")
            End Get
        End Property

        Public Shared ReadOnly Property KPP As String
            Get
                Return Field("KPP")
            End Get
        End Property

        Public Shared ReadOnly Property OGRN As String
            Get
                Return Field("OGRNB")
            End Get
        End Property

        Public Shared ReadOnly Property OKPO As String
            Get
                Return Field("OKPOB")
            End Get
        End Property

        Public Shared ReadOnly Property OKATO As String
            Get
                Return Field("OKATO")
            End Get
        End Property

        Public Shared ReadOnly Property LegalAddress As String
            Get
                Return Field("ADRES")
            End Get
        End Property

        Public Shared ReadOnly Property PostalAddress As String
            Get
                Return Field("POST_ADRES")
            End Get
        End Property

        ''' <summary>The licence key. There is none: its options stay empty.</summary>
        Public Shared ReadOnly Property Key As New BankKey()

        Public Shared Function GetOptionTypeName(type As OptionType) As String
            Select Case type
                Case OptionType.UVED_RUB_VAL : Return "Уведомления о зачислении рублей и валюты"
                Case OptionType.V321_Verh : Return "Проверка по 321-П"
                Case Else : Return type.ToString()
            End Select
        End Function

        ''' <summary>Lets the user pick another bank (branch) of his; False when declined or there is no other.</summary>
        Public Shared Function ChangeFilial() As Boolean
            Dim others As List(Of Integer) = Security.User.Banks.Where(Function(b) b <> ID).ToList()
            If others.Count = 0 Then Return False
            Dim answer As String = Interaction.InputBox("Идентификатор Банка (Филиала Банка): " & String.Join(", ", others), Application.ApplicationInfo.Name, CStr(others(0)))
            Dim bankID As Integer
            If Not Integer.TryParse(answer, bankID) OrElse Not others.Contains(bankID) Then Return False
            Session.ChangeBank(bankID)
            Return True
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
End Namespace
