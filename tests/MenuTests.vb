''' <summary>
''' Clicks each main menu option and checks that it opens the expected form type.
''' </summary>
<Collection("BD")>
Public Class MenuTests
    <Fact>
    Public Sub Cada_opcion_abre_su_pantalla()
        Using menu As New frmVip_Menu
            menu.Show()
            Dim opciones As New Dictionary(Of MenuItem, Type) From {
                {menu.mnuDetalle, GetType(FrmVip_Detalle)}, {menu.mnuAnualPun, GetType(frmVip_AnualPun)},
                {menu.mnuAnualRec, GetType(frmVip_AnualRec)}, {menu.mnuCiudades, GetType(frmVip_AltaCiudades)},
                {menu.mnuParametros, GetType(frmVip_Parametros)}}
            For Each opcion In opciones
                Dim abierta As Type = Nothing
                ' The handler, matched by form type name, records which form opened and closes it;
                ' if none opens, abierta stays Nothing and the assert fails.
                AlAbrir(Of Form)(Sub(f)
                                     abierta = f.GetType()
                                     f.Close()
                                 End Sub, opcion.Value.Name)
                opcion.Key.PerformClick()
                Assert.Equal(opcion.Value, abierta)
            Next
        End Using
    End Sub
End Class
