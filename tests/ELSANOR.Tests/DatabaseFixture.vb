' Starts the database stand-in (stubs/SqlServer, copied beside the tests) on a free local port with a fresh data
' folder, points the platform's settings at it and stops it after the tests of the "Database" collection.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets

' The program's windows are driven from the test threads: the tests run one at a time (Mono's Windows Forms is not
' safe from several threads at once).
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class DatabaseFixture
    Implements IDisposable

    Public ReadOnly Port As Integer
    Public ReadOnly Server As String
    Public Const DataBase As String = "BCC_2240"
    Private ReadOnly folder As String
    Private ReadOnly standIn As Process

    Public Sub New()
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Server = "127.0.0.1," & Port
        folder = Path.Combine(Path.GetTempPath(), "BCC_2240_" & Guid.NewGuid().ToString("N"))
        Dim exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SqlServer.exe")
        Dim arguments = Port & " """ & folder & """"
        Dim start = If(Type.GetType("Mono.Runtime") IsNot Nothing,
                       New ProcessStartInfo("mono", """" & exe & """ " & arguments),
                       New ProcessStartInfo(exe, arguments))
        start.UseShellExecute = False
        start.RedirectStandardOutput = True
        start.CreateNoWindow = True
        Dim listening As New Threading.ManualResetEvent(False)
        standIn = New Process With {.StartInfo = start}
        AddHandler standIn.OutputDataReceived, Sub(s, e) listening.Set()
        standIn.Start()
        standIn.BeginOutputReadLine()
        If Not listening.WaitOne(30000) Then Throw New TimeoutException("The database stand-in did not start: " & exe)
        Environment.SetEnvironmentVariable("BCCAS_SERVER", Server)
        Environment.SetEnvironmentVariable("BCCAS_DATABASE", DataBase)
        Environment.SetEnvironmentVariable("BCCAS_LOGIN", "user")
        Environment.SetEnvironmentVariable("BCCAS_PASSWORD", "user")
    End Sub

    ''' <summary>A connection string built the way the program builds its own (SQL login).</summary>
    Public Function ConnectionString() As String
        Dim cb As New SqlClient.SqlConnectionStringBuilder With {.DataSource = Server, .InitialCatalog = DataBase, .UserID = "user", .Password = "user", .Encrypt = False}
        Return cb.ConnectionString
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        SqlClient.SqlConnection.ClearAllPools()
        If Not standIn.HasExited Then standIn.Kill()
        standIn.WaitForExit(10000)
        Try
            Directory.Delete(folder, True)
        Catch ex As IOException
        End Try
    End Sub

End Class

<CollectionDefinition("Database")>
Public Class DatabaseCollection
    Implements ICollectionFixture(Of DatabaseFixture)
End Class
