''' <summary>
''' Exercises the look-up dialogs opened from the detail, annual and city forms. A handler
''' registered with AlAbrir acts on the dialog as soon as it opens, and only then does the menu
''' click that opens it run. Each test then checks what the calling form kept. Elige picks a row by
''' key or closes without a pick, and Consulta runs both cases for one menu option. Keys and names
''' come from the seed data.
''' </summary>
<Collection("BD")>
Public Class ConsultasTests
    ''' <summary>
    ''' Finds the one DataGrid placed inside a GroupBox of the dialog; Single throws if there is
    ''' none or more than one.
    ''' </summary>
    Private Shared Function Rejilla(frm As Form) As DataGrid
        Return frm.Controls.OfType(Of GroupBox)().SelectMany(Function(g) g.Controls.OfType(Of DataGrid)()).Single()
    End Function

    ' Picks the row with the key in the look-up dialog that opens, or closes it without a pick.
    ' antes runs just before the pick.
    Private Shared Sub Elige(Of T As Form)(clave As String, Optional antes As Action = Nothing)
        AlAbrir(Of T)(Sub(frm)
                          If clave Is Nothing Then
                              frm.Close()
                              Return
                          End If
                          Dim grid As DataGrid = Rejilla(frm)
                          Dim vista As DataView = CType(grid.DataSource, DataView)
                          ' Makes current the first row whose first column, trimmed, equals the
                          ' key; First throws when no row has it, so the key must be in the seed
                          ' data.
                          grid.CurrentRowIndex = Enumerable.Range(0, vista.Count).First(Function(i) CStr(vista(i)(0)).Trim = clave)
                          If antes IsNot Nothing Then antes()
                          DobleClic(grid)
                      End Sub)
    End Sub

    ''' <summary>
    ''' Elige must come before PerformClick so the handler is in place when the dialog opens; in the
    ''' second round the dialog closes unpicked and the key must stay as first chosen.
    ''' </summary>
    Private Shared Sub Consulta(Of T As Form)(opcion As MenuItem, caja As TextBox, etiqueta As Label, clave As String, nombre As String)
        Elige(Of T)(clave)
        opcion.PerformClick()
        Assert.Equal({clave, nombre}, {caja.Text, etiqueta.Text})
        Elige(Of T)(Nothing)
        opcion.PerformClick()
        Assert.Equal(clave, caja.Text)
    End Sub

    <Fact>
    Public Sub En_el_detalle_cada_consulta_llena_la_clave_y_su_nombre()
        CargaMovimientos()
        Using frm As New FrmVip_Detalle
            frm.Show()
            Consulta(Of frmVip_ConsultaClientes)(frm.cnmConCli, frm.txtClaveVip, frm.lblCliente, "V002", "Bruno Díaz")
            Consulta(Of frmVip_ConsultaGrupos)(frm.cmnConGpo, frm.ctxtClaveGrupo, frm.lblGrupo, "PLA", "Plata")
            Consulta(Of frmVip_ConsultaCiudades)(frm.cmnuConCiu, frm.ctxtClaveCiudad, frm.lblCiudad, "MTY", "Monterrey")
            Consulta(Of frmVip_ConsultaEstados)(frm.cmnConEdo, frm.ctxtClaveEstado, frm.lblEstado, "NLE", "Nuevo León")
            Consulta(Of frmVip_ConsultaLocs)(frm.mnuConLoc, frm.txtLoc, frm.lblLoc, "L02", "Norte")
            ' With all five keys set, only V002's February movement at L02 matches every filter.
            Assert.Equal(1, CType(frm.grdCdx.DataSource, DataView).Count)
        End Using
    End Sub

    <Fact>
    Public Sub Si_el_servidor_cae_tras_elegir_un_grupo_se_avisa_y_sigue()
        CargaMovimientos()
        Dim cadena As String = modstrcnnBDVIP
        Using frm As New frmVip_AnualRec
            frm.Show()
            ' The connection string is swapped just before the double-click, so the pick is made
            ' and only what follows it runs against NadieEscucha.
            Elige(Of frmVip_ConsultaGrupos)("PLA", Sub() modstrcnnBDVIP = NadieEscucha)
            Try
                Assert.Equal({""}, Avisos(Sub() frm.cmnConGpo.PerformClick()))
            Finally
                modstrcnnBDVIP = cadena
            End Try
            Assert.Equal("PLA", frm.ctxtClaveGrupo.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Una_consulta_sin_renglones_deja_la_clave_vacia()
        CargaMovimientos()
        ' With these catalogues empty, each dialog's grid has no rows to pick.
        Ejecuta("DELETE FROM VipGrupo; DELETE FROM VipEstado; DELETE FROM VipLoc")
        Using frm As New FrmVip_Detalle
            frm.Show()
            For Each opcion In {(frm.cmnConGpo, "frmVip_ConsultaGrupos"), (frm.cmnConEdo, "frmVip_ConsultaEstados"), (frm.mnuConLoc, "frmVip_ConsultaLocs")}
                ' Focus, click and double-click the empty grid, then Insertar (button 2, past a separator), then close.
                AlAbrir(Of Form)(Sub(consulta)
                                     Toca(Rejilla(consulta))
                                     Dim tba As ToolBar = consulta.Controls.OfType(Of ToolBar)().Single()
                                     Pulsa(tba, tba.Buttons(2))
                                     consulta.Close()
                                 End Sub, opcion.Item2)
                opcion.Item1.PerformClick()
            Next
            Assert.Equal({"", "", ""}, {frm.ctxtClaveGrupo.Text, frm.ctxtClaveEstado.Text, frm.txtLoc.Text})
        End Using
    End Sub

    <Fact>
    Public Sub En_alta_de_ciudades_consulta_ciudades_y_da_de_alta_estados()
        CargaMovimientos()
        Using frm As New frmVip_AltaCiudades
            frm.Show()
            Elige(Of frmVip_ConsultaCiudades)("MTY")
            frm.cmnCiu.PerformClick()
            Assert.Equal({"MTY", "Monterrey", "NLE"}, {frm.txtClaveCiudad.Text, frm.cstrCiudad.Text, frm.cstrClaveEstado.Text})

            ' The handler for the state form is registered before cmnAltEdo opens it, and the COL
            ' it saves is what the estados look-up then finds.
            AlAbrir(Of frmVip_AltaEstados)(Sub(alta)
                                              alta.txtClaveEstado.Text = "COL"
                                              alta.cstrEstado.Text = "Colima"
                                              Pulsa(alta.tbaPrincipal, alta.Grabar)
                                              alta.Close()
                                          End Sub)
            frm.cmnAltEdo.PerformClick()
            Elige(Of frmVip_ConsultaEstados)("COL")
            frm.cmnConEdo.PerformClick()
            Assert.Equal({"COL", "Colima"}, {frm.cstrClaveEstado.Text, frm.lblEstado.Text})
        End Using
    End Sub
End Class
