''' <summary>
''' Menú principal del sistema: abre cada pantalla como diálogo.
''' </summary>
Public Class frmVip_Menu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Items are created here and nested in New. Each Click handler below is bound by Handles to
    ''' one of these fields.
    ''' </summary>
    Friend WithEvents mnuPrincipal As New MainMenu
    Friend WithEvents mnuMovimientos As New MenuItem("Movimientos")
    Friend WithEvents mnuDetalle As New MenuItem("Detalle de movimientos")
    Friend WithEvents mnuAnualPun As New MenuItem("Anual de puntos utilizados")
    Friend WithEvents mnuAnualRec As New MenuItem("Anual de recompensas")
    Friend WithEvents mnuCatalogos As New MenuItem("Catálogos")
    Friend WithEvents mnuCiudades As New MenuItem("Alta de ciudades")
    Friend WithEvents mnuParametros As New MenuItem("Parámetros")

    Public Sub New()
        MyBase.New()
        ' The order in each AddRange array is the order in which the items appear in the menu.
        mnuMovimientos.MenuItems.AddRange(New MenuItem() {mnuDetalle, mnuAnualPun, mnuAnualRec})
        mnuCatalogos.MenuItems.AddRange(New MenuItem() {mnuCiudades, mnuParametros})
        mnuPrincipal.MenuItems.AddRange(New MenuItem() {mnuMovimientos, mnuCatalogos})
        ' Assigning Menu attaches the built menu bar to the form. Without it, the items would
        ' exist but never be shown.
        Menu = mnuPrincipal
        ClientSize = New Size(480, 120)
        StartPosition = FormStartPosition.CenterScreen
        Text = "Sistema Cliente Frecuente"
    End Sub

    Private Sub mnuDetalle_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDetalle.Click
        ' Each click builds a new form. ShowDialog blocks the menu until that form closes, so only
        ' one screen is open at a time.
        Dim frmDetalle As New FrmVip_Detalle
        frmDetalle.ShowDialog()
    End Sub

    Private Sub mnuAnualPun_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAnualPun.Click
        Dim frmAnualPun As New frmVip_AnualPun
        frmAnualPun.ShowDialog()
    End Sub

    Private Sub mnuAnualRec_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAnualRec.Click
        Dim frmAnualRec As New frmVip_AnualRec
        frmAnualRec.ShowDialog()
    End Sub

    Private Sub mnuCiudades_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCiudades.Click
        Dim frmCiudades As New frmVip_AltaCiudades
        frmCiudades.ShowDialog()
    End Sub

    Private Sub mnuParametros_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuParametros.Click
        Dim frmParametros As New frmVip_Parametros
        frmParametros.ShowDialog()
    End Sub
End Class
