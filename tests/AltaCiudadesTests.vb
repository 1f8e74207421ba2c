''' <summary>
''' Drives the city capture form through adding, changing and deleting one city. It also covers
''' refused saves, a save that collides with a row inserted behind the form, and reads with the
''' server down. Each test reloads the seed data first. The tests that check the activity log take a
''' Marca count beforehand, so Bitacora returns only their own rows.
''' </summary>
<Collection("BD")>
Public Class AltaCiudadesTests
    ''' <summary>
    ''' Reads the city straight from the table, with the key pasted into the SQL. SingleOrDefault
    ''' gives Nothing when no row matches; otherwise column 1 is the name and column 2 the state
    ''' key, as in the seed inserts.
    ''' </summary>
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

            ' Typing the saved key again reloads the row, and the state label is filled from
            ' VipEstado, where the seed data has JAL as Jalisco.
            frm.txtClaveCiudad.Text = "TLQ"
            Assert.Equal({"Tlaquepaque", "JAL", "Jalisco"}, {frm.cstrCiudad.Text, frm.cstrClaveEstado.Text, frm.lblEstado.Text})
            frm.cstrCiudad.Text = "San Pedro Tlaquepaque"
            Pulsa(frm.tbaPrincipal, frm.Grabar)
            Assert.Equal("San Pedro Tlaquepaque", Ciudad("TLQ")(1))

            frm.txtClaveCiudad.Text = "TLQ"
            ' The Yes answer is set up before Borrar so the delete's confirmation is accepted when
            ' it appears.
            Contesta(DialogResult.Yes)
            Pulsa(frm.tbaPrincipal, frm.Borrar)
            Assert.Null(Ciudad("TLQ"))
        End Using
        ' One log row per step, in order: A for the add, M for the change, B for the delete.
        Assert.Equal({"A", "M", "B"}, Bitacora(desde).Select(Function(r) r("VipSeguridad_Tipo")))
        ' The delete's entry carries the name as last changed, not the one first saved.
        Assert.Equal("Baja: Ciudad, TLQ, San Pedro Tlaquepaque", Bitacora(desde)(2)("VipSeguridad_Actividad"))
    End Sub

    <Fact>
    Public Sub No_borra_una_ciudad_que_usa_un_cliente()
        CargaMovimientos()
        Using frm As New frmVip_AltaCiudades
            frm.Show()
            ' GDL is the city of seed member V001, so the delete is refused and only an OK notice
            ' is answered.
            frm.txtClaveCiudad.Text = "GDL"
            Contesta(DialogResult.OK)
            Pulsa(frm.tbaPrincipal, frm.Borrar)
        End Using
        Assert.Equal("Guadalajara", Ciudad("GDL")(1))
    End Sub

    <Fact>
    Public Sub No_graba_sin_clave_sin_nombre_ni_con_un_estado_que_no_existe()
        CargaMovimientos()
        Using frm As New frmVip_AltaCiudades
            frm.Show()
            ' Enter on the empty key marks it and leaves it open for typing.
            Tecla(frm.txtClaveCiudad, Keys.Enter)
            Assert.True(frm.txtClaveCiudad.Enabled)
            Assert.Equal("Este campo requiere información", frm.ErrorProv.GetError(frm.txtClaveCiudad))

            frm.txtClaveCiudad.Text = "ZAP"
            frm.cstrClaveEstado.Text = "JAL"
            Pulsa(frm.tbaPrincipal, frm.Grabar)
            Assert.Equal("Este campo requiere información", frm.ErrorProv.GetError(frm.cstrCiudad))

            frm.cstrCiudad.Text = "Zapopan"
            ' XXX is not among the seed states, so the state label stays empty before the save is
            ' tried.
            frm.cstrClaveEstado.Text = "XXX"
            Assert.Equal("", frm.lblEstado.Text)
            Pulsa(frm.tbaPrincipal, frm.Grabar)
            Assert.Equal("No existe la clave de estado", frm.ErrorProv.GetError(frm.cstrClaveEstado))
        End Using
        Assert.Null(Ciudad("ZAP"))
    End Sub

    <Fact>
    Public Sub Un_alta_que_falla_se_avisa_y_no_se_registra()
        CargaMovimientos()
        Dim desde As Integer = Marca()
        Using frm As New frmVip_AltaCiudades
            frm.Show()
            frm.txtClaveCiudad.Text = "TLQ"
            ' Someone else adds the same key before this capture is saved.
            Ejecuta("INSERT INTO VipCiudad VALUES ('TLQ', 'Tlaquepaque', 'JAL')")
            frm.cstrCiudad.Text = "San Pedro"
            frm.cstrClaveEstado.Text = "JAL"
            ' The save runs into the key inserted above and gives one notice titled Error, leaving
            ' the other row and the log as they were.
            Assert.Equal({"Error"}, Avisos(Sub() Pulsa(frm.tbaPrincipal, frm.Grabar)))
        End Using
        Assert.Empty(Bitacora(desde))
        Assert.Equal("Tlaquepaque", Ciudad("TLQ")(1))
    End Sub

    <Fact>
    Public Sub Sin_servidor_cada_lectura_avisa_y_la_captura_sigue()
        CargaMovimientos()
        Using frm As New frmVip_AltaCiudades
            frm.Show()
            ' The city look-up and the check before a delete, then the delete's own question.
            Dim titulos As List(Of String) = Avisos(Sub() SinServidor(Sub()
                                                                           frm.txtClaveCiudad.Text = "TLQ"
                                                                           Pulsa(frm.tbaPrincipal, frm.Borrar)
                                                                       End Sub))
            Assert.Equal({"", "", "Aviso!"}, titulos)
            ' The key box stays enabled after the failed reads, so capture can go on.
            Assert.True(frm.txtClaveCiudad.Enabled)
        End Using
    End Sub
End Class
