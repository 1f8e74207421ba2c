Imports System.Data.SqlClient
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection

' Starts the SQL Server stand-in (stubs/SqlServer) on a free port with a new database for the
' whole test run, points the program's connection at it and stops it at the end.
Public Class Servidor
    Implements IDisposable

    Private ReadOnly proceso As Process
    Private ReadOnly archivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "privilia-" & Guid.NewGuid().ToString("N") & ".db")

    Public Sub New()
        Dim raiz As String = IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Servidor).Assembly.Location), "..", "..", "..", ".."))
        Dim libre As New TcpListener(IPAddress.Loopback, 0)
        libre.Start()
        Dim puerto As Integer = CType(libre.LocalEndpoint, IPEndPoint).Port
        libre.Stop()
        Dim inicio As New ProcessStartInfo("dotnet", String.Join(" ", {Comillas(IO.Path.Combine(raiz, "stubs", "SqlServer", "bin", "Release", "net10.0", "SqlServer.dll")), puerto.ToString(), Comillas(archivo), Comillas(IO.Path.Combine(raiz, "db", "BDVIP.sql"))}))
        inicio.UseShellExecute = False
        proceso = Process.Start(inicio)
        Dim limite As Date = Now.AddSeconds(60)
        Do
            Try
                Using prueba As New TcpClient("127.0.0.1", puerto)
                End Using
                Exit Do
            Catch ex As SocketException
                If Now > limite Or proceso.HasExited Then Throw
                Threading.Thread.Sleep(200)
            End Try
        Loop
        modPublico.modstrcnnBDVIP = "Data Source=127.0.0.1," & puerto & ";Initial Catalog=BDVIP;User ID=privilia;Password=privilia;Encrypt=False"
    End Sub

    Private Shared Function Comillas(texto As String) As String
        Return """" & texto & """"
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        SqlConnection.ClearAllPools()
        If Not proceso.HasExited Then proceso.Kill()
        proceso.WaitForExit(10000)
        For Each resto In {"", "-wal", "-shm"}
            If IO.File.Exists(archivo & resto) Then IO.File.Delete(archivo & resto)
        Next
    End Sub
End Class

<CollectionDefinition("BD")>
Public Class ColeccionBD
    Implements ICollectionFixture(Of Servidor)
End Class

' What the tests need around the forms: SQL straight to the database, pressing toolbar
' buttons, and answering the dialogs that the forms open.
Public Module Ayuda
    Public Function Ejecuta(sql As String) As DataTable
        Using cnn As New SqlConnection(modPublico.modstrcnnBDVIP)
            Dim tabla As New DataTable
            Using da As New SqlDataAdapter(sql, cnn)
                da.Fill(tabla)
            End Using
            Return tabla
        End Using
    End Function

    Public Sub Pulsa(tba As ToolBar, boton As ToolBarButton)
        GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(tba, {New ToolBarButtonClickEventArgs(boton)})
    End Sub

    Public Sub DobleClic(control As Control)
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    ' The grid takes the focus, then is clicked and double-clicked, as under the user's mouse.
    Public Sub Toca(grid As DataGrid)
        grid.Focus()
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {EventArgs.Empty})
        DobleClic(grid)
    End Sub

    ' Runs accion on the first visible form that fits once one opens, as when a dialog waits
    ' for the user.
    Public Sub AlAbrir(Of T As Form)(accion As Action(Of T), Optional tipo As String = Nothing)
        Dim reloj As New Timer With {.Interval = 50}
        AddHandler reloj.Tick, Sub()
                                   Dim frm As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible And (tipo Is Nothing OrElse f.GetType().Name = tipo))
                                   If frm IsNot Nothing Then
                                       reloj.Stop()
                                       reloj.Dispose()
                                       accion(frm)
                                   End If
                               End Sub
        reloj.Start()
    End Sub

    ' Answers the next message box.
    Public Sub Contesta(respuesta As DialogResult)
        AlAbrir(Of Form)(Sub(f) f.DialogResult = respuesta, "MessageBoxForm")
    End Sub

    ' Runs accion, answering OK to each message box that opens meanwhile, and gives their titles.
    Public Function Avisos(accion As Action) As List(Of String)
        Dim titulos As New List(Of String)
        Dim reloj As New Timer With {.Interval = 50}
        AddHandler reloj.Tick, Sub()
                                   For Each f In Application.OpenForms.OfType(Of Form)().Where(Function(m) m.Visible And m.GetType().Name = "MessageBoxForm" And m.DialogResult = DialogResult.None).ToArray()
                                       titulos.Add(f.Text)
                                       f.DialogResult = DialogResult.OK
                                   Next
                               End Sub
        reloj.Start()
        Try
            accion()
        Finally
            reloj.Dispose()
        End Try
        Return titulos
    End Function

    ' A connection to a port where no server listens.
    Public Const NadieEscucha As String = "Data Source=127.0.0.1,1;Initial Catalog=BDVIP;User ID=privilia;Password=privilia;Encrypt=False;Connect Timeout=3"

    ' Runs accion with the program pointed at NadieEscucha.
    Public Sub SinServidor(accion As Action)
        Dim cadena As String = modPublico.modstrcnnBDVIP
        modPublico.modstrcnnBDVIP = NadieEscucha
        Try
            accion()
        Finally
            modPublico.modstrcnnBDVIP = cadena
        End Try
    End Sub

    Public Sub Tecla(control As Control, tecla As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {New KeyEventArgs(tecla)})
    End Sub
End Module
