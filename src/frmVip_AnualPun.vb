' Shows one row per client from the view vwVipAnuRecPun, with twelve monthly columns, an annual
' column and totals, and lets the user narrow the rows with filters for age, birth day and month,
' sex, marital status, verification, registration dates, group, city, state, client key and name.
' The table is loaded once at form load. After that, every filter change runs Procesa_grid. That
' call rebuilds the condition fragments (Asigna_Filtros), joins the active ones into one DataView
' expression (Asigna_strFiltro), applies it as the RowFilter, recomputes the totals with
' DataTable.Compute using the same expression, and rebinds the grid. Lookup dialogs and the print
' dialog exchange values through shared module variables such as modClaveVip and modDataView.
Imports System.Data.SqlClient

Public Class frmVip_AnualPun
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"
    Dim claExhibeLogo As New claseExhibeLogo
    ''' <summary>
    ''' Shared by Exhibe_grid and the four Leer_* lookups; each one opens it and then closes and
    ''' disposes it in its Finally, so each assigns ConnectionString before calling Open.
    ''' </summary>
    Dim cnnBDVip As New SqlConnection
    Dim dapClientes As New SqlDataAdapter
    Dim darClientes As SqlDataReader
    Dim cmdClientes As New SqlCommand
    Dim strClientes As String
    Dim dapGrupos As New SqlDataAdapter
    Dim darGrupos As SqlDataReader
    Dim cmdGrupos As New SqlCommand
    Dim strGrupos As String
    Dim dapCiudades As New SqlDataAdapter
    Dim darCiudades As SqlDataReader
    Dim cmdCiudades As New SqlCommand
    Dim strCiudades As String
    Dim dapEstados As New SqlDataAdapter
    Dim darEstados As SqlDataReader
    Dim cmdEstados As New SqlCommand
    Dim strEstados As String
    ''' <summary>
    ''' A single report dialog instance, shown modally each time the print button is pressed.
    ''' </summary>
    Dim frmImpReporte As New frmVip_ImpDetalle
#End Region

#Region "Declaraciones grid"
    Dim dapCdx As New SqlDataAdapter
    Dim dasCdx As New DataSet
    Dim cmdCdx As New SqlCommand
    Dim strCdx As String
    ''' <summary>
    ''' Starts as an unbound view and is replaced in Exhibe_grid by the DefaultView of the loaded
    ''' table; until then datCdx is an empty DataTable, so the Rows.Count checks skip filtering and
    ''' totals.
    ''' </summary>
    Dim davCdx As New DataView
    Dim datCdx As New DataTable
#End Region

#Region "Declaraciones fechas"
    ''' <summary>
    ''' Separate connection used only by Limite_Fechas.
    ''' </summary>
    Dim cnnBDVipFec As New SqlConnection
    Dim cmdVip As SqlCommand
    Dim strVip As String
    Dim datFecha1 As DateTime
    Dim datFecha2 As DateTime
#End Region

#Region "Declaraciones generales"
    ''' <summary>
    ''' Built by Asigna_strFiltro; the same string feeds RowFilter and every Compute call in
    ''' Calcula_totales, so the grid rows and the totals agree.
    ''' </summary>
    Dim strFiltro As String  'Nuevo
    Dim intI As Integer
    Dim intJ As Integer
    Dim intRenglon As Integer = -1
    Dim intCol As Integer = -1
    Dim intColAnt As Integer = -1
    Dim strColSort As String
    ''' <summary>
    ''' The upper bound is 14, so indexes 0 to 14 exist: 1 to 12 hold the monthly sums aEne through
    ''' aDic, 13 the aTot sum and 14 the row count; index 0 is not read.
    ''' </summary>
    Dim decTot(14) As Decimal
    ''' <summary>
    ''' Last index cleared by Inicializa_tot; it has to match the bound of decTot.
    ''' </summary>
    Dim intMax As Integer = 14
    Dim ctrStrTot(14) As String
#End Region

#Region "Declaraciones filtros"
    Dim strFilFecha As String
    Dim strFilFactura As String
    Dim strFilVip As String
    Dim strFilTotal As String
    Dim strFilCiudad As String
    Dim strFilStatus As String
    Dim strImpIni As String
    Dim strImpFin As String
    Dim strFacIni As String
    Dim strFacFin As String  'Nuevo
    Dim strFacMin As String = "EXEC dbo.sp_Min_Facturas"
    Dim strFacMax As String = "EXEC dbo.sp_Max_Facturas"
    Dim cmdFac As New SqlCommand
    Dim strFac As String
    Dim intFacMin As Integer
    Dim intFacMax As Integer
    Dim intFac As Integer
    Dim decPorc As Decimal
    Dim decAnual As Decimal
#End Region

#Region "Nuevas Declaraciones Filtro"
    ''' <summary>
    ''' Each strFil* holds one parenthesized condition made by Asigna_Filtros; Asigna_strFiltro
    ''' decides which of them go into strFiltro.
    ''' </summary>
    Dim strFilRangoEdad As String
    Dim strFilRangoFechas As String
    Dim strFilTipo As String
    Dim strFilSexo As String
    Dim strFilEdoCivil As String
    Dim strFilVerif As String
    Dim strFilGrupo As String
    Dim strFilEstado As String
    Dim strFilDia As String
    Dim strFilMes As String
    Dim strFecha1 As String
    Dim strFecha2 As String
    Dim strFilNom As String
#End Region

    ''' <summary>
    ''' Order matters here: the controls and date limits are reset first, then Exhibe_grid loads the
    ''' table, and only after that are totals computed and the filter applied, since both steps do
    ''' nothing while the table is empty.
    ''' </summary>
    Private Sub frmVip_AnualPun_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        claExhibeLogo.clase_ExhibeLogo()
        Me.PicLogo.Image = claExhibeLogo.clase_imgLogo

        'Inicializar Filtros generales
        modStrFiltro = ""
        modStrSort = ""

        'Inicializa los filtros
        Inicializar_filtros()

        'Despliega clientes en grid
        Exhibe_grid()

        'Totales
        Calcula_totales()
        Exhibe_Totales()

        ' Tipo is fixed on its first entry and locked; no handler here reacts to it and no filter
        ' fragment reads it.
        Me.cmbTipo.SelectedIndex = 0
        Me.cmbTipo.Text = CStr(cmbTipo.SelectedItem)
        Me.cmbTipo.Enabled = False

        'Procesa el filtro es una sola instrucción
        If datCdx.Rows.Count <> 0 Then
            ' strFiltro is whatever Asigna_strFiltro last built while the change events raised by
            ' the reset ran Procesa_grid; if none ran, it is still Nothing.
            davCdx.RowFilter = strFiltro
        End If

        Me.txtClaveVip.Focus()
    End Sub

    ''' <summary>
    ''' Cases follow the clicked button's position in the toolbar, so reordering the buttons changes
    ''' which action runs; positions other than 2 and 4 do nothing.
    ''' </summary>
    Private Sub tbaPrincipal_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbaPrincipal.ButtonClick

        'Boton de toolbar
        Select Case tbaPrincipal.Buttons.IndexOf(e.Button)
            Case 2  'Quita los filtros
                Cursor.Current = Cursors.WaitCursor
                ' Resetting the controls can raise their change handlers, each running
                ' Procesa_grid; the explicit call after it refilters once more with every value
                ' reset.
                Inicializar_filtros()
                Procesa_grid()
                Cursor.Current = Cursors.Default
            Case 4  'Imprimir
                Try
                    ' These shared values are set before the dialog opens; modDataView is the same
                    ' filtered view bound to the grid, so the printed rows match the visible ones.
                    modRep = 4
                    ' Lists every filter value in a fixed order, whether that filter is active or
                    ' not, and is reused below as the logged activity text.
                    modMensaje = "Filtros: " & nupMin.Text & "-" & nupMax.Text & ", " & cmbDia.Text & ", " & cmbMes.Text & ", " & cmbSexo.Text & ", " & cmbEdoCivil.Text & ", " & cmbVerif.Text & ", " & dtpFecha1.Value.ToShortDateString & "-" & dtpFecha2.Value.ToShortDateString & ", " & ctxtClaveGrupo.Text & ", " & ctxtClaveCiudad.Text & ", " & ctxtClaveEstado.Text
                    modDataView = Me.davCdx

                    frmImpReporte.ShowDialog()

                    ' The activity is recorded only after the dialog closes. A failure before this
                    ' point records nothing and shows its message.
                    strTipo = "R"
                    strActividad = "Reporte: Anual Puntos Utilizados, " & modMensaje
                    Registra_seguridad()
                Catch ex As Exception
                    MessageBox.Show(ex.Message.ToString)
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Highlights the current row; the Count check avoids selecting a row in an empty view.
    ''' </summary>
    Private Sub grdCdx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdCdx.Click
        'Le da estilo al grid
        If davCdx.Count <> 0 Then
            Me.grdCdx.Select(Me.grdCdx.CurrentRowIndex)
        End If
    End Sub

    ''' <summary>
    ''' Same highlight as a single click.
    ''' </summary>
    Private Sub grdCdx_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdCdx.DoubleClick
        'Le da estilo al grid
        If davCdx.Count <> 0 Then
            Me.grdCdx.Select(Me.grdCdx.CurrentRowIndex)
        End If
    End Sub

    ''' <summary>
    ''' Every edit to the key refilters at once; clearing the key also blanks the client label,
    ''' which only Leer_Cliente fills.
    ''' </summary>
    Private Sub txtClaveVip_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtClaveVip.TextChanged
        Procesa_grid()
        If Len(txtClaveVip.Text) = 0 Then
            lblCliente.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Both age bounds feed strFilRangoEdad, which is part of every filter.
    ''' </summary>
    Private Sub nupMin_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nupMin.ValueChanged
        Procesa_grid()
    End Sub

    Private Sub nupMax_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nupMax.ValueChanged
        Procesa_grid()
    End Sub

    Private Sub cmbSexo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSexo.SelectedIndexChanged
        Procesa_grid()
    End Sub

    Private Sub cmbEdoCivil_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEdoCivil.SelectedIndexChanged
        Procesa_grid()
    End Sub

    Private Sub cmbVerif_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVerif.SelectedIndexChanged
        Procesa_grid()
    End Sub

    Private Sub cmbDia_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDia.SelectedIndexChanged
        Procesa_grid()
    End Sub

    Private Sub cmbMes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMes.SelectedIndexChanged
        Procesa_grid()
    End Sub

    ''' <summary>
    ''' Both dates feed strFilRangoFechas, which is part of every filter.
    ''' </summary>
    Private Sub dtpFecha1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFecha1.ValueChanged
        Procesa_grid()
    End Sub

    Private Sub dtpFecha2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFecha2.ValueChanged
        Procesa_grid()
    End Sub

    ''' <summary>
    ''' Leer_Grupo may clear this box when the stored name cannot be read; that re-enters this
    ''' handler, which refilters and blanks lblGrupo.
    ''' </summary>
    Private Sub ctxtClaveGrupo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxtClaveGrupo.TextChanged
        Procesa_grid()
        If Len(ctxtClaveGrupo.Text) = 0 Then
            lblGrupo.Text = ""
        End If
    End Sub

    Private Sub ctxtClaveCiudad_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxtClaveCiudad.TextChanged
        Procesa_grid()
        If Len(ctxtClaveCiudad.Text) = 0 Then
            lblCiudad.Text = ""
        End If
    End Sub

    Private Sub ctxtClaveEstado_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxtClaveEstado.TextChanged
        Procesa_grid()
        If Len(ctxtClaveEstado.Text) = 0 Then
            lblEstado.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The lookup dialog is modal; after it closes, the chosen key is read from modClaveVip, and an
    ''' empty value means nothing was chosen.
    ''' </summary>
    Private Sub cnmConCli_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cnmConCli.Click
        'Abre consulta
        Dim frmConsultaCliente As New frmVip_ConsultaClientes
        frmConsultaCliente.ShowDialog()

        'Si no hay clave, no hace nada
        If modClaveVip = "" Then
            Me.txtClaveVip.Focus()
        Else
            'Si hay clave, coloca el resultado
            Me.txtClaveVip.Text = modClaveVip
            Leer_Cliente()
            Me.txtClaveVip.Focus()
            Me.txtClaveVip.SelectAll()
        End If

        Procesa_grid()
    End Sub

    ''' <summary>
    ''' Same pattern as the client lookup, using modClaveGrupo and Leer_Grupo.
    ''' </summary>
    Private Sub cmnConGpo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnConGpo.Click
        'Abre Consulta
        Dim frmConsultaGrupos As New frmVip_ConsultaGrupos
        frmConsultaGrupos.ShowDialog()

        'Si no hay clave, no hace nada
        If modClaveGrupo = "" Then
            Me.ctxtClaveGrupo.Focus()
        Else
            'Si hay clave, coloca el resultado
            Me.ctxtClaveGrupo.Text = modClaveGrupo
            Leer_Grupo()
            Me.ctxtClaveGrupo.Focus()
            Me.ctxtClaveGrupo.SelectAll()
        End If

        Procesa_grid()
    End Sub

    ''' <summary>
    ''' Same pattern as the client lookup, using modClaveCiudad and Leer_Ciudad.
    ''' </summary>
    Private Sub cmnuConCiu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnuConCiu.Click
        'Abre consulta
        Dim frmConsultaCiudades As New frmVip_ConsultaCiudades
        frmConsultaCiudades.ShowDialog()

        'Si no hay clave, no hace nada
        If modClaveCiudad = "" Then
            Me.ctxtClaveCiudad.Focus()
        Else
            'Si hay clave, coloca el resultado
            Me.ctxtClaveCiudad.Text = modClaveCiudad
            Leer_Ciudad()
            Me.ctxtClaveCiudad.Focus()
            Me.ctxtClaveCiudad.SelectAll()
        End If

        Procesa_grid()
    End Sub

    ''' <summary>
    ''' Same pattern as the client lookup, using modClaveEstado and Leer_Estado.
    ''' </summary>
    Private Sub cmnConEdo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnConEdo.Click
        'Abre consulta
        Dim frmEdos As New frmVip_ConsultaEstados
        frmEdos.ShowDialog()

        'Si no hay clave, no hace nada
        If modClaveEstado = "" Then
            Me.ctxtClaveEstado.Focus()
        Else
            'Si hay clave, coloca el resultado
            Me.ctxtClaveEstado.Text = modClaveEstado
            Leer_Estado()
            Me.ctxtClaveEstado.Focus()
            Me.ctxtClaveEstado.SelectAll()
        End If

        Procesa_grid()
    End Sub

    ''' <summary>
    ''' Refilters, recalculates the totals and rebinds the grid. Select(0) highlights the first row
    ''' only when the view has rows.
    ''' </summary>
    Private Sub Procesa_grid()
        'Optimizacion para empezar a usar vistas.

        'Logica de Procesa grid, se separo para no repetir código
        Ejecuta_Proceso()

        'Produce datos
        ' Mono's grid rebuilds its rows only when bound anew, so it is unbound first.
        Me.grdCdx.DataSource = Nothing
        Me.grdCdx.DataSource = davCdx
        'Le da estilo al grid
        If davCdx.Count <> 0 Then
            Me.grdCdx.Select(0)
        End If
    End Sub

    ''' <summary>
    ''' Asigna_Filtros has to run before Asigna_strFiltro, because the latter only joins the
    ''' fragments the former has just rebuilt from the controls; the totals then use the new
    ''' strFiltro.
    ''' </summary>
    Private Sub Ejecuta_Proceso()

        'Produce filtros
        Asigna_Filtros()
        Asigna_strFiltro()

        'Procesa filtro
        If datCdx.Rows.Count <> 0 Then
            ' Skipped while the table is empty, which is the case before Exhibe_grid has loaded
            ' it.
            davCdx.RowFilter = strFiltro
        End If

        'Calcula totales
        Calcula_totales()

        'Produce totales
        Exhibe_Totales()

        'Ingresa fecha como string para imprimir
        modFec1 = Mid(dtpFecha1.Text, 1, 10)
        ' modFec1 and modFec2 keep the first ten characters of each picker's text for the report,
        ' enough for a short date laid out as dd/MM/yyyy.
        modFec2 = Mid(dtpFecha2.Text, 1, 10)
    End Sub

    Private Sub Tool_tips()
        ' Chr(13) splits the tooltip into two lines.
        ToolTip1.SetToolTip(Me.grdCdx, "Doble click en registro para insertar" & Chr(13) & "Click en columna para ordenar")
    End Sub

    ''' <summary>
    ''' Loads the whole view once into tblGrid; all later filtering and totals work on this
    ''' in-memory copy, and in this form that load happens only on form load.
    ''' </summary>
    Private Sub Exhibe_grid()
        Try

            'Conecta
            cnnBDVip.ConnectionString = modstrcnnBDVIP
            cnnBDVip.Open()

            'Crea DataSet para exhibir datos
            strCdx = "SELECT * FROM vwVipAnuRecPun ORDER BY aVip"
            dapCdx.SelectCommand = New SqlCommand(strCdx, cnnBDVip)
            dasCdx = New DataSet
            dapCdx.Fill(dasCdx, "tblGrid")
            datCdx = dasCdx.Tables("tblGrid")

            If Not dasCdx Is Nothing Then

                'Crea vista
                ' davCdx is the table's DefaultView, so its RowFilter and the Compute calls on
                ' datCdx act on the same rows. The grid's column styles match on the table name
                ' "tblGrid" used in Fill, so that name must not change.
                davCdx = dasCdx.Tables("tblGrid").DefaultView
                ' The grid adds no rows; on focus, Mono's grid would edit the new row of an empty view.
                davCdx.AllowNew = False

                'Produce datos
                Me.grdCdx.DataSource = davCdx
                'Le da estilo al grid
                If davCdx.Count <> 0 Then
                    Me.grdCdx.Select(0)
                End If
            End If
        Catch exc As Exception

            'Si hay error, exhibe el texto
            MessageBox.Show(exc.Message.ToString)
        Finally

            'Mata imagenes
            dapCdx.Dispose()
            dasCdx.Dispose()

            'Cierra y mata la conexion
            cnnBDVip.Close()
            cnnBDVip.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Restores every filter to its default: the first entry in each combo, ages 0 to 80, the full
    ''' registration date range, and empty keys, labels and name.
    ''' </summary>
    Private Sub Inicializar_filtros()

        'Despliega clientes en grid
        cmbTipo.SelectedIndex = 0
        nupMin.Value = 0
        ' Default upper age; the filter keeps rows with aEda up to and including this value.
        nupMax.Value = 80
        cmbSexo.SelectedIndex = 0
        cmbEdoCivil.SelectedIndex = 0
        cmbVerif.SelectedIndex = 0
        cmbDia.SelectedIndex = 0
        cmbMes.SelectedIndex = 0
        ' Queries the database for the date range each time the filters are reset.
        Limite_Fechas()

        ctxtClaveCiudad.Text = ""
        lblCiudad.Text = ""

        ctxtClaveEstado.Text = ""
        lblEstado.Text = ""

        ctxtClaveGrupo.Text = ""
        lblGrupo.Text = ""

        lblCliente.Text = ""
        txtClaveVip.Text = ""
        txtNombre.Text = ""
    End Sub

    ''' <summary>
    ''' Zeroes totals 1 to intMax, so a Compute that fails leaves its total at 0 instead of the
    ''' previous value.
    ''' </summary>
    Private Sub Inicializa_tot()
        For intI = 1 To intMax
            decTot(intI) = 0
        Next
    End Sub

    ''' <summary>
    ''' Doubles single quotes, trims, and wraps the text in quotes for a DataView expression; for
    ''' example O'Neil becomes 'O''Neil', and blank or all-space input becomes the bare word NULL.
    ''' </summary>
    Private Function PreparaStr(ByVal strValor As String) As String

        'Regresa cadena valida para sql
        If strValor.Trim = "" Then
            PreparaStr = "NULL"
        Else
            strValor = Replace(strValor, "'", "''")
            PreparaStr = "'" & strValor.Trim & "'"
        End If
    End Function

    ''' <summary>
    ''' For SqlCommand parameters: blank input becomes DBNull.Value, so the key is sent as SQL NULL;
    ''' any other input is sent trimmed.
    ''' </summary>
    Private Function ValorParametro(ByVal strValor As String) As Object

        'Regresa valor valido para parametro sql
        If strValor.Trim = "" Then
            Return DBNull.Value
        Else
            Return strValor.Trim
        End If
    End Function

    ''' <summary>
    ''' Reads the earliest and latest VipClientes_FecAlta and makes them both the selectable range
    ''' and the starting values of the two pickers, so the default date filter spans every
    ''' registration date.
    ''' </summary>
    Private Sub Limite_Fechas()
        Try

            'Conecta
            cnnBDVipFec.ConnectionString = modstrcnnBDVIP
            cnnBDVipFec.Open()

            'Lee mínima
            strVip = "SELECT MIN(VipClientes_FecAlta) FROM VipClientes"
            cmdVip = New SqlCommand(strVip, cnnBDVipFec)
            Try
                ' When MIN returns NULL, as on an empty table, or the query fails, the conversion
                ' to DateTime throws and the date falls back to today; the same holds for the
                ' maximum below.
                datFecha1 = cmdVip.ExecuteScalar()
            Catch exc As Exception
                datFecha1 = Today()
            End Try

            'Lee máxima
            strVip = "SELECT MAX(VipClientes_FecAlta) FROM VipClientes"
            cmdVip = New SqlCommand(strVip, cnnBDVipFec)
            Try
                datFecha2 = cmdVip.ExecuteScalar()
            Catch exc As Exception
                datFecha2 = Today()
            Finally

            End Try

            ' Both pickers share the same limits, so either one can take any date between the
            ' earliest and the latest registration.
            dtpFecha1.MinDate = datFecha1
            dtpFecha1.MaxDate = datFecha2
            dtpFecha2.MinDate = datFecha1
            dtpFecha2.MaxDate = datFecha2

            ' Setting Text moves each picker to its limit, which can raise ValueChanged and so run
            ' Procesa_grid.
            dtpFecha1.Text = datFecha1.ToShortDateString
            dtpFecha2.Text = datFecha2.ToShortDateString
        Catch exc As Exception
            MessageBox.Show(exc.Message.ToString)
        Finally
            If Not cmdVip Is Nothing Then cmdVip.Dispose()
            cnnBDVipFec.Close()
            cnnBDVipFec.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Each Compute uses strFiltro, the same expression as the grid's RowFilter, so the totals
    ''' match the visible rows. A SUM over no matching rows returns DBNull, and its conversion to
    ''' Decimal throws; the empty Catch then leaves that total at the 0 set by Inicializa_tot.
    ''' </summary>
    Private Sub Calcula_totales()
        Inicializa_tot()
        intJ = davCdx.Count

        If datCdx.Rows.Count <> 0 Then
            Try

                Try
                    decTot(1) = datCdx.Compute("SUM(aEne)", strFiltro)
                Catch exa As Exception
                End Try

                Try
                    decTot(2) = datCdx.Compute("SUM(aFeb)", strFiltro)
                Catch exb As Exception
                End Try

                Try
                    decTot(3) = datCdx.Compute("SUM(aMar)", strFiltro)
                Catch exc As Exception
                End Try

                Try
                    decTot(4) = datCdx.Compute("SUM(aAbr)", strFiltro)
                Catch exd As Exception
                End Try

                Try
                    decTot(5) = datCdx.Compute("SUM(aMay)", strFiltro)
                Catch exe As Exception
                End Try

                Try
                    decTot(6) = datCdx.Compute("SUM(aJun)", strFiltro)
                Catch exf As Exception
                End Try

                Try
                    decTot(7) = datCdx.Compute("SUM(aJul)", strFiltro)
                Catch exg As Exception
                End Try

                Try
                    decTot(8) = datCdx.Compute("SUM(aAgo)", strFiltro)
                Catch exh As Exception
                End Try

                Try
                    decTot(9) = datCdx.Compute("SUM(aSep)", strFiltro)
                Catch exi As Exception
                End Try

                Try
                    decTot(10) = datCdx.Compute("SUM(aOct)", strFiltro)
                Catch exj As Exception
                End Try

                Try
                    decTot(11) = datCdx.Compute("SUM(aNov)", strFiltro)
                Catch exk As Exception
                End Try

                Try
                    decTot(12) = datCdx.Compute("SUM(aDic)", strFiltro)
                Catch exl As Exception
                End Try

                Try
                    decTot(13) = datCdx.Compute("SUM(aTot)", strFiltro)
                Catch exm As Exception
                End Try

                Try
                    ' Counts the filtered rows by aVip; the result is shown in lblTotal.
                    decTot(14) = datCdx.Compute("COUNT(aVip)", strFiltro)
                Catch exn As Exception
                End Try

            Catch exo As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Shows the count with no thousands separator, and the sums rounded to whole numbers with
    ''' separators; for example, 12345.6 shows as 12,346 where the culture groups digits with
    ''' commas.
    ''' </summary>
    Private Sub Exhibe_Totales()

        decAnual = 0

        ' decAnual adds up the twelve monthly totals; lblAnual below shows decTot(13), the summed
        ' aTot column.
        For intI = 1 To 12
            decAnual = decAnual + decTot(intI)
        Next
        Me.lblTotal.Text = Format(decTot(14), "###0").ToString
        Me.lbl01.Text = Format(decTot(1), "#,##0").ToString
        Me.lbl02.Text = Format(decTot(2), "#,##0").ToString
        Me.lbl03.Text = Format(decTot(3), "#,##0").ToString
        Me.lbl04.Text = Format(decTot(4), "#,##0").ToString
        Me.lbl05.Text = Format(decTot(5), "#,##0").ToString
        Me.lbl06.Text = Format(decTot(6), "#,##0").ToString
        Me.lbl07.Text = Format(decTot(7), "#,##0").ToString
        Me.lbl08.Text = Format(decTot(8), "#,##0").ToString
        Me.lbl09.Text = Format(decTot(9), "#,##0").ToString
        Me.lbl10.Text = Format(decTot(10), "#,##0").ToString
        Me.lbl11.Text = Format(decTot(11), "#,##0").ToString
        Me.lbl12.Text = Format(decTot(12), "#,##0").ToString
        Me.lblAnual.Text = Format(decTot(13), "#,##0").ToString
    End Sub

    ''' <summary>
    ''' Blanks every total label.
    ''' </summary>
    Private Sub Inicializa_Totales()
        Me.lblTotal.Text = ""
        Me.lbl01.Text = ""
        Me.lbl02.Text = ""
        Me.lbl03.Text = ""
        Me.lbl04.Text = ""
        Me.lbl05.Text = ""
        Me.lbl06.Text = ""
        Me.lbl07.Text = ""
        Me.lbl08.Text = ""
        Me.lbl09.Text = ""
        Me.lbl10.Text = ""
        Me.lbl11.Text = ""
        Me.lbl12.Text = ""
        Me.lblAnual.Text = ""
    End Sub

    ''' <summary>
    ''' Joins the active fragments with AND in a fixed order: client key, sex, marital status,
    ''' verification, birth day, birth month, group, city, state, then the age and date ranges, then
    ''' the name. A combo counts as active when it is not on its first entry, a text box when it is
    ''' not empty. Example: sex on its second entry plus group A1 gives (aSex = '0') AND (aGpo LIKE
    ''' 'A1*') AND (aEda &gt;= '0' AND aEda &lt;= '80') AND the date range.
    ''' </summary>
    Private Sub Asigna_strFiltro()
        strFiltro = ""

        If txtClaveVip.Text <> "" Then
            If strFiltro = "" Then
                strFiltro = strFilVip
            Else
                strFiltro = strFiltro & " AND " & strFilVip
            End If
        End If

        If cmbSexo.SelectedIndex <> 0 Then
            If strFiltro = "" Then
                strFiltro = strFilSexo
            Else
                strFiltro = strFiltro & " AND " & strFilSexo
            End If
        End If

        If cmbEdoCivil.SelectedIndex <> 0 Then
            If strFiltro = "" Then
                strFiltro = strFilEdoCivil
            Else
                strFiltro = strFiltro & " AND " & strFilEdoCivil
            End If
        End If

        If cmbVerif.SelectedIndex <> 0 Then
            If strFiltro = "" Then
                strFiltro = strFilVerif
            Else
                strFiltro = strFiltro & " AND " & strFilVerif
            End If
        End If

        If cmbDia.SelectedIndex <> 0 Then
            If strFiltro = "" Then
                strFiltro = strFilDia
            Else
                strFiltro = strFiltro & " AND " & strFilDia
            End If
        End If

        If cmbMes.SelectedIndex <> 0 Then
            If strFiltro = "" Then
                strFiltro = strFilMes
            Else
                strFiltro = strFiltro & " AND " & strFilMes
            End If
        End If

        If ctxtClaveGrupo.Text <> "" Then
            If strFiltro = "" Then
                strFiltro = strFilGrupo
            Else
                strFiltro = strFiltro & " AND " & strFilGrupo
            End If
        End If

        If ctxtClaveCiudad.Text <> "" Then
            If strFiltro = "" Then
                strFiltro = strFilCiudad
            Else
                strFiltro = strFiltro & " AND " & strFilCiudad
            End If
        End If

        If ctxtClaveEstado.Text <> "" Then
            If strFiltro = "" Then
                strFiltro = strFilEstado
            Else
                strFiltro = strFiltro & " AND " & strFilEstado
            End If
        End If

        ' The age and date ranges are always added, so from here on strFiltro is never empty and
        ' the name fragment below is always joined with AND.
        If strFiltro = "" Then
            strFiltro = strFilRangoEdad & " AND " & strFilRangoFechas
        Else
            strFiltro = strFiltro & " AND " & strFilRangoEdad & " AND " & strFilRangoFechas
        End If

        If txtNombre.Text <> "" Then
            If strFiltro = "" Then
                strFiltro = strFilNom
            Else
                strFiltro = strFiltro & " AND " & strFilNom
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds every fragment from the current control values; Asigna_strFiltro then picks the
    ''' active ones.
    ''' </summary>
    Private Sub Asigna_Filtros()
        strFilVip = "(aVip = " & PreparaStr(txtClaveVip.Text) & ")"
        ' The age bounds pass through PreparaStr and are therefore quoted, as in '0' and '80'.
        strFilRangoEdad = "(aEda >= " & PreparaStr(nupMin.Value.ToString) & " AND aEda <= " & PreparaStr(nupMax.Value.ToString) & ")"
        ' Birth day and month compare against the text shown in each combo.
        strFilDia = "(aDiaNac = " & PreparaStr(cmbDia.Text) & ")"
        strFilMes = "(aMesNac = " & PreparaStr(cmbMes.Text) & ")"

        ' At index 0 the previous fragment is kept, but Asigna_strFiltro leaves this filter out at
        ' index 0. Index 1 maps to aSex '0' and index 2 to aSex '1'.
        Select Case cmbSexo.SelectedIndex
            Case 0
            Case 1
                strFilSexo = "(aSex = " & PreparaStr("0") & ")"
            Case 2
                strFilSexo = "(aSex = " & PreparaStr("1") & ")"
        End Select

        ' Entry n, from 1 to 6, maps to aEci = n - 1.
        Select Case cmbEdoCivil.SelectedIndex
            Case 0  'Todos
            Case 1  'Soltero
                strFilEdoCivil = "(aEci = " & PreparaStr("0") & ")"
            Case 2  'Casado
                strFilEdoCivil = "(aEci = " & PreparaStr("1") & ")"
            Case 3  'Viudo
                strFilEdoCivil = "(aEci = " & PreparaStr("2") & ")"
            Case 4  'Divorciado
                strFilEdoCivil = "(aEci = " & PreparaStr("3") & ")"
            Case 5  'Unión libre
                strFilEdoCivil = "(aEci = " & PreparaStr("4") & ")"
            Case 6
                strFilEdoCivil = "(aEci = " & PreparaStr("5") & ")"
        End Select

        ' Entry 1 matches aSta '1' and entry 2 matches aSta '0'.
        Select Case cmbVerif.SelectedIndex
            Case 0  'TODOS
            Case 1  'Verificado
                strFilVerif = "(aSta = " & PreparaStr("1") & ")"
            Case 2  'No verificado
                strFilVerif = "(aSta = " & PreparaStr("0") & ")"
        End Select

        strFecha1 = Format(dtpFecha1.Value.Date, "yyyyMMdd")
        strFecha2 = Format(dtpFecha2.Value.Date, "yyyyMMdd")
        ' Each picker's date goes in as its culture-dependent short date text, quoted by
        ' PreparaStr.
        strFilRangoFechas = "(aFea >= " & PreparaStr(dtpFecha1.Value.ToShortDateString) & " AND aFea <= " & PreparaStr(dtpFecha2.Value.ToShortDateString) & ")"

        ' The text, after Sin_comodines, gets a trailing *, so LIKE matches keys that start with
        ' it; for a key that Sin_comodines leaves as A1, this gives (aGpo LIKE 'A1*').
        strFilGrupo = "(aGpo LIKE " & PreparaStr(Sin_comodines(ctxtClaveGrupo.Text) & "*") & ")"
        strFilCiudad = "(aCci LIKE " & PreparaStr(Sin_comodines(ctxtClaveCiudad.Text) & "*") & ")"
        strFilEstado = "(aCed LIKE " & PreparaStr(Sin_comodines(ctxtClaveEstado.Text) & "*") & ")"
        strFilNom = "(aNom LIKE " & PreparaStr(Sin_comodines(txtNombre.Text) & "*") & ")"
    End Sub

    ''' <summary>
    ''' Looks up the group key and puts the second column of the first matching row into lblGrupo;
    ''' when no row matches, the label keeps its current text.
    ''' </summary>
    Private Sub Leer_Grupo()
        Try

            'Conecta
            cnnBDVip.ConnectionString = modstrcnnBDVIP
            cnnBDVip.Open()

            'Lee grupos
            strGrupos = "SELECT * FROM VipGrupo WHERE VipGrupo_ClaveGrupo = @Clave"
            cmdGrupos = New SqlCommand(strGrupos, cnnBDVip)
            cmdGrupos.Parameters.AddWithValue("@Clave", ValorParametro(ctxtClaveGrupo.Text))
            dapGrupos.SelectCommand = New SqlCommand(strGrupos, cnnBDVip)
            darGrupos = cmdGrupos.ExecuteReader()
            If darGrupos.HasRows Then
                If darGrupos.Read Then
                    Try
                        ' GetString throws on NULL or on a non-string column; the Catch then
                        ' clears both key and label, and clearing the key runs
                        ' ctxtClaveGrupo_TextChanged, which refilters.
                        lblGrupo.Text = darGrupos.GetString(1).Trim
                    Catch exc As Exception
                        'Si no existe limpia la clave y la etiqueta
                        ctxtClaveGrupo.Text = ""
                        lblGrupo.Text = ""
                    End Try
                End If
            End If

        Catch exc As Exception
            'Si hay error, exhibe el texto
            MessageBox.Show(exc.Message.ToString)
        Finally

            'Mata imagenes
            cmdGrupos.Dispose()
            dapGrupos.Dispose()
            ' The reader is closed before the connection it reads from.
            If Not darGrupos Is Nothing Then darGrupos.Close()

            'Cierra y mata la conexion
            cnnBDVip.Close()
            cnnBDVip.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Same lookup as Leer_Grupo but for cities; a failed read clears only the label and keeps the
    ''' typed key.
    ''' </summary>
    Private Sub Leer_Ciudad()
        Try

            'Conecta
            cnnBDVip.ConnectionString = modstrcnnBDVIP
            cnnBDVip.Open()

            'Lee ciudades
            strCiudades = "SELECT * FROM VipCiudad WHERE VipCiudad_ClaveCiudad = @Clave"
            cmdCiudades = New SqlCommand(strCiudades, cnnBDVip)
            cmdCiudades.Parameters.AddWithValue("@Clave", ValorParametro(ctxtClaveCiudad.Text))
            dapCiudades.SelectCommand = New SqlCommand(strCiudades, cnnBDVip)
            darCiudades = cmdCiudades.ExecuteReader()
            If darCiudades.HasRows Then
                If darCiudades.Read Then
                    Try
                        lblCiudad.Text = darCiudades.GetString(1).Trim
                    Catch exc As Exception
                        'Si no existe limpia la etiqueta
                        lblCiudad.Text = ""
                    End Try
                End If
            End If

        Catch exc As Exception
            'Si hay error, exhibe el texto
            MessageBox.Show(exc.Message.ToString)
        Finally

            'Mata imagenes
            cmdCiudades.Dispose()
            dapCiudades.Dispose()
            If Not darCiudades Is Nothing Then darCiudades.Close()

            'Cierra y mata la conexion
            cnnBDVip.Close()
            cnnBDVip.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Same lookup as Leer_Ciudad but for states, filling lblEstado.
    ''' </summary>
    Private Sub Leer_Estado()
        Try

            'Conecta
            cnnBDVip.ConnectionString = modstrcnnBDVIP
            cnnBDVip.Open()

            'Lee estados
            strEstados = "SELECT * FROM VipEstado WHERE VipEstado_ClaveEstado = @Clave"
            cmdEstados = New SqlCommand(strEstados, cnnBDVip)
            cmdEstados.Parameters.AddWithValue("@Clave", ValorParametro(ctxtClaveEstado.Text))
            dapEstados.SelectCommand = New SqlCommand(strEstados, cnnBDVip)
            darEstados = cmdEstados.ExecuteReader()
            If darEstados.HasRows Then
                If darEstados.Read Then
                    Try
                        lblEstado.Text = darEstados.GetString(1).Trim
                    Catch exc As Exception
                        'Si no existe limpia la etiqueta
                        lblEstado.Text = ""
                    End Try
                End If
            End If

        Catch exc As Exception
            'Si hay error, exhibe el texto
            MessageBox.Show(exc.Message.ToString)
        Finally

            'Mata imagenes
            cmdEstados.Dispose()
            dapEstados.Dispose()
            If Not darEstados Is Nothing Then darEstados.Close()

            'Cierra y mata la conexion
            cnnBDVip.Close()
            cnnBDVip.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Fills lblCliente from the second column of the matching VipClientes row; it runs after a key
    ''' is chosen in the lookup dialog, not while the key is typed.
    ''' </summary>
    Private Sub Leer_Cliente()
        Try

            'Conecta
            cnnBDVip.ConnectionString = modstrcnnBDVIP
            cnnBDVip.Open()

            'Lee clientes
            strClientes = "SELECT * FROM VipClientes WHERE VipClientes_ClaveVip = @Clave"
            cmdClientes = New SqlCommand(strClientes, cnnBDVip)
            cmdClientes.Parameters.AddWithValue("@Clave", ValorParametro(Me.txtClaveVip.Text))
            dapClientes.SelectCommand = New SqlCommand(strClientes, cnnBDVip)
            darClientes = cmdClientes.ExecuteReader()
            If darClientes.HasRows Then
                If darClientes.Read Then
                    Try
                        lblCliente.Text = darClientes.GetString(1).Trim
                    Catch exc As Exception
                        'Si no existe limpia la etiqueta
                        lblCliente.Text = ""
                    End Try
                End If
            End If

        Catch exc As Exception
            'Si hay error, exhibe el texto
            MessageBox.Show(exc.Message.ToString)
        Finally

            'Mata imagenes
            cmdClientes.Dispose()
            dapClientes.Dispose()
            If Not darClientes Is Nothing Then darClientes.Close()

            'Cierra y mata la conexion
            cnnBDVip.Close()
            cnnBDVip.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The name filter matches names that start with the typed text and is appended last in
    ''' strFiltro.
    ''' </summary>
    Private Sub txtNombre_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNombre.TextChanged
        Procesa_grid()
    End Sub

End Class
