<Collection("BD")>
Public Class ReportesTests
    ' Prints the document of the preview that opens and gives back the text of its pages.
    Private Shared Function Paginas() As Func(Of String)
        Dim texto As String = Nothing
        AlAbrir(Of frmVip_ImpDetalle)(Sub(frm)
                                          frm.Document.PrintController = New Drawing.Printing.PreviewPrintController
                                          frm.Document.Print()
                                          texto = String.Join(vbFormFeed, frm.strPaginas)
                                          frm.Close()
                                      End Sub)
        Return Function() texto
    End Function

    <Fact>
    Public Sub El_detalle_imprime_solo_los_renglones_filtrados_y_lo_registra()
        CargaMovimientos()
        Dim desde As Integer = Marca()
        Using frm As New FrmVip_Detalle
            frm.Show()
            frm.txtClaveVip.Text = "V003"
            Dim texto = Paginas()
            Pulsa(frm.tbaPrincipal, frm.Imprimir)
            Assert.Contains("Carla Ruiz", texto())
            Assert.Contains("Registros: 2", texto())
            Assert.DoesNotContain("Ana Pérez", texto())
            Assert.DoesNotContain("Bruno Díaz", texto())
        End Using
        Dim registro As DataRow = Bitacora(desde).Single()
        Assert.Equal("R", registro("VipSeguridad_Tipo"))
        Assert.StartsWith("Reporte: Detalle", registro("VipSeguridad_Actividad"))
    End Sub

    <Fact>
    Public Sub El_catalogo_de_grupos_imprime_todos_los_grupos()
        CargaMovimientos()
        Using frm As New frmVip_ConsultaGrupos
            frm.Show()
            Dim texto = Paginas()
            Pulsa(frm.tbaPrincipal, frm.Imprimir)
            Assert.Contains("ORO    Oro", texto())
            Assert.Contains("PLA    Plata", texto())
        End Using
    End Sub
End Class
