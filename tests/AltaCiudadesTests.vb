<Collection("BD")>
Public Class AltaCiudadesTests
    Private Function Ciudad(clave As String) As DataRow
        Return Ejecuta("SELECT * FROM VipCiudad WHERE VipCiudad_ClaveCiudad = '" & clave & "'").Rows.Cast(Of DataRow)().SingleOrDefault()
    End Function

    <Fact>
    Public Sub Agrega_cambia_y_borra_una_ciudad_y_lo_registra()
        CargaMovimientos()
        Dim desde As Integer = Marca()
        Using frm As New frmVip_AltaCiudades
            frm.Show()
            frm.txtClaveCiudad.Text = "TLQ"
            frm.cstrCiudad.Text = "Tlaquepaque"
            frm.cstrClaveEstado.Text = "JAL"
            Pulsa(frm.tbaPrincipal, frm.Grabar)
            Assert.Equal({"Tlaquepaque", "JAL"}, {Ciudad("TLQ")(1), Ciudad("TLQ")(2)})

            frm.txtClaveCiudad.Text = "TLQ"
            Assert.Equal({"Tlaquepaque", "JAL", "Jalisco"}, {frm.cstrCiudad.Text, frm.cstrClaveEstado.Text, frm.lblEstado.Text})
            frm.cstrCiudad.Text = "San Pedro Tlaquepaque"
            Pulsa(frm.tbaPrincipal, frm.Grabar)
            Assert.Equal("San Pedro Tlaquepaque", Ciudad("TLQ")(1))

            frm.txtClaveCiudad.Text = "TLQ"
            Contesta(DialogResult.Yes)
            Pulsa(frm.tbaPrincipal, frm.Borrar)
            Assert.Null(Ciudad("TLQ"))
        End Using
        Assert.Equal({"A", "M", "B"}, Bitacora(desde).Select(Function(r) r("VipSeguridad_Tipo")))
        Assert.Equal("Baja: Ciudad, TLQ, San Pedro Tlaquepaque", Bitacora(desde)(2)("VipSeguridad_Actividad"))
    End Sub

    <Fact>
    Public Sub No_borra_una_ciudad_que_usa_un_cliente()
        CargaMovimientos()
        Using frm As New frmVip_AltaCiudades
            frm.Show()
            frm.txtClaveCiudad.Text = "GDL"
            Contesta(DialogResult.OK)
            Pulsa(frm.tbaPrincipal, frm.Borrar)
        End Using
        Assert.Equal("Guadalajara", Ciudad("GDL")(1))
    End Sub

    <Fact>
    Public Sub No_graba_sin_nombre()
        CargaMovimientos()
        Using frm As New frmVip_AltaCiudades
            frm.Show()
            frm.txtClaveCiudad.Text = "ZAP"
            frm.cstrClaveEstado.Text = "JAL"
            Pulsa(frm.tbaPrincipal, frm.Grabar)
            Assert.Equal("Este campo requiere información", frm.ErrorProv.GetError(frm.cstrCiudad))
        End Using
        Assert.Null(Ciudad("ZAP"))
    End Sub
End Class
