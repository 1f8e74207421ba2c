''' <summary>
''' Checks that the state form saves a change to an existing state, refuses a new key without a
''' name, and logs only the change.
''' </summary>
<Collection("BD")>
Public Class AltaEstadosTests
    <Fact>
    Public Sub Cambia_un_estado_existente_y_no_graba_sin_nombre()
        CargaMovimientos()
        Dim desde As Integer = Marca()
        Using frm As New frmVip_AltaEstados
            frm.Show()
            frm.txtClaveEstado.Text = "NLE"
            Assert.Equal("Nuevo León", frm.cstrEstado.Text)
            frm.cstrEstado.Text = "Nuevo Leon"
            Pulsa(frm.tbaPrincipal, frm.Grabar)

            ' SON is not among the seed states, so its name stays empty and Grabar marks the name
            ' field instead of inserting.
            frm.txtClaveEstado.Text = "SON"
            Pulsa(frm.tbaPrincipal, frm.Grabar)
            Assert.Equal("Este campo requiere información", frm.ErrorProv.GetError(frm.cstrEstado))
        End Using
        Dim estados As DataTable = Ejecuta("SELECT VipEstado_Estado FROM VipEstado WHERE VipEstado_ClaveEstado IN ('NLE', 'SON')")
        Assert.Equal("Nuevo Leon", estados.Rows.Cast(Of DataRow)().Single()(0))
        Assert.Equal("Modificación: Estado, NLE, Nuevo Leon", Bitacora(desde).Single()("VipSeguridad_Actividad"))
    End Sub
End Class
