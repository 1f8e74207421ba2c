Imports System.Globalization
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite

' Part of the SQL Server stand-in: one client connection. It answers pre-login (no encryption),
' login (any user), SQL batches and sp_executesql calls, running each statement on SQLite and
' sending back typed result sets, row counts or errors.
Public Class TdsSesion
    Private ReadOnly cliente As TcpClient
    Private ReadOnly red As NetworkStream
    Private ReadOnly cnn As SqliteConnection
    Private Shared ReadOnly Invariante As CultureInfo = CultureInfo.InvariantCulture
    Private Shared ReadOnly PatronFecha As New Regex("^\d{4}-\d{2}-\d{2}([ T]\d{2}:\d{2}(:\d{2}(\.\d+)?)?)?$")
    ' Latin1_General_CI_AS: the collation the program's strings travel with.
    Private Shared ReadOnly Intercalacion As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Public Sub New(cliente As TcpClient, cadena As String)
        Me.cliente = cliente
        red = cliente.GetStream()
        cnn = New SqliteConnection(cadena)
    End Sub

    Public Sub Atiende()
        Try
            cnn.Open()
            ' T-SQL's DAY() and MONTH(), which SQLite lacks.
            cnn.CreateFunction(Of String, Object)("DAY", Function(f) CObj(LeeFecha(f)?.Day))
            cnn.CreateFunction(Of String, Object)("MONTH", Function(f) CObj(LeeFecha(f)?.Month))
            Do
                Dim tipo As Byte
                Dim datos As Byte() = LeeMensaje(tipo)
                If datos Is Nothing Then Exit Do
                Select Case tipo
                    Case &H12 : Prelogin()
                    Case &H10 : Login()
                    Case &H1 : Lote(datos)
                    Case &H3 : Rpc(datos)
                    Case &H6
                        Dim resp As New TdsRespuesta
                        resp.Done(&HFD, &H20, 0)
                        resp.Envia(red)
                    Case Else
                        Dim resp As New TdsRespuesta
                        resp.ErrorSql(50000, "Message type " & tipo & " is not supported")
                        resp.Done(&HFD, &H2, 0)
                        resp.Envia(red)
                End Select
            Loop
        Catch ex As IOException
        Catch ex As SocketException
        Finally
            cnn.Dispose()
            cliente.Close()
        End Try
    End Sub

    ' Reads the packets of one client message; Nothing when the client has gone.
    Private Function LeeMensaje(ByRef tipo As Byte) As Byte()
        Dim mensaje As New MemoryStream
        Dim cabeza(7) As Byte
        Do
            If Not LeeExacto(cabeza, 8) Then Return Nothing
            tipo = cabeza(0)
            Dim cuerpo((cabeza(2) * 256 + cabeza(3)) - 9) As Byte
            If Not LeeExacto(cuerpo, cuerpo.Length) Then Return Nothing
            mensaje.Write(cuerpo, 0, cuerpo.Length)
            If (cabeza(1) And 1) = 1 Then Return mensaje.ToArray()
        Loop
    End Function

    Private Function LeeExacto(buffer As Byte(), n As Integer) As Boolean
        Dim leidos As Integer = 0
        While leidos < n
            Dim r As Integer = red.Read(buffer, leidos, n - leidos)
            If r = 0 Then Return False
            leidos += r
        End While
        Return True
    End Function

    Private Sub Prelogin()
        ' Options: version, encryption (2 = not supported), instance (0 = match), MARS (off).
        Dim resp As New TdsRespuesta
        Dim opciones As Byte()() = {New Byte() {15, 0, 7, 208, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {0}}
        Dim desplaza As Integer = opciones.Length * 5 + 1
        For i As Integer = 0 To opciones.Length - 1
            resp.Es.Write(CByte(If(i = 3, 4, i)))
            resp.Es.Write(New Byte() {CByte(desplaza >> 8), CByte(desplaza And &HFF), 0, CByte(opciones(i).Length)})
            desplaza += opciones(i).Length
        Next
        resp.Es.Write(CByte(&HFF))
        For Each opcion In opciones
            resp.Es.Write(opcion)
        Next
        resp.Envia(red)
    End Sub

    Private Sub Login()
        Dim resp As New TdsRespuesta
        ' The database change always names BDVIP, whatever database the login asked for, whereas
        ' SQL Server reports the requested or default database.
        resp.ConLongitud(&HE3, Sub(t)
                                   t.Es.Write(CByte(1))
                                   t.Texto1("BDVIP")
                                   t.Texto1("master")
                               End Sub)
        resp.ConLongitud(&HE3, Sub(t)
                                   t.Es.Write(CByte(7))
                                   t.Es.Write(CByte(5))
                                   t.Es.Write(Intercalacion)
                                   t.Es.Write(CByte(0))
                               End Sub)
        resp.ConLongitud(&HE3, Sub(t)
                                   t.Es.Write(CByte(4))
                                   t.Texto1("8000")
                                   t.Texto1("4096")
                               End Sub)
        resp.ConLongitud(&HAD, Sub(t)
                                   t.Es.Write(CByte(1))
                                   t.Es.Write(New Byte() {&H74, 0, 0, 4})
                                   t.Texto1("Microsoft SQL Server")
                                   t.Es.Write(New Byte() {15, 0, 7, 208})
                               End Sub)
        resp.Done(&HFD, 0, 0)
        resp.Envia(red)
    End Sub

    ' SQL batch: ALL_HEADERS, then the statement text.
    Private Sub Lote(datos As Byte())
        Dim p As Integer = BitConverter.ToInt32(datos, 0)
        Dim resp As New TdsRespuesta
        Ejecuta(resp, Encoding.Unicode.GetString(datos, p, datos.Length - p), New List(Of SqliteParameter), &HFD)
        resp.Envia(red)
    End Sub

    ' Remote procedure call: only sp_executesql, with its statement and parameters.
    Private Sub Rpc(datos As Byte())
        Dim p As Integer = BitConverter.ToInt32(datos, 0)
        Dim largo As Integer = BitConverter.ToUInt16(datos, p)
        p += 2
        Dim procedimiento As String
        If largo = &HFFFF Then
            ' Only procedure ID 10 is recognised. SQL Server's other special procedure IDs, such
            ' as sp_prepare and sp_execute, end in error 2812 here.
            procedimiento = If(BitConverter.ToUInt16(datos, p) = 10, "sp_executesql", "#" & BitConverter.ToUInt16(datos, p))
            p += 2
        Else
            procedimiento = Encoding.Unicode.GetString(datos, p, largo * 2)
            p += largo * 2
        End If
        p += 2
        Dim valores As New List(Of Object)
        Dim nombres As New List(Of String)
        Dim resp As New TdsRespuesta
        Try
            While p < datos.Length
                Dim n As Integer = datos(p)
                nombres.Add(Encoding.Unicode.GetString(datos, p + 1, n * 2))
                p += 1 + n * 2 + 1
                valores.Add(LeeParametro(datos, p))
            End While
        Catch ex As NotSupportedException
            resp.ErrorSql(50000, ex.Message)
            resp.Done(&HFD, &H2, 0)
            resp.Envia(red)
            Return
        End Try
        If Not procedimiento.EndsWith("sp_executesql", StringComparison.OrdinalIgnoreCase) OrElse valores.Count = 0 Then
            resp.ErrorSql(2812, "Could not find stored procedure '" & procedimiento & "'.")
            resp.Done(&HFE, &H2, 0)
        Else
            Dim parametros As New List(Of SqliteParameter)
            For i As Integer = 2 To valores.Count - 1
                parametros.Add(New SqliteParameter(nombres(i), If(valores(i), DBNull.Value)))
            Next
            If Ejecuta(resp, CStr(valores(0)), parametros, &HFF) Then
                resp.Es.Write(CByte(&H79))
                resp.Es.Write(0)
                resp.Done(&HFE, 0, 0)
            End If
        End If
        resp.Envia(red)
    End Sub

    ' Reads one parameter's TYPE_INFO and value, and gives the value as SQLite takes it.
    Private Function LeeParametro(d As Byte(), ByRef p As Integer) As Object
        Dim tipo As Byte = d(p)
        p += 1
        Select Case tipo
            Case &H30, &H32, &H34, &H38, &H7F, &H3B, &H3E, &H3D  ' fixed length
                Dim n As Integer = LargoFijo(tipo)
                Return Numero(tipo, d, p, n)
            Case &H26, &H68, &H6D, &H6F  ' INTN, BITN, FLTN, DATETIMN
                p += 1
                Dim n As Integer = d(p)
                p += 1
                If n = 0 Then Return Nothing
                Return Numero(tipo, d, p, n)
            Case &H6A, &H6C  ' DECIMALN, NUMERICN
                Dim escala As Byte = d(p + 2)
                p += 3
                Dim n As Integer = d(p)
                p += 1
                If n = 0 Then Return Nothing
                Dim partes(2) As Integer
                For i As Integer = 0 To Math.Min(3, (n - 1) \ 4) - 1
                    partes(i) = BitConverter.ToInt32(d, p + 1 + i * 4)
                Next
                Dim valor As New Decimal(partes(0), partes(1), partes(2), d(p) = 0, escala)
                p += n
                Return CDbl(valor)
            Case &HE7, &HEF, &HA7, &HAF  ' NVARCHAR, NCHAR, VARCHAR, CHAR
                Dim maximo As Integer = BitConverter.ToUInt16(d, p)
                p += 7
                Dim bytes As Byte()
                If maximo = &HFFFF Then
                    bytes = LeePlp(d, p)
                Else
                    Dim n As Integer = BitConverter.ToUInt16(d, p)
                    p += 2
                    If n = &HFFFF Then Return Nothing
                    bytes = d.Skip(p).Take(n).ToArray()
                    p += n
                End If
                If bytes Is Nothing Then Return Nothing
                Return If(tipo = &HE7 Or tipo = &HEF, Encoding.Unicode, Encoding.Latin1).GetString(bytes)
            Case &H63, &H23  ' NTEXT, TEXT
                p += 9
                Dim n As Integer = BitConverter.ToInt32(d, p)
                p += 4
                If n = -1 Then Return Nothing
                Dim texto As String = If(tipo = &H63, Encoding.Unicode, Encoding.Latin1).GetString(d, p, n)
                p += n
                Return texto
            Case Else
                Throw New NotSupportedException("Parameter type " & tipo & " is not supported")
        End Select
    End Function

    Private Shared Function LargoFijo(tipo As Byte) As Integer
        Select Case tipo
            Case &H30, &H32 : Return 1
            Case &H34 : Return 2
            Case &H38, &H3B : Return 4
            Case Else : Return 8
        End Select
    End Function

    Private Shared Function Numero(tipo As Byte, d As Byte(), ByRef p As Integer, n As Integer) As Object
        Dim valor As Object
        Select Case True
            Case tipo = &H3D Or (tipo = &H6F And n = 8)
                valor = FechaSql(New Date(1900, 1, 1).AddDays(BitConverter.ToInt32(d, p)).AddMilliseconds(BitConverter.ToUInt32(d, p + 4) * 10.0 / 3))
            Case tipo = &H6F
                valor = FechaSql(New Date(1900, 1, 1).AddDays(BitConverter.ToUInt16(d, p)).AddMinutes(BitConverter.ToUInt16(d, p + 2)))
            Case tipo = &H3B Or (tipo = &H6D And n = 4)
                valor = CDbl(BitConverter.ToSingle(d, p))
            Case tipo = &H3E Or tipo = &H6D
                valor = BitConverter.ToDouble(d, p)
            Case n = 1
                valor = CLng(d(p))
            Case n = 2
                valor = CLng(BitConverter.ToInt16(d, p))
            Case n = 4
                valor = CLng(BitConverter.ToInt32(d, p))
            Case Else
                valor = BitConverter.ToInt64(d, p)
        End Select
        p += n
        Return valor
    End Function

    ' A value sent in chunks (nvarchar(max)); Nothing for NULL.
    Private Shared Function LeePlp(d As Byte(), ByRef p As Integer) As Byte()
        Dim total As ULong = BitConverter.ToUInt64(d, p)
        p += 8
        If total = ULong.MaxValue Then Return Nothing
        Dim bytes As New MemoryStream
        Do
            Dim n As Integer = BitConverter.ToInt32(d, p)
            p += 4
            If n = 0 Then Return bytes.ToArray()
            bytes.Write(d, p, n)
            p += n
        Loop
    End Function

    Private Shared Function FechaSql(fecha As Date) As String
        Return fecha.ToString("yyyy-MM-dd HH:mm:ss.fff", Invariante)
    End Function

    ''' <summary>
    ''' Text that Date.TryParse cannot read with the invariant culture makes DAY and MONTH return
    ''' NULL here, whereas SQL Server raises a conversion error.
    ''' </summary>
    Private Shared Function LeeFecha(texto As String) As Date?
        Dim fecha As Date
        If texto IsNot Nothing AndAlso Date.TryParse(texto, Invariante, DateTimeStyles.None, fecha) Then Return fecha
        Return Nothing
    End Function

    ' T-SQL that SQLite words otherwise: DELETE without FROM.
    Private Shared Function Traduce(sql As String) As String
        Return Regex.Replace(sql, "^\s*DELETE\s+(?!FROM\b)", "DELETE FROM ", RegexOptions.IgnoreCase)
    End Function

    ' Runs the statement and writes its result sets and counts, closed by tokens of the given
    ' DONE kind; on failure an error token. True when it ran.
    Private Function Ejecuta(resp As TdsRespuesta, sql As String, parametros As List(Of SqliteParameter), fin As Byte) As Boolean
        Dim cuerpo As New TdsRespuesta
        Try
            Using cmd As SqliteCommand = cnn.CreateCommand()
                ' Comparisons follow SQLite's default binary collation, so = is case-sensitive
                ' even though the client was told the collation is case-insensitive.
                cmd.CommandText = Traduce(sql)
                cmd.Parameters.AddRange(parametros)
                Using rd As SqliteDataReader = cmd.ExecuteReader()
                    ' Each set's DONE goes out once it is known whether another set follows.
                    Dim filas As Integer = -1
                    Do
                        If rd.FieldCount > 0 Then
                            If filas >= 0 Then cuerpo.Done(fin, &H11, filas)
                            filas = EscribeResultado(cuerpo, rd)
                        End If
                    Loop While rd.NextResult()
                    cuerpo.Done(fin, &H10, If(filas >= 0, filas, rd.RecordsAffected))
                End Using
            End Using
        Catch ex As SqliteException
            ' Every SQLite constraint failure becomes 2627, which SQL Server uses only for primary
            ' key and unique violations. A NULL into a NOT NULL column gives 515 there, and a
            ' foreign key or check conflict gives 547.
            resp.ErrorSql(If(ex.SqliteErrorCode = 19, 2627, 50000), ex.Message)
            resp.Done(If(fin = &HFF, CByte(&HFE), fin), &H2, 0)
            Return False
        End Try
        resp.Es.Write(cuerpo.Bytes())
        Return True
    End Function

    ' COLMETADATA and ROW tokens for the reader's current result set; returns the row count.
    Private Function EscribeResultado(resp As TdsRespuesta, rd As SqliteDataReader) As Integer
        Dim columnas As Integer = rd.FieldCount
        Dim declarados(columnas - 1) As String
        For i As Integer = 0 To columnas - 1
            Try
                declarados(i) = rd.GetDataTypeName(i).ToUpperInvariant()
            Catch ex As InvalidOperationException
            End Try
        Next
        Dim filas As New List(Of Object())
        While rd.Read()
            Dim fila(columnas - 1) As Object
            For i As Integer = 0 To columnas - 1
                fila(i) = If(rd.IsDBNull(i), Nothing, rd.GetValue(i))
                If declarados(i) Is Nothing Then declarados(i) = rd.GetDataTypeName(i).ToUpperInvariant()
            Next
            filas.Add(fila)
        End While
        Dim tipos(columnas - 1) As Char
        For i As Integer = 0 To columnas - 1
            Dim columna As Integer = i
            ' Column types come from SQLite's declared or stored types, not from a table
            ' definition as SQL Server reports them. For example, an expression column holding
            ' only small integers arrives as int.
            tipos(i) = TipoColumna(declarados(i), filas.Select(Function(f) f(columna)).Where(Function(v) v IsNot Nothing).ToList())
        Next
        resp.Es.Write(CByte(&H81))
        resp.Es.Write(CUShort(columnas))
        For i As Integer = 0 To columnas - 1
            resp.Es.Write(0)
            resp.Es.Write(CUShort(1))
            Select Case tipos(i)
                Case "N"c : resp.Es.Write(New Byte() {&HE7, &H40, &H1F}) : resp.Es.Write(Intercalacion)
                Case "I"c : resp.Es.Write(New Byte() {&H26, 4})
                Case "L"c : resp.Es.Write(New Byte() {&H26, 8})
                Case "F"c : resp.Es.Write(New Byte() {&H6D, 8})
                ' Every decimal column is announced as decimal(38,4), so values are rounded to
                ' four places whatever precision and scale SQL Server would report for that
                ' column.
                Case "D"c : resp.Es.Write(New Byte() {&H6A, 17, 38, 4})
                Case "T"c : resp.Es.Write(New Byte() {&H6F, 8})
            End Select
            resp.Texto1(rd.GetName(i))
        Next
        For Each fila In filas
            resp.Es.Write(CByte(&HD1))
            For i As Integer = 0 To columnas - 1
                EscribeValor(resp.Es, tipos(i), fila(i))
            Next
        Next
        Return filas.Count
    End Function

    ' A column's SQL Server type: N nvarchar, I int, L bigint, F float, D decimal, T datetime. It
    ' comes from the declared type where SQLite gives one, else from the values.
    Private Shared Function TipoColumna(declarado As String, valores As IEnumerable(Of Object)) As Char
        If declarado Is Nothing Then declarado = ""
        If declarado.Contains("DEC") Or declarado.Contains("NUMERIC") Or declarado.Contains("MONEY") Then Return "D"c
        If declarado.Contains("DATE") Or declarado.Contains("TIME") Then Return "T"c
        If declarado.Contains("FLOA") Or declarado.Contains("DOUB") Then Return "F"c
        Dim deValores As Boolean = declarado = "" Or declarado = "INTEGER" Or declarado = "REAL" Or declarado = "TEXT" Or declarado = "BLOB"
        If Not deValores And declarado.Contains("INT") Then deValores = True
        If Not deValores Then Return "N"c
        If Not valores.Any() Then Return If(declarado.Contains("INT"), "I"c, "N"c)
        If valores.All(Function(v) TypeOf v Is Long) Then
            Return If(valores.All(Function(v) CLng(v) >= Integer.MinValue And CLng(v) <= Integer.MaxValue), "I"c, "L"c)
        End If
        If valores.All(Function(v) TypeOf v Is Long Or TypeOf v Is Double) Then Return "F"c
        If valores.All(Function(v) TypeOf v Is String AndAlso PatronFecha.IsMatch(CStr(v))) Then Return "T"c
        Return "N"c
    End Function

    Private Shared Sub EscribeValor(es As BinaryWriter, tipo As Char, valor As Object)
        If tipo = "T"c And valor IsNot Nothing Then valor = LeeFecha(CStr(valor))
        If valor Is Nothing Then
            If tipo = "N"c Then es.Write(CUShort(&HFFFF)) Else es.Write(CByte(0))
            Return
        End If
        Select Case tipo
            Case "N"c
                Dim texto As String = Convert.ToString(valor, Invariante)
                ' Text longer than 4000 characters is cut off here, whereas SQL Server returns the
                ' whole stored value.
                If texto.Length > 4000 Then texto = texto.Substring(0, 4000)
                es.Write(CUShort(texto.Length * 2))
                es.Write(Encoding.Unicode.GetBytes(texto))
            Case "I"c
                es.Write(CByte(4))
                es.Write(CInt(valor))
            Case "L"c
                es.Write(CByte(8))
                es.Write(CLng(valor))
            Case "F"c
                es.Write(CByte(8))
                es.Write(Convert.ToDouble(valor, Invariante))
            Case "D"c
                Dim numero As Decimal = Decimal.Round(Convert.ToDecimal(valor, Invariante), 4)
                Dim entero As Decimal = Decimal.Truncate(Math.Abs(numero) * 10000D)
                Dim partes As Integer() = Decimal.GetBits(entero)
                es.Write(CByte(17))
                es.Write(If(numero < 0, CByte(0), CByte(1)))
                es.Write(partes(0))
                es.Write(partes(1))
                es.Write(partes(2))
                es.Write(0)
            Case "T"c
                Dim fecha As Date = CDate(valor)
                es.Write(CByte(8))
                es.Write(CInt((fecha.Date - New Date(1900, 1, 1)).TotalDays))
                es.Write(CUInt(Math.Round(fecha.TimeOfDay.TotalMilliseconds * 3 / 10)))
        End Select
    End Sub
End Class
