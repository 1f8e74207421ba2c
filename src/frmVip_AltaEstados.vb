''' <summary>
''' Alta y cambio de estados: la clave busca el estado, Grabar lo agrega o lo modifica y Cancelar
''' limpia la captura.
''' </summary>
Public Class frmVip_AltaEstados
    Private claExhibeLogo As New claseExhibeLogo
    ''' <summary>
    ''' Shared by Leer_Estado and Proceso_grabar: each one sets ConnectionString, opens it, and
    ''' closes it in its Finally, so no connection stays open between button presses.
    ''' </summary>
    Private cnnBDVIP As New SqlClient.SqlConnection
    Private cmdEstados As New SqlClient.SqlCommand
    ''' <summary>
    ''' Read only inside Leer_Estado and closed there before the connection closes.
    ''' </summary>
    Private darEstados As SqlClient.SqlDataReader
    ''' <summary>
    ''' Set by Leer_Estado and read by Proceso_grabar to choose between UPDATE and INSERT. Grabar is
    ''' enabled only after Proceso_claveEstado has run Leer_Estado, so the flag always belongs to
    ''' the key on screen when it is read.
    ''' </summary>
    Private bolExisteEstado As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmVip_AltaEstados_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        claExhibeLogo.clase_ExhibeLogo()
        PicLogo.Image = claExhibeLogo.clase_imgLogo
        Proceso_cancelar()
    End Sub

    Private Sub frmVip_AltaEstados_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Proceso_cancelar()
    End Sub

    Private Sub tbaPrincipal_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbaPrincipal.ButtonClick
        ' Posiciones con los separadores: 2 es Grabar y 4 Cancelar.
        Select Case tbaPrincipal.Buttons.IndexOf(e.Button)
            Case 2
                Proceso_grabar()
            Case 4
                Proceso_cancelar()
        End Select
    End Sub

    Private Sub txtClaveEstado_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtClaveEstado.TextChanged
        ' Con la tercera letra de la clave se busca el estado.
        If Len(txtClaveEstado.Text) = 3 Then
            Proceso_claveEstado()
        End If
    End Sub

    Private Sub txtClaveEstado_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtClaveEstado.KeyDown
        ' Lets a key shorter than three letters be looked up with Enter or Down.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            Proceso_claveEstado()
        End If
    End Sub

    Private Sub Proceso_claveEstado()
        If txtClaveEstado.Text = "" Then
            Beep()
            ErrorProv.SetError(txtClaveEstado, "Este campo requiere información")
            Exit Sub
        End If
        ErrorProv.SetError(txtClaveEstado, "")
        ' The lookup runs before the capture is unlocked, so the name box and the flag already
        ' reflect the key when editing starts. Disabling the key box keeps the saved key equal to
        ' the one that was looked up.
        Leer_Estado()
        ActivarInactivar_controles(True)
        txtClaveEstado.Enabled = False
        cstrEstado.Focus()
    End Sub

    Private Sub Leer_Estado()
        Try
            ' Both are reset before the query, so a missing key leaves an empty name and a new
            ' record to insert.
            bolExisteEstado = False
            cstrEstado.Text = ""
            cnnBDVIP.ConnectionString = modstrcnnBDVIP
            cnnBDVIP.Open()
            cmdEstados = New SqlClient.SqlCommand("SELECT * FROM VipEstado WHERE VipEstado_ClaveEstado = @Clave", cnnBDVIP)
            cmdEstados.Parameters.AddWithValue("@Clave", txtClaveEstado.Text.Trim)
            darEstados = cmdEstados.ExecuteReader
            If darEstados.Read Then
                ' Column 1 of SELECT * is taken as the state name, so this depends on the column
                ' order of VipEstado.
                cstrEstado.Text = darEstados.GetString(1).Trim
                bolExisteEstado = True
            End If
            darEstados.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        Finally
            cmdEstados.Dispose()
            cnnBDVIP.Close()
        End Try
    End Sub

    Private Sub Proceso_grabar()
        If cstrEstado.Text.Trim = "" Then
            Beep()
            ErrorProv.SetError(cstrEstado, "Este campo requiere información")
            Exit Sub
        End If
        ErrorProv.SetError(cstrEstado, "")
        Try
            cnnBDVIP.ConnectionString = modstrcnnBDVIP
            cnnBDVIP.Open()
            If bolExisteEstado Then
                ' Example: key "JAL" found as "Jalisco" gives type "M" and activity "Modificación:
                ' Estado, JAL, Jalisco". A key that is not found gives "A" and "Alta: Estado,
                ' ...".
                cmdEstados = New SqlClient.SqlCommand("UPDATE VipEstado SET VipEstado_Estado = @Estado WHERE VipEstado_ClaveEstado = @Clave", cnnBDVIP)
                strTipo = "M"
                strActividad = "Modificación: Estado, "
            Else
                cmdEstados = New SqlClient.SqlCommand("INSERT INTO VipEstado VALUES (@Clave, @Estado)", cnnBDVIP)
                strTipo = "A"
                strActividad = "Alta: Estado, "
            End If
            cmdEstados.Parameters.AddWithValue("@Clave", txtClaveEstado.Text.Trim)
            cmdEstados.Parameters.AddWithValue("@Estado", cstrEstado.Text.Trim)
            cmdEstados.ExecuteNonQuery()
            ' Built only after ExecuteNonQuery returns, so a failed write is not logged.
            strActividad = strActividad & txtClaveEstado.Text & ", " & cstrEstado.Text
            Registra_seguridad()
            Beep()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Finally
            cmdEstados.Dispose()
            cnnBDVIP.Close()
        End Try
        ' Runs after success and after failure alike, so the capture is cleared either way and the
        ' form goes back to waiting for a key.
        Proceso_cancelar()
    End Sub

    ''' <summary>
    ''' Also runs on Load and on Closed, so every session starts with an empty, locked capture.
    ''' </summary>
    Private Sub Proceso_cancelar()
        txtClaveEstado.Clear()
        cstrEstado.Clear()
        ActivarInactivar_controles(False)
        txtClaveEstado.Enabled = True
        txtClaveEstado.Focus()
    End Sub

    ''' <summary>
    ''' True while a state is being edited, False while the form waits for a key. Buttons 2 and 4
    ''' are the Grabar and Cancelar positions tested in tbaPrincipal_ButtonClick.
    ''' </summary>
    Private Sub ActivarInactivar_controles(ByVal bolValor As Boolean)
        cstrEstado.Enabled = bolValor
        tbaPrincipal.Buttons.Item(2).Enabled = bolValor
        tbaPrincipal.Buttons.Item(4).Enabled = bolValor
    End Sub
End Class
