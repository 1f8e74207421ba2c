Imports System.IO
Imports System.Text

' Part of the SQL Server stand-in: builds a server message of TDS tokens and sends it in packets.
Public Class TdsRespuesta
    Private ReadOnly ms As New MemoryStream
    Public ReadOnly Es As New BinaryWriter(ms, Encoding.Unicode)

    Public Function Bytes() As Byte()
        Es.Flush()
        Return ms.ToArray()
    End Function

    Public Sub Texto1(texto As String)   ' B_VARCHAR
        Es.Write(CByte(texto.Length))
        Es.Write(Encoding.Unicode.GetBytes(texto))
    End Sub

    Public Sub Texto2(texto As String)   ' US_VARCHAR
        Es.Write(CUShort(texto.Length))
        Es.Write(Encoding.Unicode.GetBytes(texto))
    End Sub

    ' Writes a token whose body starts with its 2-byte length.
    Public Sub ConLongitud(token As Byte, cuerpo As Action(Of TdsRespuesta))
        Dim parte As New TdsRespuesta
        cuerpo(parte)
        Dim bytes As Byte() = parte.ms.ToArray()
        Es.Write(token)
        Es.Write(CUShort(bytes.Length))
        Es.Write(bytes)
    End Sub

    ' DONE (&HFD), DONEPROC (&HFE) or DONEINPROC (&HFF); status &H10 says the count is valid.
    Public Sub Done(token As Byte, estado As UShort, cuenta As Long)
        Es.Write(token)
        Es.Write(estado)
        Es.Write(CUShort(&HC1))
        Es.Write(cuenta)
    End Sub

    Public Sub ErrorSql(numero As Integer, mensaje As String)
        ConLongitud(&HAA, Sub(t)
                              t.Es.Write(numero)
                              t.Es.Write(CByte(1))
                              t.Es.Write(CByte(16))
                              t.Texto2(mensaje)
                              t.Texto1("127.0.0.1")
                              t.Texto1("")
                              t.Es.Write(1)
                          End Sub)
    End Sub

    ' Sends the message as packets of type 4 (tabular result), the last one marked end of message.
    Public Sub Envia(red As Stream, Optional tipo As Byte = 4)
        Dim datos As Byte() = ms.ToArray()
        Const Maximo As Integer = 4088
        Dim pos As Integer = 0
        Dim paquete As Byte = 1
        Do
            Dim n As Integer = Math.Min(Maximo, datos.Length - pos)
            Dim ultimo As Boolean = pos + n >= datos.Length
            Dim cabeza As Byte() = {tipo, If(ultimo, CByte(1), CByte(0)), CByte((n + 8) >> 8), CByte((n + 8) And &HFF), 0, 0, paquete, 0}
            red.Write(cabeza, 0, 8)
            red.Write(datos, pos, n)
            pos += n
            paquete = CByte((paquete + 1) And &HFF)
            If ultimo Then Exit Do
        Loop
        red.Flush()
    End Sub
End Class
