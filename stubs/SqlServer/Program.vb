Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

' Stand-in for SQL Server: listens for TDS on 127.0.0.1 and hands each statement to SQLite on a
' database file. Usage: SqlServer <port> <database file> <schema file>
' A new database file is created from the schema file.
Module Program
    Sub Main(args As String())
        Dim puerto As Integer = CInt(args(0))
        Dim archivo As String = args(1)
        Dim cadena As String = "Data Source=" & archivo
        If Not IO.File.Exists(archivo) Then
            Using cnn As New Microsoft.Data.Sqlite.SqliteConnection(cadena)
                cnn.Open()
                Using cmd = cnn.CreateCommand()
                    cmd.CommandText = IO.File.ReadAllText(args(2))
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End If
        Dim escucha As New TcpListener(IPAddress.Loopback, puerto)
        escucha.Start()
        Console.WriteLine("SQL Server stand-in listening on 127.0.0.1:" & puerto)
        Do
            Dim cliente As TcpClient = escucha.AcceptTcpClient()
            Dim sesion As New TdsSesion(cliente, cadena)
            Dim hilo As New Thread(AddressOf sesion.Atiende)
            hilo.IsBackground = True
            hilo.Start()
        Loop
    End Sub
End Module
