''' <summary>
''' Tests that the parameters form shows the VipPrm row and writes edits back to it. Each test seeds
''' VipPrm with SQL, opens the form, edits its boxes and presses Grabar through the toolbar. It then
''' checks the stored row, the boxes and the log entries written since Marca().
''' </summary>
<Collection("BD")>
Public Class ParametrosTests
    <Fact>
    Public Sub Muestra_y_graba_los_parametros()
        ' VipPrm_RWabono holds five 5-character codes in a row, so the second abono box shows its
        ' second slot, "10003".
        Ejecuta("UPDATE VipPrm SET VipPrm_Iva = 16, VipPrm_VecPrm = '10000000', VipPrm_RWcargo = '10001', VipPrm_RWabono = '1000210003100041000510006', VipPrm_RWpuntos2 = 200")
        Dim desde As Integer = Marca()
        Using frm As New frmVip_Parametros
            frm.Show()
            Assert.Equal({"16.0000", "10001", "10003", "200"}, {frm.ctxtIva.Text, frm.ctxtRewCargo.Text, frm.ctxtRewAbono2.Text, frm.ctxtPuntos2.Text})
            Assert.True(frm.chkIva.Checked)

            frm.ctxtIva.Text = "15.5"
            frm.ctxtRewAbono2.Text = "20003"
            frm.ctxtPuntos2.Text = "250"
            frm.chkIva.Checked = False
            Pulsa(frm.tbaPrincipal, frm.Grabar)

            Dim fila As DataRow = Ejecuta("SELECT * FROM VipPrm WHERE VipPrm_Clave = '0001'").Rows(0)
            Assert.Equal({15.5D, 250D}, {fila("VipPrm_Iva"), fila("VipPrm_RWpuntos2")})
            ' Only the second 5-character slot changes, from 10003 to 20003.
            Assert.Equal("1000220003100041000510006", fila("VipPrm_RWabono"))
            ' Unchecking chkIva stores "0" as the first character of VipPrm_VecPrm, where the seed
            ' had "1".
            Assert.StartsWith("0", fila("VipPrm_VecPrm"))
            Assert.Equal({"15.5000", "20003", "250"}, {frm.ctxtIva.Text, frm.ctxtRewAbono2.Text, frm.ctxtPuntos2.Text})
            Assert.False(frm.chkIva.Checked)
        End Using
        ' One save leaves exactly one log entry, of type "M".
        Assert.Equal("M", Bitacora(desde).Single()("VipSeguridad_Tipo"))
    End Sub

    <Fact>
    Public Sub Un_plu_en_blanco_o_mas_corto_queda_en_su_lugar()
        Ejecuta("UPDATE VipPrm SET VipPrm_RWcargo = '10001', VipPrm_RWabono = '1000210003100041000510006', VipPrm_RWpuntos2 = 200")
        Using frm As New frmVip_Parametros
            frm.Show()
            frm.ctxtRewCargo.Text = ""
            frm.ctxtRewAbono1.Text = ""
            frm.ctxtRewAbono2.Text = "7"
            frm.ctxtRewAbono5.Text = ""
            Assert.Empty(Avisos(Sub() Pulsa(frm.tbaPrincipal, frm.Grabar)))

            Dim fila As DataRow = Ejecuta("SELECT * FROM VipPrm WHERE VipPrm_Clave = '0001'").Rows(0)
            ' Each slot stays 5 characters wide: a blank box gives five spaces, and "7" is padded
            ' on the right to "7    ", so the later codes keep their places.
            Assert.Equal("     7    1000410005     ", fila("VipPrm_RWabono"))
            Assert.Equal({"", "", "7", "10004", "200"}, {frm.ctxtRewCargo.Text, frm.ctxtRewAbono1.Text.Trim, frm.ctxtRewAbono2.Text.Trim, frm.ctxtRewAbono3.Text, frm.ctxtPuntos2.Text})
        End Using
    End Sub

    <Fact>
    Public Sub Una_tasa_en_blanco_se_avisa_y_no_se_graba()
        Ejecuta("UPDATE VipPrm SET VipPrm_Iva = 16, VipPrm_RWcargo = '10001', VipPrm_RWabono = '1000210003100041000510006'")
        Dim desde As Integer = Marca()
        Using frm As New frmVip_Parametros
            frm.Show()
            frm.ctxtIva.Text = ""
            ' A blank rate raises one message box titled "Status"; no log entry is written and the
            ' rate stays 16.
            Assert.Equal({"Status"}, Avisos(Sub() Pulsa(frm.tbaPrincipal, frm.Grabar)))
        End Using
        Assert.Empty(Bitacora(desde))
        Assert.Equal(16D, CDec(Ejecuta("SELECT VipPrm_Iva FROM VipPrm").Rows(0)(0)))
    End Sub
End Class
