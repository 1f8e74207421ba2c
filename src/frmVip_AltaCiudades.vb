''' <summary>
''' Captures, edits and deletes city records in the VipCiudad table, each tied to a state key in
''' VipEstado. Typing a three-character city key, or pressing Enter or Down, looks the city up and
''' sets bolExisteCiudad, which later decides whether saving runs an UPDATE or an INSERT. The state
''' key is then looked up to set bolExisteEstado, and a save is refused while that flag is False.
''' Each database step opens a connection from modstrcnnBDVIP, runs one command and closes it, and
''' each successful change is logged through Registra_seguridad. After save, cancel or delete, the
''' fields are cleared, the capture controls are locked and focus returns to the key field.
''' </summary>
Public Class frmVip_AltaCiudades
#Region " Declaraciones "
    Private claExhibeLogo As New claseExhibeLogo
    Private cnnBDVIP As New SqlClient.SqlConnection
    ''' <summary>
    ''' Separate connection for state lookups. Leer_Estado can run while Leer_Ciudad still holds an
    ''' open reader on cnnBDVIP, because filling the state key fires its TextChanged handler. This
    ''' connection keeps that nested query off the busy one.
    ''' </summary>
    Private cnnBDVIPestado As New SqlClient.SqlConnection
    ''' <summary>
    ''' Used only by Leer_Trans, which checks whether clients still reference the city before a
    ''' delete.
    ''' </summary>
    Private cnnBDVIPTrans As New SqlClient.SqlConnection
    Private dapCiudades As New SqlClient.SqlDataAdapter
    Private darCiudades As SqlClient.SqlDataReader
    Private cmdCiudades As New SqlClient.SqlCommand
    Private strCiudades As String
    Private cmdDatos As New SqlClient.SqlCommand
    Private strDatos As String
    Private dapTrans As New SqlClient.SqlDataAdapter
    Private darTrans As SqlClient.SqlDataReader
    Private cmdTrans As New SqlClient.SqlCommand
    Private strTrans As String
    Private bolExiste As Boolean
    ''' <summary>
    ''' The lookup and state forms are created once per form instance, so the same dialog object is
    ''' shown again on each ShowDialog call.
    ''' </summary>
    Private frmConCiudad As New frmVip_ConsultaCiudades
    Private frmConEstado As New frmVip_ConsultaEstados
    Private frmAltaEstado As New frmVip_AltaEstados
    Private claRegSeg As New claseRegistraSeguridad

#End Region

#Region " Declaraciones generales "
    ''' <summary>
    ''' True only after Leer_Ciudad has read a matching row. Proceso_grabar uses it to choose UPDATE
    ''' (True) or INSERT (False).
    ''' </summary>
    Private bolExisteCiudad As Boolean
    ''' <summary>
    ''' True only after Leer_Estado finds the state key. It is reset whenever the state key text
    ''' changes, so ValidaCampos sees the result of the latest lookup.
    ''' </summary>
    Private bolExisteEstado As Boolean
    Private intMensaje As Integer
    ''' <summary>
    ''' Holds the DialogResult from the delete confirmation in Exhibe_mensaje. Proceso_borrar
    ''' compares it with vbYes.
    ''' </summary>
    Private Respuesta As Object
    Private bolError As Boolean
    Private intI As Integer
    Private strTemporal As String
    ''' <summary>
    ''' Eleven slots; Msg_Error fills indices 0 to 8 when the form loads.
    ''' </summary>
    Private MsgErr(10) As String
#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " SubRutinas Eventos "
    Private Sub frmVip_AltaCiudades_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        claExhibeLogo.clase_ExhibeLogo()
        PicLogo.Image = claExhibeLogo.clase_imgLogo
        ' Cleared so that Proceso_consultarCiudades does not pick up a key left over from an
        ' earlier use.
        modClaveCiudad = ""
        ' Must run before any validation, because the ErrorProvider texts are read from MsgErr.
        Msg_Error()
        Inicializar_camposTxt()
        ActivarInactivar_controles(False)
        txtClaveCiudad.Focus()
    End Sub

    Private Sub frmVip_AltaCiudades_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Inicializar_camposTxt()
        txtClaveCiudad.Focus()
    End Sub

    Private Sub tbaPrincipal_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbaPrincipal.ButtonClick
        ' Buttons are matched by position. Indices 10, 12 and 14 must also match the ones that
        ' ActivarInactivar_controles enables and disables.
        Select Case tbaPrincipal.Buttons.IndexOf(e.Button)
            Case 2 ' Consultar ciudades
                Try
                    Proceso_consultarCiudades()
                Catch ex As Exception
                    ' Existe error
                End Try
            Case 10 ' Grabar
                Try
                    Proceso_grabar()
                Catch ex As Exception
                    ' Existe error
                End Try
            Case 12 ' Cancelar
                Try
                    Proceso_cancelar()
                Catch ex As Exception
                    ' Existe error
                End Try
            Case 14 ' Borrar
                ' Any client row that uses this city key blocks the delete. If the check itself
                ' fails, bolExiste stays False and the delete goes on to the confirmation prompt.
                Leer_Trans()
                If bolExiste = True Then
                    MessageBox.Show("No se permite la baja de este registro " & Chr(13) & txtClaveCiudad.Text & " " & cstrCiudad.Text & Chr(13) & "Ya está asignado a un cliente VIP. ", "Status", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                Else
                    Try
                        Proceso_borrar()
                    Catch ex As Exception
                        ' Existe error
                    End Try
                End If
        End Select
    End Sub

    Private Sub cmnCiu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnCiu.Click
        ' Proceso para consultar ciudades
        Proceso_consultarCiudades()
    End Sub

    Private Sub cmnConEdo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnConEdo.Click
        ' Proceso para consultar estados
        Proceso_consultarEstados()
    End Sub

    Private Sub cmnAltEdo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnAltEdo.Click
        ' Proceso para el alta de estados
        frmAltaEstado.ShowDialog()
    End Sub

    Private Sub txtClaveCiudad_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtClaveCiudad.TextChanged
        ' Setting this text from code also lands here. Clearing it (length 0) does nothing, while
        ' loading a three-character key from the lookup dialog runs the full key process.
        If Len(txtClaveCiudad.Text) = 3 Then
            Proceso_claveCiudad()
            txtClaveCiudad.Enabled = False
            cstrCiudad.Focus()
        End If
    End Sub

    Private Sub txtClaveCiudad_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtClaveCiudad.KeyDown
        ' An empty key is refused here, so the key field stays open for typing.
        If (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter) AndAlso Valida_ClaveCiudad() Then
            Proceso_claveCiudad()
            txtClaveCiudad.Enabled = False
            cstrCiudad.Focus()
        End If
    End Sub

    Private Sub cstrClaveEstado_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cstrClaveEstado.TextChanged
        ' State keys are looked up automatically at exactly three characters. Longer keys, allowed
        ' by MaxLength 40, need Enter or Down. Until then the key counts as not found.
        bolExisteEstado = False
        If Len(cstrClaveEstado.Text) = 3 Then
            Proceso_claveEstado()
        End If
    End Sub

    Private Sub cstrClaveEstado_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cstrClaveEstado.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            Proceso_claveEstado()
        End If
    End Sub

    Private Sub cstrCiudad_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cstrCiudad.KeyUp
        ' Up or Escape abandons the capture, with the same reset as Proceso_cancelar.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Escape Then
            Inicializar_camposTxt()
            ActivarInactivar_controles(False)
            txtClaveCiudad.Enabled = True
            txtClaveCiudad.Focus()
        End If
    End Sub
#End Region

#Region " Subrutinas "
    Private Sub Proceso_consultarCiudades()
        ' Proceso para consultar ciudades.
        frmConCiudad.ShowDialog()
        ' The lookup dialog leaves the chosen key in modClaveCiudad. An empty value means nothing
        ' was chosen.
        If modClaveCiudad = "" Then
            txtClaveCiudad.Focus()
        Else
            ' Assigning the key fires txtClaveCiudad_TextChanged. For a three-character key that
            ' already runs Proceso_claveCiudad before the lines below.
            txtClaveCiudad.Text = modClaveCiudad
            ActivarInactivar_controles(True)
            ' Loading the state key here fires cstrClaveEstado_TextChanged, which looks up the
            ' state name when the key has three characters.
            Leer_Ciudad()
            txtClaveCiudad.Enabled = False
            cstrCiudad.Focus()
            ' Trimmed and selected so the user can overwrite the city name directly.
            cstrCiudad.Text = Trim(cstrCiudad.Text)
            cstrCiudad.SelectAll()
        End If
    End Sub

    Private Sub Proceso_consultarEstados()
        ' Proceso para consultar estados.
        frmConEstado.ShowDialog()
        If modClaveEstado = "" Then
            cstrClaveEstado.Focus()
        Else
            cstrClaveEstado.Text = modClaveEstado
            Leer_Estado()
            cstrClaveEstado.Focus()
            cstrClaveEstado.SelectAll()
        End If
    End Sub

    Private Sub Proceso_grabar()
        ' Grabar datos.
        If ValidaCampos() = False Then
            Exit Sub
        End If

        ' Ya existe ciudad ?
        If bolExisteCiudad = True Then
            ' Existe, Editar.
            Try
                ' Blank fields become SQL NULL through PreparaStr. The key is only used in the
                ' WHERE clause, so it is never changed by an edit.
                strCiudades = "UPDATE VipCiudad SET VipCiudad_Ciudad = " & PreparaStr(cstrCiudad.Text) & " ,VipCiudad_ClaveEstado = " & PreparaStr(cstrClaveEstado.Text) & " WHERE VipCiudad_ClaveCiudad = " & PreparaStr(txtClaveCiudad.Text)
                ' The statement is run through strDatos by Actualiza_datos; the adapter command is
                ' not executed.
                dapCiudades.UpdateCommand = New SqlClient.SqlCommand(strCiudades, cnnBDVIP)
                strDatos = strCiudades
                Actualiza_datos()
                ' Reached only when Actualiza_datos did not throw. A failed write skips the key
                ' assignment and the Registra_seguridad log entry.
                modClaveCiudad = txtClaveCiudad.Text
                strTipo = "M"
                strActividad = "Modificación: Ciudad, " & txtClaveCiudad.Text & ", " & cstrCiudad.Text
                Registra_seguridad()
                Beep()
                ' Fin de editar.
            Catch ex As Exception
                ' Existe error
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Finally
                dapCiudades.Dispose()
            End Try
        Else
            ' No existe, Agregar.
            Try
                ' Values are given in position order (key, name, state key), so they must match
                ' the column order of VipCiudad.
                strCiudades = "INSERT INTO VipCiudad VALUES (" & PreparaStr(txtClaveCiudad.Text) & "," & PreparaStr(cstrCiudad.Text) & "," & PreparaStr(cstrClaveEstado.Text) & ")"
                dapCiudades.InsertCommand = New SqlClient.SqlCommand(strCiudades, cnnBDVIP)
                strDatos = strCiudades
                Actualiza_datos()
                modClaveCiudad = txtClaveCiudad.Text
                strTipo = "A"
                strActividad = "Alta: Ciudad, " & txtClaveCiudad.Text & ", " & cstrCiudad.Text
                Registra_seguridad()
                Beep()
                ' Fin de agregar.
            Catch ex As Exception
                ' After the error message, the form is still cleared below, so the typed data is
                ' lost even when the write failed.
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Finally
                dapCiudades.Dispose()
            End Try
        End If

        ' Runs whether the write succeeded or not: clear the fields, lock the capture controls,
        ' reopen the key field.
        Inicializar_camposTxt()
        ActivarInactivar_controles(False)
        txtClaveCiudad.Enabled = True
        txtClaveCiudad.Focus()
    End Sub

    Private Sub Proceso_cancelar()
        ' Proceso para cancelar la captura
        Inicializar_camposTxt()
        ActivarInactivar_controles(False)
        txtClaveCiudad.Enabled = True
        txtClaveCiudad.Focus()
    End Sub

    Private Sub Proceso_borrar()
        ' Proceso para borrar el registro
        intMensaje = 1
        Exhibe_mensaje()
        ' Answering No skips the delete but still resets the form below.
        If Respuesta = vbYes Then
            Try
                strCiudades = "DELETE VipCiudad WHERE VipCiudad_ClaveCiudad = " & PreparaStr(txtClaveCiudad.Text)
                dapCiudades.DeleteCommand = New SqlClient.SqlCommand(strCiudades, cnnBDVIP)
                strDatos = strCiudades
                Actualiza_datos()
                strTipo = "B"
                strActividad = "Baja: Ciudad, " & txtClaveCiudad.Text & ", " & cstrCiudad.Text
                Registra_seguridad()
                Beep()
            Catch ex As Exception
                ' Existe error
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Finally
                dapCiudades.Dispose()
            End Try
        End If
        Inicializar_camposTxt()
        ActivarInactivar_controles(False)
        txtClaveCiudad.Enabled = True
        txtClaveCiudad.Focus()
    End Sub

    Private Sub Proceso_claveCiudad()
        ' Proceso para validar la clave de ciudad
        If Valida_ClaveCiudad() = False Then
            Exit Sub
        End If
        ActivarInactivar_controles(True)
        Leer_Ciudad()
        ' For a new city, the state fields are cleared so the user enters a fresh state key. For
        ' an existing one, the state name is loaded from the key that Leer_Ciudad filled in.
        If bolExisteCiudad = True Then
            Leer_Estado()
        Else
            cstrClaveEstado.Text = ""
            lblEstado.Text = ""
        End If
    End Sub

    Private Sub Proceso_claveEstado()
        ' Proceso para validar la clave de estado
        If Valida_ClaveEstado() = False Then
            Exit Sub
        End If
        Leer_Estado()
    End Sub

    Private Sub Leer_Ciudad()
        ' Lee el archivo de Ciudades según la clave. 
        Try
            ' Reset first, so a query error or a missing row counts as a new city, and a later
            ' save inserts it.
            bolExisteCiudad = False
            cnnBDVIP.ConnectionString = modstrcnnBDVIP
            cnnBDVIP.Open()
            ' The key is trimmed and quoted by PreparaStr. For example, "a'b" becomes 'a''b'.
            strCiudades = "SELECT * FROM VipCiudad WHERE VipCiudad_ClaveCiudad = " & PreparaStr(txtClaveCiudad.Text)
            cmdCiudades = New SqlClient.SqlCommand(strCiudades, cnnBDVIP)
            dapCiudades.SelectCommand = New SqlClient.SqlCommand(strCiudades, cnnBDVIP)
            darCiudades = cmdCiudades.ExecuteReader
            If darCiudades.HasRows Then
                If darCiudades.Read Then
                    Try
                        ' Column 1 is read by position as the city name. A NULL value makes
                        ' GetString throw, and the field is left blank instead.
                        cstrCiudad.Text = darCiudades.GetString(1).Trim
                    Catch bdERR As Exception
                        cstrCiudad.Text = ""
                    End Try
                    Try
                        ' Column 2 is the city's state key. Assigning it fires
                        ' cstrClaveEstado_TextChanged.
                        cstrClaveEstado.Text = darCiudades.GetString(2).Trim
                    Catch bdERR As Exception
                        cstrClaveEstado.Text = ""
                    End Try
                    bolExisteCiudad = True
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        Finally
            cmdCiudades.Dispose()
            dapCiudades.Dispose()
            ' The reader is closed before the connection. The connection is disposed after every
            ' lookup and reopened by the next call from modstrcnnBDVIP.
            If Not darCiudades Is Nothing Then darCiudades.Close()
            cnnBDVIP.Close()
            cnnBDVIP.Dispose()
        End Try
    End Sub

    Private Sub Leer_Estado()
        ' Lee el archivo de Estados según la clave. 
        Try
            bolExisteEstado = False
            lblEstado.Text = ""
            ' Reuses the city fields strCiudades, cmdCiudades and darCiudades for the state query,
            ' but on its own connection.
            cnnBDVIPestado.ConnectionString = modstrcnnBDVIP
            cnnBDVIPestado.Open()
            strCiudades = "SELECT * FROM VipEstado WHERE VipEstado_ClaveEstado = " & PreparaStr(cstrClaveEstado.Text)
            cmdCiudades = New SqlClient.SqlCommand(strCiudades, cnnBDVIPestado)
            dapCiudades.SelectCommand = New SqlClient.SqlCommand(strCiudades, cnnBDVIPestado)
            darCiudades = cmdCiudades.ExecuteReader
            ' Only the first matching row is read. Its column 1 is shown as the state name in
            ' lblEstado.
            If darCiudades.HasRows Then
                If darCiudades.Read Then
                    Try
                        lblEstado.Text = darCiudades.GetString(1).Trim
                    Catch bdERR As Exception
                        lblEstado.Text = ""
                    End Try
                    bolExisteEstado = True
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        Finally
            cmdCiudades.Dispose()
            dapCiudades.Dispose()
            If Not darCiudades Is Nothing Then darCiudades.Close()
            cnnBDVIPestado.Close()
            cnnBDVIPestado.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Runs the single statement in strDatos on a fresh connection. Callers must set strDatos just
    ''' before calling.
    ''' </summary>
    Private Sub Actualiza_datos()
        ' Actualiza cambios.
        Try
            cnnBDVIP.ConnectionString = modstrcnnBDVIP
            cnnBDVIP.Open()
            cmdDatos = New SqlClient.SqlCommand(strDatos, cnnBDVIP)
            cmdDatos.ExecuteNonQuery()
        Catch ex As Exception
            ' The caller shows the error, and writes no log entry for a change that failed.
            Throw
        Finally
            cmdDatos.Dispose()
            cnnBDVIP.Close()
            cnnBDVIP.Dispose()
        End Try
    End Sub

    Private Sub ActivarInactivar_controles(ByVal bolValor As Boolean)
        ' Activa ó desactiva los controles
        cstrCiudad.Enabled = bolValor
        cstrClaveEstado.Enabled = bolValor
        ' Save, cancel and delete (indices 10, 12, 14) stay disabled until a city key has been
        ' accepted, so they can't act on an empty key.
        tbaPrincipal.Buttons.Item(10).Enabled = bolValor
        tbaPrincipal.Buttons.Item(12).Enabled = bolValor
        tbaPrincipal.Buttons.Item(14).Enabled = bolValor
    End Sub

    Private Sub Inicializar_camposTxt()
        ' Inicializar controles de captura.
        txtClaveCiudad.Clear()
        cstrCiudad.Clear()
        cstrClaveEstado.Clear()
        lblEstado.Text = ""
    End Sub

    Private Function PreparaStr(ByVal strValor As String) As String
        ' Prepara los valores de los controles para ser actualizados en la BD.

        ' Es nulo o vacío ?.
        If strValor.Trim = "" Then
            Return "NULL"
        End If

        ' Reemplaza los apostrofes por doble apostrofe.
        strValor = Replace(strValor, "'", "''")
        Return "'" & strValor.Trim & "'"
    End Function

    Private Function ValidaCampos() As Boolean
        If cstrCiudad.Text = "" Then
            Beep()
            Me.ErrorProv.SetError(cstrCiudad, MsgErr(0))
            Return False
        Else
            Me.ErrorProv.SetError(cstrCiudad, "")
        End If

        ' The state key must be filled in and also found. A key longer than three characters that
        ' was typed without Enter or Down is never looked up, so it fails here with message 8.
        If cstrClaveEstado.Text = "" Then
            Beep()
            Me.ErrorProv.SetError(cstrClaveEstado, MsgErr(0))
            Return False
        ElseIf bolExisteEstado = False Then
            Beep()
            Me.ErrorProv.SetError(cstrClaveEstado, MsgErr(8))
            Return False
        Else
            Me.ErrorProv.SetError(cstrClaveEstado, "")
        End If

        Return True
    End Function

    Private Function Valida_ClaveCiudad() As Boolean
        ' Validar la clave de Ciudad
        If txtClaveCiudad.Text = "" Then
            Beep()
            Me.ErrorProv.SetError(txtClaveCiudad, MsgErr(0))
            Return False
        Else
            Me.ErrorProv.SetError(txtClaveCiudad, "")
        End If
        Return True
    End Function

    Private Function Valida_ClaveEstado() As Boolean
        ' Validar la clave de Estado
        If cstrClaveEstado.Text = "" Then
            Beep()
            Me.ErrorProv.SetError(cstrClaveEstado, MsgErr(0))
            Return False
        Else
            Me.ErrorProv.SetError(cstrClaveEstado, "")
        End If
        Return True
    End Function

    Private Function Valida_RegistroCiudad() As Boolean
        ' Validar cuando exista el registro de Ciudades
        If cstrCiudad.Text = "" Then
            Beep()
            Me.ErrorProv.SetError(txtClaveCiudad, MsgErr(6))
            Return False
        Else
            Me.ErrorProv.SetError(txtClaveCiudad, "")
        End If
        Return True
    End Function

    Private Sub Msg_Error()
        ' The validations in this form read entries 0 (required field) and 8 (state key not
        ' found).
        MsgErr(0) = "Este campo requiere información"
        MsgErr(1) = "No se permite la comilla"
        MsgErr(2) = "Sólo números"
        MsgErr(3) = "Sólo letras"
        MsgErr(4) = "Seleccione una fecha"
        MsgErr(5) = "Opción inválida"
        MsgErr(6) = "No existe la clave de ciudad"
        MsgErr(7) = "No existe la tabla de iva"
        MsgErr(8) = "No existe la clave de estado"
    End Sub

    Private Sub Exhibe_mensaje()
        ' Exhibe mensajes
        Select Case intMensaje
            Case 1
                ' Only case 1 stores an answer in Respuesta. Case 2 shows an OK-only notice.
                Respuesta = MessageBox.Show("Desea borrar el registro?", "Aviso!", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Exclamation)
            Case 2
                MessageBox.Show("El registro está relacionado", "Opción no permitida!", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
        End Select
    End Sub

    Private Sub Leer_Trans()
        ' Verifica si la Ciudad ya existe en Clientes VIP'S
        bolExiste = False
        Try
            cnnBDVIPTrans.ConnectionString = modstrcnnBDVIP
            cnnBDVIPTrans.Open()
            strTrans = "SELECT * FROM VipClientes WHERE VipClientes_ClaveCiudad = @ClaveCiudad"
            cmdTrans = New SqlClient.SqlCommand(strTrans, cnnBDVIPTrans)
            ' The key is passed as a parameter, so it is sent untrimmed and unquoted.
            cmdTrans.Parameters.AddWithValue("@ClaveCiudad", txtClaveCiudad.Text)
            dapTrans.SelectCommand = New SqlClient.SqlCommand(strTrans, cnnBDVIPTrans)
            darTrans = cmdTrans.ExecuteReader
            ' Only the presence of rows matters. One referencing client is enough to block the
            ' delete.
            If darTrans.HasRows = True Then
                bolExiste = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        Finally
            cmdTrans.Dispose()
            dapTrans.Dispose()
            If Not darTrans Is Nothing Then darTrans.Close()
            cnnBDVIPTrans.Close()
            cnnBDVIPTrans.Dispose()
        End Try
    End Sub

#End Region

End Class
