' Stands in for Microsoft SQL Server hosting the program's database BCC_2240: a console server on 127.0.0.1
' that speaks the part of TDS 7.4 System.Data.SqlClient uses and answers the program's stored procedures from
' plain in-memory tables kept in a data file.
' Usage: SqlServer.exe [port (1433)] [data folder (beside the exe)]
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Module SqlServerProgram

    Public Function Main(args As String()) As Integer
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 1433)
        Dim folder As String = If(args.Length > 1, args(1), AppDomain.CurrentDomain.BaseDirectory)
        Directory.CreateDirectory(folder)
        Dim db As New SqlStore(folder)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SqlServer stand-in: BCC_2240 on 127.0.0.1," & port & ", data " & db.DataFile)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim session As New TdsSession(client, db)
            Dim t As New Thread(AddressOf session.Run)
            t.IsBackground = True
            t.Start()
        Loop
    End Function

End Module
