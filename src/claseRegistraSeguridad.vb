''' <summary>
''' Writes one audit row to VipSeguridad per call, stamped with the local time from Now and the type
''' and activity text the caller passes. The connection and command exist only for that call. A
''' failure is shown in a message box and is not rethrown, so the caller carries on as if the row
''' was written.
''' </summary>
Public Class claseRegistraSeguridad

    ''' <summary>Escribe un renglón en la bitácora VipSeguridad con la fecha y la hora.</summary>
    Public Sub clase_RegistraSeguridad(ByVal strTipo As String, ByVal strActividad As String)
        Dim cnnBDVIP As New SqlClient.SqlConnection(modstrcnnBDVIP)
        Dim cmdSeg As New SqlClient.SqlCommand("INSERT INTO VipSeguridad (VipSeguridad_Fecha, VipSeguridad_Tipo, VipSeguridad_Actividad) VALUES (@Fecha, @Tipo, @Actividad)", cnnBDVIP)
        cmdSeg.Parameters.AddWithValue("@Fecha", Now)
        cmdSeg.Parameters.AddWithValue("@Tipo", strTipo)
        cmdSeg.Parameters.AddWithValue("@Actividad", strActividad)
        Try
            cnnBDVIP.Open()
            cmdSeg.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Finally
            cmdSeg.Dispose()
            cnnBDVIP.Close()
        End Try
    End Sub
End Class
