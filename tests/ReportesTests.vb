<Collection("BD")>
Public Class ReportesTests
    ' Prints the document of the preview that opens and gives back the text of its pages, the size
    ' of the first page as the preview draws it, and how far right, from the page's left edge, the
    ' longest line reaches in the report's font.
    Private Shared Function Impreso() As Func(Of (texto As String, pagina As Drawing.Size, derecha As Single))
        Dim reporte As (texto As String, pagina As Drawing.Size, derecha As Single)
        AlAbrir(Of frmVip_ImpDetalle)(Sub(frm)
                                          Dim vista As New Drawing.Printing.PreviewPrintController
                                          AddHandler frm.Document.PrintPage, Sub(s, e) reporte.derecha = Math.Max(reporte.derecha, e.MarginBounds.Left + e.Graphics.MeasureString(frm.strPaginas.Last, frm.fntReporte).Width)
                                          frm.Document.PrintController = vista
                                          frm.Document.Print()
                                          reporte.texto = String.Join(vbFormFeed, frm.strPaginas)
                                          reporte.pagina = vista.GetPreviewPageInfo()(0).PhysicalSize
                                          frm.Close()
                                      End Sub)
        Return Function() reporte
    End Function

    <Fact>
    Public Sub El_detalle_imprime_solo_los_renglones_filtrados_y_lo_registra()
        CargaMovimientos()
        Dim desde As Integer = Marca()
        Using frm As New FrmVip_Detalle
            frm.Show()
            frm.txtClaveVip.Text = "V003"
            Dim reporte = Impreso()
            Pulsa(frm.tbaPrincipal, frm.Imprimir)
            Assert.Contains("Carla Ruiz", reporte().texto)
            Assert.Contains("Registros: 2", reporte().texto)
            Assert.DoesNotContain("Ana Pérez", reporte().texto)
            Assert.DoesNotContain("Bruno Díaz", reporte().texto)
            ' The wide report's page is drawn wider than tall, and its every column is on it.
            Assert.True(reporte().pagina.Width > reporte().pagina.Height, reporte().pagina.ToString)
            Assert.InRange(reporte().derecha, 0, reporte().pagina.Width)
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
            Dim reporte = Impreso()
            Pulsa(frm.tbaPrincipal, frm.Imprimir)
            Assert.Contains("ORO    Oro", reporte().texto)
            Assert.Contains("PLA    Plata", reporte().texto)
        End Using
    End Sub
End Class
