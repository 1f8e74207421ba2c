''' <summary>
''' Checks the detail form's filters and totals, the annual forms' monthly sums per member, clicks
''' on an empty grid, and reads with the server down. The expected figures follow from the seed
''' rows. Consumption is sale plus tax, points and rewards are the Pun and Imp sums, the balance is
''' consumption less points, and the percentage is rewards over consumption.
''' </summary>
<Collection("BD")>
Public Class MovimientosTests
    ' Rows the grid shows, then the totals: count, consumption, points, rewards, balance, %.
    Private Shared Function Totales(frm As FrmVip_Detalle) As String
        Return frm.grdCdx.VisibleRowCount & ": " & String.Join(" ", {frm.lblTotal.Text, frm.lblConsumos.Text, frm.lblPuntos.Text, frm.lblRecompensas.Text, frm.lblSaldo.Text, frm.lblPorc.Text})
    End Function

    <Fact>
    Public Sub El_detalle_filtra_y_totaliza()
        CargaMovimientos()
        Using frm As New FrmVip_Detalle
            frm.Show()
            ' Unfiltered, 800 in sales plus 128 tax gives 928. Points are 0+50+10+5+20 = 85 and
            ' rewards 40, so the balance is 928 − 85 = 843 and 40 / 928 = 4.3%.
            Assert.Equal("5: 5 928.00 85 40.00 843 4.3%", Totales(frm))
            ' Ages are 30–31, 45–46 and 60–61, so a minimum of 43 keeps V002 and V003 and a
            ' maximum of 47 keeps V001 and V002. L02 keeps 300 + 48 from V002 and 50 + 8 from
            ' V003, 406 in all.
            Dim filtros As New List(Of KeyValuePair(Of Action, String)) From {
                New KeyValuePair(Of Action, String)(Sub() frm.txtClaveVip.Text = "V002", "1: 1 348.00 10 0.00 338 0.0%"),
                New KeyValuePair(Of Action, String)(Sub() frm.txtNombre.Text = "Car", "2: 2 232.00 25 20.00 207 8.6%"),
                New KeyValuePair(Of Action, String)(Sub() frm.nupMin.Value = Edad2 - 2, "3: 3 580.00 35 20.00 545 3.4%"),
                New KeyValuePair(Of Action, String)(Sub() frm.nupMax.Value = Edad2 + 2, "3: 3 696.00 60 20.00 636 2.9%"),
                New KeyValuePair(Of Action, String)(Sub() frm.cmbSexo.SelectedIndex = 2, "4: 4 580.00 75 40.00 505 6.9%"),
                New KeyValuePair(Of Action, String)(Sub() frm.cmbMes.SelectedIndex = 5, "1: 1 348.00 10 0.00 338 0.0%"),
                New KeyValuePair(Of Action, String)(Sub() frm.ctxtClaveGrupo.Text = "ORO", "4: 4 580.00 75 40.00 505 6.9%"),
                New KeyValuePair(Of Action, String)(Sub() frm.ctxtClaveCiudad.Text = "GDL", "2: 2 348.00 50 20.00 298 5.7%"),
                New KeyValuePair(Of Action, String)(Sub() frm.ctxtClaveEstado.Text = "CDM", "2: 2 232.00 25 20.00 207 8.6%"),
                New KeyValuePair(Of Action, String)(Sub() frm.txtLoc.Text = "L02", "2: 2 406.00 15 5.00 391 1.2%"),
                New KeyValuePair(Of Action, String)(Sub() frm.txtClaveVip.Text = "X999", "0: 0 0.00 0 0.00 0 0.0%")}
            For Each filtro In filtros
                filtro.Key.Invoke()
                Assert.Equal(filtro.Value, Totales(frm))
                ' ExhibeTodo clears the filter, and the full totals are checked again so each
                ' filter is measured alone.
                Pulsa(frm.tbaPrincipal, frm.ExhibeTodo)
                Assert.Equal("5: 5 928.00 85 40.00 843 4.3%", Totales(frm))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Un_clic_en_el_grid_vacio_no_hace_nada()
        CargaMovimientos()
        Using frm As New FrmVip_Detalle
            frm.Show()
            frm.txtClaveVip.Text = "X999"
            ' Touching a grid with no rows must not close the form or change the zero totals.
            Toca(frm.grdCdx)
            Assert.True(frm.Visible)
            Assert.Equal("0: 0 0.00 0 0.00 0 0.0%", Totales(frm))
        End Using
        Using frm As New frmVip_AnualPun
            frm.Show()
            frm.txtClaveVip.Text = "X999"
            Toca(frm.grdCdx)
            Assert.True(frm.Visible)
            Assert.Equal("0: 0 0 0 0 0 0 0", Meses(CType(frm.grdCdx.DataSource, DataView), frm.lbl01, frm.lbl02, frm.lbl03, frm.lbl04, frm.lbl05, frm.lbl06, frm.lblAnual))
        End Using
    End Sub

    <Fact>
    Public Sub Sin_servidor_los_movimientos_avisan_y_siguen()
        CargaMovimientos()
        ' The load goes on to the rows, which tell why they are missing.
        Assert.NotEmpty(Avisos(Sub() SinServidor(Sub()
                                                       Using frm As New frmVip_AnualRec
                                                           frm.Show()
                                                       End Using
                                                   End Sub)))
        Using frm As New FrmVip_Detalle
            frm.Show()
            ' Changing a filter with the server down gives one notice with a blank title and keeps
            ' the typed value.
            Assert.Equal({""}, Avisos(Sub() SinServidor(Sub() frm.txtLoc.Text = "L01")))
            Assert.Equal("L01", frm.txtLoc.Text)
        End Using
    End Sub

    ' The month labels, the annual label and the rows, then the members' month columns.
    Private Shared Function Meses(tabla As DataView, ParamArray etiquetas As Label()) As String
        ' Starts with the row count of the view, then each label's text in the order given.
        Return tabla.Count & ": " & String.Join(" ", etiquetas.Select(Function(l) l.Text))
    End Function

    <Fact>
    Public Sub Los_anuales_suman_cada_mes_por_cliente()
        CargaMovimientos()
        Using frm As New frmVip_AnualPun
            frm.Show()
            Dim vista As DataView = CType(frm.grdCdx.DataSource, DataView)
            ' Points by month: February 10 from V002, March 50 + 5 from V001 and V003, June 20
            ' from V003, 85 for the year. Row 0 is V001 and row 2 is V003.
            Assert.Equal("3: 0 10 55 0 0 20 85", Meses(vista, frm.lbl01, frm.lbl02, frm.lbl03, frm.lbl04, frm.lbl05, frm.lbl06, frm.lblAnual))
            Assert.Equal({0.0, 50.0, 50.0}, {CDbl(vista(0)("aEne")), CDbl(vista(0)("aMar")), CDbl(vista(0)("aTot"))})
            Assert.Equal({5.0, 20.0, 25.0}, {CDbl(vista(2)("aMar")), CDbl(vista(2)("aJun")), CDbl(vista(2)("aTot"))})
            ' vista was taken before the city filter, so its count of 1 means the form filters
            ' that same view.
            frm.ctxtClaveCiudad.Text = "GDL"
            Assert.Equal("1: 0 0 50 0 0 0 50", Meses(vista, frm.lbl01, frm.lbl02, frm.lbl03, frm.lbl04, frm.lbl05, frm.lbl06, frm.lblAnual))
        End Using
        Using frm As New frmVip_AnualRec
            frm.Show()
            Dim vista As DataView = CType(frm.grdCdx.DataSource, DataView)
            ' Rewards use Imp instead: March 20 + 5 and June 15, 40 for the year; CMX leaves only
            ' V003's 5 and 15.
            Assert.Equal("3: 0 0 25 0 0 15 40", Meses(vista, frm.lbl01, frm.lbl02, frm.lbl03, frm.lbl04, frm.lbl05, frm.lbl06, frm.lblAnual))
            Assert.Equal({5.0, 15.0, 20.0}, {CDbl(vista(2)("aMar")), CDbl(vista(2)("aJun")), CDbl(vista(2)("aTot"))})
            frm.ctxtClaveCiudad.Text = "CMX"
            Assert.Equal("1: 0 0 5 0 0 15 20", Meses(vista, frm.lbl01, frm.lbl02, frm.lbl03, frm.lbl04, frm.lbl05, frm.lbl06, frm.lblAnual))
        End Using
    End Sub
End Class
