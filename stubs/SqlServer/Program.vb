' Stand-in for Microsoft SQL Server: a small TDS server on 127.0.0.1 that keeps each database in
' a SQLite file (DIR/<name>.sqlite) and translates the T-SQL the program sends.
'   mono SqlServer.exe [--port N] [--data DIR] [--scripts DIR]
' A database that does not exist yet is created on first login and, when <scripts>/<name>.sql
' exists, built by running that T-SQL script (batches separated by GO lines).

Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module Program
    Function Main(args As String()) As Integer
        Dim intPort = 1433
        For i = 0 To args.Length - 2 Step 2
            Select Case args(i)
                Case "--port" : intPort = CInt(args(i + 1))
                Case "--data" : Database.DataDir = args(i + 1)
                Case "--scripts" : Database.ScriptDir = args(i + 1)
                Case Else
                    Console.Error.WriteLine("usage: SqlServer.exe [--port N] [--data DIR] [--scripts DIR]")
                    Return 2
            End Select
        Next
        If args.Length Mod 2 = 1 Then
            Console.Error.WriteLine("usage: SqlServer.exe [--port N] [--data DIR] [--scripts DIR]")
            Return 2
        End If
        Dim objListener As New TcpListener(IPAddress.Loopback, intPort)
        objListener.Start()
        Console.WriteLine("listening on 127.0.0.1:" & intPort)
        Console.Out.Flush()
        Do
            Dim objClient = objListener.AcceptTcpClient()
            objClient.NoDelay = True
            Dim objSession As New TdsSession(objClient)
            Dim objThread As New Thread(AddressOf objSession.Run) With {.IsBackground = True}
            objThread.Start()
        Loop
    End Function
End Module
