' Shows a filterable grid of VIP customer consumption records, with totals of consumption, points,
' rewards and record count for whatever rows the current filters leave. Exhibe_grid loads the
' records once from SQL Server by joining the consumption, reward, customer, customer view and
' city tables. Every filter control's change handler calls Procesa_grid. That rebuilds the filter
' fragments in Asigna_Filtros, joins the active ones in Asigna_strFiltro, applies the result as
' the view's RowFilter, recomputes totals over the table with the same expression and rebinds the
' grid. Key lookups for customer, group, city, state and location share one connection that each
' lookup opens, closes and disposes, and picker dialogs and the report form exchange values with
' this form through module-level variables.
Imports System.Data.SqlClient

Partial Public Class FrmVip_Detalle
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Supplies the logo image that Load places in PicLogo.
    ''' </summary>
    Dim claExhibeLogo As New claseExhibeLogo
    ''' <summary>
    ''' Shared by Exhibe_grid and every key lookup. Each user sets the connection string before
    ''' opening because the connection is closed and disposed at the end of every use, so two users
    ''' must never hold it open at once.
    ''' </summary>
    Dim cnnBDVip As New SqlConnection
    '////Cliente
    Dim dapClientes As New SqlDataAdapter
    Dim darClientes As SqlDataReader
    Dim cmdClientes As New SqlCommand
    Dim strClientes As String
    '////Grupo
    Dim dapGrupos As New SqlDataAdapter
    Dim darGrupos As SqlDataReader
    Dim cmdGrupos As New SqlCommand
    Dim strGrupos As String
    '////Loc
    Dim dapLoc As New SqlDataAdapter
    Dim darLoc As SqlDataReader
    Dim cmdLoc As New SqlCommand
    Dim strLoc As String
    '////Ciudad
    Dim dapCiudades As New SqlDataAdapter
    Dim darCiudades As SqlDataReader
    Dim cmdCiudades As New SqlCommand
    Dim strCiudades As String
    '////Estados
    Dim dapEstados As New SqlDataAdapter
    Dim darEstados As SqlDataReader
    Dim cmdEstados As New SqlCommand
    Dim strEstados As String
    '///// Reportes
    Dim frmImpReporte As New frmVip_ImpDetalle
    '///// Datos generales
    Dim dapCdx As New SqlClient.SqlDataAdapter
    Dim dasCdx As New DataSet
    Dim cmdCdx As New SqlClient.SqlCommand
    Dim strCdx As String
    ''' <summary>
    ''' davCdx is the default view of datCdx and is bound to the grid. Its RowFilter and the Compute
    ''' calls on datCdx use the same strFiltro, so the totals describe exactly the rows the grid
    ''' shows.
    ''' </summary>
    Dim davCdx As New DataView
    Dim datCdx As New DataTable
    '////Para procesar funciones agregadas
    Dim cnnBDVipFec As New SqlClient.SqlConnection
    Dim cmdVip As SqlClient.SqlCommand
    Dim strVip As String
    '////Totales
    Dim datFecha1, datFecha2 As Date
    ''' <summary>
    ''' The combined filter expression, rebuilt by Asigna_strFiltro on every change and read by
    ''' Load, Ejecuta_Proceso and Calcula_totales.
    ''' </summary>
    Dim strFiltro As String
    Dim intI, intJ As Integer
    Dim intRenglon As Integer = -1, intCol As Integer = -1, intColAnt As Integer = -1
    Dim strColSort As String
    Dim bolExisteRegistro As Boolean
    ''' <summary>
    ''' Slot 1 holds consumption (aTot), 2 points, 3 rewards, 4 consumption minus points and 5 the
    ''' row count. Slot 0 is never read, and intMax bounds the reset loop in Inicializa_tot.
    ''' </summary>
    Dim decTot(5) As Decimal
    Dim intMax As Integer = 5
    Dim ctrStrTot(5) As String
    '////Para segmentar filtros
    Dim strFilFecha, strFilFactura, strFilVip, strFilTotal As String
    Dim strFilCiudad, strFilStatus As String
    Dim strImpIni, strImpFin, strFacIni, strFacFin As String
    Dim dr1, dr2 As DataRow
    'Facturas
    Dim strFacMin As String = "EXEC dbo.sp_Min_Facturas"
    Dim strFacMax As String = "EXEC dbo.sp_Max_Facturas"
    Dim cmdFac As New SqlClient.SqlCommand
    Dim strFac As String
    Dim intFacMin, intFacMax, intFac As Integer
    '///Filtros Detalle
    Dim decPorc As Decimal
    Dim strFilRangoEdad, strFilRangoFechas, strFilTipo, strFilSexo, strFilEdoCivil, strFilVerif, strFilGrupo, strFilEstado As String
    Dim strFilDia, strFilMes, strFilLoc As String
    Dim strFecha1, strFecha2, strFilNom As String

    ''' <summary>
    ''' The filters are reset before any data is loaded. Changes this raises run Procesa_grid
    ''' against the still empty table, where the row-count checks skip filtering and totals. Once
    ''' Exhibe_grid has filled the table, totals are computed and the filter built last is applied
    ''' to the view.
    ''' </summary>
    Private Sub FrmVip_Detalle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        claExhibeLogo.clase_ExhibeLogo()
        PicLogo.Image = claExhibeLogo.clase_imgLogo
        '
        modStrFiltro = ""
        modStrSort = ""
        Inicializar_filtros()
        Exhibe_grid()
        Calcula_totales()
        Exhibe_Totales()
        '////Siempre iniciar con cliente vip
        cmbTipo.SelectedIndex = 0
        cmbTipo.Text = CType(cmbTipo.SelectedItem, String)
        cmbTipo.Enabled = False
        If datCdx.Rows.Count <> 0 Then
            davCdx.RowFilter = strFiltro
        End If
        txtClaveVip.Focus()
        '
    End Sub
    Private Sub tbaPrincipal_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbaPrincipal.ButtonClick

        ' Button 2 clears every filter and refilters the loaded rows without reloading them from
        ' the database. Button 4 prints. This handler does nothing for any other button.
        Select Case tbaPrincipal.Buttons.IndexOf(e.Button)
            Case 2
                '///// Exhibe todo
                Cursor.Current = Cursors.WaitCursor
                Inicializar_filtros()
                Procesa_grid()
                Cursor.Current = Cursors.Default
            Case 4
                '
                Try
                    ' The report form reads its inputs from module-level variables, so all of them
                    ' are set before ShowDialog. modDataView is the same filtered and sorted view
                    ' the grid shows, and modMensaje lists the current filter values for the
                    ' report and for the activity log.
                    modRep = 1
                    modMensaje = "Filtros: Loc:" + txtLoc.Text.Trim + ", " + nupMin.Text + "-" + nupMax.Text + ", " & cmbDia.Text & ", " & cmbMes.Text & ", " & cmbSexo.Text & ", " & cmbEdoCivil.Text & ", " & cmbVerif.Text & ", " & dtpFecha1.Value.ToShortDateString + "-" + dtpFecha2.Value.ToShortDateString + ", " + ctxtClaveGrupo.Text & ", " + ctxtClaveCiudad.Text & ", " + ctxtClaveEstado.Text
                    modDataView = davCdx
                    modLoc = txtLoc.Text.Trim
                    modNomLoc = lblLoc.Text.Trim
                    frmImpReporte.ShowDialog()
                    ' The activity is recorded only after the print dialog closes. Any exception
                    ' before that ends the print with its message and nothing is logged.
                    strTipo = "R"
                    strActividad = "Reporte: Detalle, " + modMensaje
                    Registra_seguridad()
                Catch ex As Exception
                    MessageBox.Show(ex.Message.ToString)
                End Try

        End Select
        '
    End Sub

    Private Sub grdCdx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdCdx.Click

        ' Nothing is highlighted when the view has no rows. Otherwise the whole current row is
        ' highlighted.
        If davCdx.Count <> 0 Then
            grdCdx.Select(grdCdx.CurrentRowIndex)
        End If

    End Sub
    Private Sub grdCdx_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdCdx.DoubleClick

        If davCdx.Count <> 0 Then
            grdCdx.Select(grdCdx.CurrentRowIndex)
        End If

    End Sub

    ''' <summary>
    ''' Each keystroke refilters the grid, but this handler does not look up the customer name.
    ''' lblCliente is filled only through the picker in cnmConCli_Click and is cleared here once the
    ''' key is empty.
    ''' </summary>
    Private Sub txtClaveVip_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtClaveVip.TextChanged

        Procesa_grid()
        If Len(txtClaveVip.Text) = 0 Then
            lblCliente.Text = ""
        End If

    End Sub

    '////////////////////////////////////////////////////////////////////////////////////////

    Private Sub nupMin_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nupMin.ValueChanged

        ' The two age bounds feed strFilRangoEdad, which is part of every filter.
        Procesa_grid()

    End Sub

    Private Sub nupMax_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nupMax.ValueChanged

        Procesa_grid()

    End Sub

    Private Sub cmbSexo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSexo.SelectedIndexChanged

        Procesa_grid()

    End Sub

    Private Sub cmbEdoCivil_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEdoCivil.SelectedIndexChanged

        Procesa_grid()

    End Sub

    Private Sub cmbVerif_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVerif.SelectedIndexChanged

        Procesa_grid()

    End Sub

    Private Sub cmbDia_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDia.SelectedIndexChanged

        Procesa_grid()

    End Sub

    Private Sub cmbMes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMes.SelectedIndexChanged

        Procesa_grid()

    End Sub

    '////////////////////////////////////////////////////////////////////////////////////////

    Private Sub dtpFecha1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFecha1.ValueChanged

        ' Both dates feed strFilRangoFechas, which, like the age range, is always in the filter.
        ' The pickers' allowed range comes from Limite_Fechas.
        Procesa_grid()

    End Sub

    Private Sub dtpFecha2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFecha2.ValueChanged

        Procesa_grid()

    End Sub

    Private Sub ctxtClaveGrupo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxtClaveGrupo.TextChanged
        Leer_Grupo()
        Procesa_grid()
        ' Leer_Grupo has no branch for a key that matches no row, so the label would keep the
        ' previous name. For an empty key it is cleared here.
        If Len(ctxtClaveGrupo.Text) = 0 Then
            lblGrupo.Text = ""
        End If
    End Sub

    Private Sub txtLoc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoc.TextChanged
        Lee_Loc()
        Procesa_grid()
        If Len(txtLoc.Text) = 0 Then
            lblLoc.Text = ""
        End If
    End Sub

    Private Sub ctxtClaveCiudad_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxtClaveCiudad.TextChanged
        Leer_Ciudad()
        Procesa_grid()
        If Len(ctxtClaveCiudad.Text) = 0 Then
            lblCiudad.Text = ""
        End If
    End Sub

    Private Sub ctxtClaveEstado_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxtClaveEstado.TextChanged
        Leer_Estado()
        Procesa_grid()
        If Len(ctxtClaveEstado.Text) = 0 Then
            lblEstado.Text = ""
        End If
    End Sub

    Private Sub cnmConCli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnmConCli.Click
        Dim frmConsulta As New frmVip_ConsultaClientes
        '
        frmConsulta.ShowDialog()
        ' The dialog hands back its choice in modClaveVip, blank when nothing was chosen. Setting
        ' the text raises txtClaveVip_TextChanged, which refilters. Leer_Cliente then fills the
        ' name, and the final Procesa_grid refilters again, even when nothing was chosen.
        If modClaveVip = "" Then
            txtClaveVip.Focus()
        Else
            txtClaveVip.Text = modClaveVip
            Leer_Cliente()
            txtClaveVip.Focus()
            txtClaveVip.SelectAll()
        End If
        '
        Procesa_grid()
        '
    End Sub

    Private Sub cmnConGpo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnConGpo.Click
        '
        Dim frmConsulta As New frmVip_ConsultaGrupos
        frmConsulta.ShowDialog()
        If modClaveGrupo = "" Then
            ctxtClaveGrupo.Focus()
        Else
            ' Setting the text already runs Leer_Grupo and Procesa_grid through
            ' ctxtClaveGrupo_TextChanged, so both run a second time here.
            ctxtClaveGrupo.Text = modClaveGrupo
            Leer_Grupo()
            ctxtClaveGrupo.Focus()
            ctxtClaveGrupo.SelectAll()
        End If
        Procesa_grid()
        '
    End Sub

    Private Sub mnuConLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConLoc.Click
        '////Consulta de localizaciones
        Dim frmConsulta As New frmVip_ConsultaLocs
        '
        frmConsulta.ShowDialog()
        ' The location dialog hands back its choice in modClave rather than a location-specific
        ' variable.
        If modClave = "" Then
            txtLoc.Focus()
        Else
            txtLoc.Text = modClave
            Lee_Loc()
            txtLoc.Focus()
            txtLoc.SelectAll()
        End If
        Procesa_grid()

    End Sub
    Private Sub cmnuConCiu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuConCiu.Click
        '////Consulta de ciudades
        Dim frmConsulta As New frmVip_ConsultaCiudades
        '
        frmConsulta.ShowDialog()
        If modClaveCiudad = "" Then
            ctxtClaveCiudad.Focus()
        Else
            ' Setting the text triggers the city lookup and a refilter through
            ' ctxtClaveCiudad_TextChanged before this explicit repeat.
            ctxtClaveCiudad.Text = modClaveCiudad
            Leer_Ciudad()
            ctxtClaveCiudad.Focus()
            ctxtClaveCiudad.SelectAll()
        End If
        Procesa_grid()
        '
    End Sub
    Private Sub cmnConEdo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnConEdo.Click
        Dim frmConsulta As New frmVip_ConsultaEstados

        frmConsulta.ShowDialog()
        If modClaveEstado = "" Then
            ctxtClaveEstado.Focus()
        Else
            ' Setting the text triggers the state lookup and a refilter through
            ' ctxtClaveEstado_TextChanged before this explicit repeat.
            ctxtClaveEstado.Text = modClaveEstado
            Leer_Estado()
            ctxtClaveEstado.Focus()
            ctxtClaveEstado.SelectAll()
        End If
        Procesa_grid()

    End Sub
    Private Sub Procesa_grid()

        Ejecuta_Proceso()
        ' Mono's grid rebuilds its rows only when bound anew, so it is unbound first.
        grdCdx.DataSource = Nothing
        grdCdx.DataSource = davCdx
        ' After a refilter, the first remaining row is selected. Nothing is selected when no row
        ' passes the filter.
        If davCdx.Count <> 0 Then
            grdCdx.Select(0)
        End If

    End Sub
    Private Sub Ejecuta_Proceso()

        ' Fragments must be rebuilt before they are joined, and strFiltro must be set before the
        ' totals, because Calcula_totales reads it.
        Asigna_Filtros()
        Asigna_strFiltro()

        If datCdx.Rows.Count <> 0 Then
            davCdx.RowFilter = strFiltro
        End If
        Calcula_totales()
        Exhibe_Totales()

        ' The first ten characters of each picker's text are stored in module-level modFec1 and
        ' modFec2.
        modFec1 = Mid(dtpFecha1.Text, 1, 10)
        modFec2 = Mid(dtpFecha2.Text, 1, 10)
    End Sub
    Private Sub Tool_tips()

        ToolTip1.SetToolTip(grdCdx, "Doble click en registro para insertar" & Chr(13) & "Click en columna para ordenar")

    End Sub
    Private Sub Lee_Loc()

        ' The label is cleared first, so a key with no matching row leaves it blank, and
        ' bolExisteRegistro ends True only when a row was read.
        lblLoc.Text = ""
        '
        Try
            bolExisteRegistro = False
            cnnBDVip.ConnectionString = modstrcnnBDVIP
            cnnBDVip.Open()
            strLoc = "SELECT * FROM VipLoc WHERE VipLoc_Clave = @Clave"
            cmdLoc = New SqlCommand(strLoc, cnnBDVip)
            ' A blank key is sent as a database null rather than an empty string.
            cmdLoc.Parameters.AddWithValue("@Clave", ValorParametro(txtLoc.Text))
            dapLoc.SelectCommand = New SqlCommand(strLoc, cnnBDVip)
            darLoc = cmdLoc.ExecuteReader
            If darLoc.HasRows Then
                If darLoc.Read Then
                    Try
                        ' The name is the row's second column. If that column is null or not text,
                        ' GetString throws, the label stays blank and the row still counts as
                        ' found.
                        lblLoc.Text = darLoc.GetString(1).Trim
                    Catch ex As Exception
                        lblLoc.Text = ""
                    End Try
                    bolExisteRegistro = True
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        Finally
            ' Runs even when Open or the query fails. The reader is closed only if one was ever
            ' created.
            cmdLoc.Dispose()
            dapLoc.Dispose()
            If Not darLoc Is Nothing Then darLoc.Close()
            cnnBDVip.Close()
            cnnBDVip.Dispose()
        End Try
        '
    End Sub
    Private Sub Exhibe_grid()
        '
        Try

            cnnBDVip.ConnectionString = modstrcnnBDVIP
            cnnBDVip.Open()
            ' The query has no WHERE clause, so every record is loaded and all later filtering
            ' happens in memory on the view. The inner joins drop records that lack a reward,
            ' customer, customer view or city row. aTot adds sale and tax, and aDiaNac and aMesNac
            ' hold the day and month of birth for the birthday filters.
            strCdx = "SELECT VipCdxRec.VipCdxRec_Vip AS aVip, VipClientes.VipClientes_Nombre AS aNom, VipCdxRec.VipCdxRec_Fecha AS aFecha, " & _
                    "VipCdxRec.VipCdxRec_Vta + VipCdxRec.VipCdxRec_Iva AS aTot, VipCdxRec.VipCdxRec_Imp AS aImp, VipRec.VipRec_Desc AS aDes, " & _
                    "VipCdxRec.VipCdxRec_Cta AS aCta, VipCdxRec.VipCdxRec_Fol AS aFol, VipCdxRec.VipCdxRec_Fec AS aFec, VipCdxRec.VipCdxRec_Hra AS aHra, " & _
                    "VipCdxRec.VipCdxRec_Hrc AS aHrc, VipCdxRec.VipCdxRec_Pos AS aPos, VipCdxRec.VipCdxRec_Loc AS aLoc, VipCdxRec.VipCdxRec_Not AS aNot, " & _
                    "VipCdxRec.VipCdxRec_Per AS aPer, VipCdxRec.VipCdxRec_Num AS aNum, VipCdxRec.VipCdxRec_Nom AS aMro, VipCdxRec.VipCdxRec_Cla AS aCla, " & _
                    "VipCdxRec.VipCdxRec_Caj AS aCaj, VipClientes.VipClientes_Tipo AS aTip, vwVipCliente.aEda, VipClientes.VipClientes_Sexo AS aSex, " & _
                    "VipClientes.VipClientes_EdoCivil AS aEci, VipClientes.VipClientes_Status AS aSta, VipClientes.VipClientes_FecAlta AS aFea, " & _
                    "VipClientes.VipClientes_ClaveCiudad AS aCci, VipCiudad.VipCiudad_ClaveEstado AS aCed, VipClientes.VipClientes_Grupo AS aGpo, " & _
                    "VipCdxRec.VipCdxRec_Pun AS aPun, DAY(VipClientes.VipClientes_FecNac) AS aDiaNac, MONTH(VipClientes.VipClientes_FecNac) AS aMesNac, " & _
                    "VipCdxRec.VipCdxRec_Lcc AS aLcc, VipClientes.VipClientes_SaldAnt AS aAnt, VipCdxRec.VipCdxRec_CA AS aCa " & _
                    "FROM VipCdxRec INNER JOIN " & _
                    "VipRec ON VipCdxRec.VipCdxRec_VC = VipRec.VipRec_Clave INNER JOIN " & _
                    "VipClientes ON VipCdxRec.VipCdxRec_Vip = VipClientes.VipClientes_ClaveVip INNER JOIN " & _
                    "vwVipCliente ON VipCdxRec.VipCdxRec_Vip = vwVipCliente.aVip INNER JOIN " & _
                    "VipCiudad ON VipClientes.VipClientes_ClaveCiudad = VipCiudad.VipCiudad_ClaveCiudad "
            dapCdx.SelectCommand = New SqlClient.SqlCommand(strCdx, cnnBDVip)
            dasCdx = New DataSet
            dapCdx.Fill(dasCdx, "tblGrid")
            datCdx = dasCdx.Tables("tblGrid")
            If Not dasCdx Is Nothing Then
                davCdx = dasCdx.Tables("tblGrid").DefaultView
                ' The grid adds no rows; on focus, Mono's grid would edit the new row of an empty view.
                davCdx.AllowNew = False
                grdCdx.DataSource = davCdx
                If davCdx.Count <> 0 Then
                    grdCdx.Select(0)
                End If
            End If
            '////Ordena por cliente vip
            davCdx.Sort = "aVip"
            '
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        Finally
            ' The connection is closed and disposed even after a successful load, because the data
            ' already sits in the table.
            dapCdx.Dispose()
            dasCdx.Dispose()
            cnnBDVip.Close()
            cnnBDVip.Dispose()
        End Try
        '
    End Sub
    Private Sub Inicializar_filtros()

        txtLoc.Text = ""
        lblLoc.Text = ""
        '
        cmbTipo.SelectedIndex = 0
        '
        nupMin.Value = 0
        nupMax.Value = 80
        cmbSexo.SelectedIndex = 0
        cmbEdoCivil.SelectedIndex = 0
        cmbVerif.SelectedIndex = 0
        cmbDia.SelectedIndex = 0
        cmbMes.SelectedIndex = 0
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
        '
    End Sub
    Private Sub Inicializa_tot()
        '
        For intI = 1 To intMax
            decTot(intI) = 0
        Next
        '
    End Sub
    Private Function PreparaStr(ByVal strValor As String) As String

        ' Builds a quoted literal for filter expressions. Quotes are doubled before trimming, so
        ' O'Neil followed by a space becomes 'O''Neil'. A blank value becomes the bare word NULL.
        If strValor.Trim = "" Then
            PreparaStr = "NULL"
        Else
            strValor = Replace(strValor, "'", "''")
            PreparaStr = "'" + strValor.Trim + "'"
        End If

    End Function
    Private Function ValorParametro(ByVal strValor As String) As Object

        ' A blank or whitespace value becomes DBNull, and any other value is passed on trimmed.
        If strValor.Trim = "" Then
            ValorParametro = DBNull.Value
        Else
            ValorParametro = strValor.Trim
        End If

    End Function
    Private Sub Limite_Fechas()

        ' Limits both pickers to the span of record dates and sets the first picker to the oldest
        ' date and the second to the newest.
        Try
            cnnBDVipFec.ConnectionString = modstrcnnBDVIP
            cnnBDVipFec.Open()
            strVip = "SELECT MIN(VipCdxRec_Fecha) FROM VipCdxRec"
            cmdVip = New SqlClient.SqlCommand(strVip, cnnBDVipFec)
            Try
                ' On an empty table MIN returns DBNull, which cannot convert to Date, so the catch
                ' falls back to today. The same applies to MAX below.
                datFecha1 = cmdVip.ExecuteScalar
            Catch ex As Exception
                datFecha1 = Today
            End Try
            strVip = "SELECT MAX(VipCdxRec_Fecha) FROM VipCdxRec"
            cmdVip = New SqlClient.SqlCommand(strVip, cnnBDVipFec)
            Try
                datFecha2 = cmdVip.ExecuteScalar
            Catch ex As Exception
                datFecha2 = Today
            Finally
            End Try
            ' MinDate is set before MaxDate. A new minimum later than the current maximum throws,
            ' and the outer catch shows it and leaves the pickers as they were.
            dtpFecha1.MinDate = datFecha1
            dtpFecha1.MaxDate = datFecha2
            dtpFecha2.MinDate = datFecha1
            dtpFecha2.MaxDate = datFecha2
            ' When the displayed date changes, setting Text raises the pickers' ValueChanged
            ' handlers, and those refilter the grid.
            dtpFecha1.Text = datFecha1.ToShortDateString
            dtpFecha2.Text = datFecha2.ToShortDateString
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        Finally
            If Not cmdVip Is Nothing Then cmdVip.Dispose()
            cnnBDVipFec.Close()
            cnnBDVipFec.Dispose()
        End Try

    End Sub
    Private Sub Calcula_totales()

        Inicializa_tot()
        intJ = davCdx.Count
        If datCdx.Rows.Count <> 0 Then
            ' A SUM over no matching rows returns DBNull, and converting it to Decimal throws. The
            ' empty catch then leaves every total at the zero set by Inicializa_tot.
            Try
                '////Cuantifica
                decTot(1) = datCdx.Compute("SUM(aTot)", strFiltro)
                '///
                decTot(2) = datCdx.Compute("SUM(aPun)", strFiltro)
                ' For three matching rows with aTot 100, 200 and 300 and aPun 50, 0 and 100, this
                ' gives slot 1 = 600, slot 2 = 150, slot 4 = 450 and slot 5 = 3.
                decTot(3) = datCdx.Compute("SUM(aImp)", strFiltro)
                '////Calcula saldo de puntos
                decTot(4) = decTot(1) - decTot(2)
                decTot(5) = datCdx.Compute("COUNT(aTot)", strFiltro)
            Catch ex As Exception
            End Try
        End If

    End Sub
    Private Sub Exhibe_Totales()

        lblTotal.Text = Format(decTot(5), "###0").ToString
        lblConsumos.Text = Format(decTot(1), "#,##0.00").ToString
        lblPuntos.Text = Format(decTot(2), "#,##0").ToString
        lblRecompensas.Text = Format(decTot(3), "#,##0.00").ToString
        ' The zero check avoids dividing by zero when no consumption is totaled. Otherwise rewards
        ' of 150 on consumption of 2000 give 0.075, shown as 7.5%.
        If decTot(1) = 0 Then
            decPorc = 0
        Else
            decPorc = Math.Abs(decTot(3) / decTot(1))
        End If
        lblPorc.Text = Format(decPorc, "##0.0%").ToString
        lblSaldo.Text = Format(decTot(4), "#,##0").ToString

    End Sub
    Private Sub Inicializa_Totales()

        lblTotal.Text = ""
        lblConsumos.Text = ""
        lblPuntos.Text = ""
        lblRecompensas.Text = ""
        lblSaldo.Text = ""

    End Sub
    Private Sub Asigna_strFiltro()

        ' Active fragments are joined with AND in a fixed order. For example, key A1 with the
        ' second sex entry gives (aVip = 'A1') AND (aSex = '1') AND the age range AND the date
        ' range.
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

        If strFiltro = "" Then
            ' The age and date ranges are always appended, so from here on strFiltro is never
            ' empty, and the location and name fragments always take the AND branch.
            strFiltro = strFilRangoEdad & " AND " & strFilRangoFechas
        Else
            strFiltro = strFiltro & " AND " & strFilRangoEdad & " AND " & strFilRangoFechas
        End If

        If txtLoc.Text <> "" Then
            If strFiltro = "" Then
                strFiltro = strFilLoc
            Else
                strFiltro = strFiltro & " AND " & strFilLoc
            End If
        End If

        If txtNombre.Text <> "" Then
            If strFiltro = "" Then
                strFiltro = strFilNom
            Else
                strFiltro = strFiltro & " AND " & strFilNom
            End If
        End If

    End Sub

    Private Sub Asigna_Filtros()
        ' Every fragment is rebuilt on each call. The sex, marital status and verification
        ' fragments are set only for a nonzero index, but Asigna_strFiltro joins them only under
        ' that same condition, so an older value is never used.
        strFilVip = "(aVip = " & PreparaStr(txtClaveVip.Text) & ")"
        ' The bounds go in quoted. The defaults 0 and 80 give (aEda >= '0' AND aEda <= '80').
        strFilRangoEdad = "(aEda >= " & PreparaStr(nupMin.Value.ToString) & " AND aEda <= " & PreparaStr(nupMax.Value.ToString) & ")"

        strFilDia = "(aDiaNac = " & PreparaStr(cmbDia.Text) & ")"
        strFilMes = "(aMesNac = " & PreparaStr(cmbMes.Text) & ")"

        ' Index 0 means no filter. Index 1 matches stored value 0 and index 2 matches 1, so the
        ' combo's item order must follow the stored codes.
        Select Case cmbSexo.SelectedIndex
            Case 0
            Case 1
                strFilSexo = "(aSex = " & PreparaStr("0") & ")"
            Case 2
                strFilSexo = "(aSex = " & PreparaStr("1") & ")"
        End Select

        ' Index n matches stored marital status n - 1, for n from 1 to 6.
        Select Case cmbEdoCivil.SelectedIndex
            Case 0
            Case 1
                strFilEdoCivil = "(aEci = " & PreparaStr("0") & ")"
            Case 2
                strFilEdoCivil = "(aEci = " & PreparaStr("1") & ")"
            Case 3
                strFilEdoCivil = "(aEci = " & PreparaStr("2") & ")"
            Case 4
                strFilEdoCivil = "(aEci = " & PreparaStr("3") & ")"
            Case 5
                strFilEdoCivil = "(aEci = " & PreparaStr("4") & ")"
            Case 6
                strFilEdoCivil = "(aEci = " & PreparaStr("5") & ")"
        End Select

        ' This mapping runs the other way: index 1 matches aSta 1 and index 2 matches aSta 0.
        Select Case cmbVerif.SelectedIndex
            Case 0
            Case 1
                strFilVerif = "(aSta = " & PreparaStr("1") & ")"
            Case 2
                strFilVerif = "(aSta = " & PreparaStr("0") & ")"
        End Select

        strFecha1 = Format(dtpFecha1.Value.Date, "yyyyMMdd")
        strFecha2 = Format(dtpFecha2.Value.Date, "yyyyMMdd")
        ' The dates are written as quoted short date strings in the current culture's format.
        strFilRangoFechas = "(aFecha >= " & PreparaStr(dtpFecha1.Value.ToShortDateString) & " AND aFecha <= " & PreparaStr(dtpFecha2.Value.ToShortDateString) & ")"
        ' These are prefix matches. Key G1 gives (aGpo LIKE 'G1*'), which matches G1 and G10
        ' alike.
        strFilGrupo = "(aGpo LIKE " & PreparaStr(Sin_comodines(ctxtClaveGrupo.Text) & "*") & ")"
        strFilCiudad = "(aCci LIKE " & PreparaStr(Sin_comodines(ctxtClaveCiudad.Text) & "*") & ")"
        strFilEstado = "(aCed LIKE " & PreparaStr(Sin_comodines(ctxtClaveEstado.Text) & "*") & ")"
        ' Location is an exact match on aLcc, not a prefix match.
        strFilLoc = "(aLcc = " & PreparaStr(txtLoc.Text) & ")"
        strFilNom = "(aNom LIKE " & PreparaStr(Sin_comodines(txtNombre.Text) & "*") & ")"

    End Sub
    Private Sub Leer_Grupo()

        ' Looks up the group name for the key. Unlike the city, state and customer lookups, a name
        ' that cannot be read also clears the key.
        Try
            cnnBDVip.ConnectionString = modstrcnnBDVIP
            cnnBDVip.Open()
            strGrupos = "SELECT * FROM VipGrupo WHERE VipGrupo_ClaveGrupo = @Clave"
            cmdGrupos = New SqlCommand(strGrupos, cnnBDVip)
            cmdGrupos.Parameters.AddWithValue("@Clave", ValorParametro(ctxtClaveGrupo.Text))
            dapGrupos.SelectCommand = New SqlCommand(strGrupos, cnnBDVip)
            darGrupos = cmdGrupos.ExecuteReader
            If darGrupos.HasRows Then
                If darGrupos.Read Then
                    Try
                        ' If the group name can't be read, the key is cleared as well. That raises
                        ' ctxtClaveGrupo_TextChanged again with an empty key, which opens the
                        ' connection anew, so it is closed first.
                        lblGrupo.Text = darGrupos.GetString(1).Trim
                    Catch ex As Exception
                        cnnBDVip.Close()
                        ctxtClaveGrupo.Text = ""
                        lblGrupo.Text = ""
                    End Try
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        Finally
            cmdGrupos.Dispose()
            dapGrupos.Dispose()
            If Not darGrupos Is Nothing Then darGrupos.Close()
            cnnBDVip.Close()
            cnnBDVip.Dispose()
        End Try
        '
    End Sub
    Private Sub Leer_Ciudad()
        '
        Try
            '
            cnnBDVip.ConnectionString = modstrcnnBDVIP
            cnnBDVip.Open()
            strCiudades = "SELECT * FROM VipCiudad WHERE VipCiudad_ClaveCiudad = @Clave"
            cmdCiudades = New SqlCommand(strCiudades, cnnBDVip)
            cmdCiudades.Parameters.AddWithValue("@Clave", ValorParametro(ctxtClaveCiudad.Text))
            dapCiudades.SelectCommand = New SqlCommand(strCiudades, cnnBDVip)
            darCiudades = cmdCiudades.ExecuteReader
            If darCiudades.HasRows Then
                If darCiudades.Read Then
                    Try
                        lblCiudad.Text = darCiudades.GetString(1).Trim
                    Catch ex As Exception
                        lblCiudad.Text = ""
                    End Try
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        Finally
            cmdCiudades.Dispose()
            dapCiudades.Dispose()
            If Not darCiudades Is Nothing Then darCiudades.Close()
            cnnBDVip.Close()
            cnnBDVip.Dispose()
        End Try
        '
    End Sub
    Private Sub Leer_Estado()

        ' Works like Leer_Ciudad, for the state key and lblEstado.
        Try
            cnnBDVip.ConnectionString = modstrcnnBDVIP
            cnnBDVip.Open()
            strEstados = "SELECT * FROM VipEstado WHERE VipEstado_ClaveEstado = @Clave"
            cmdEstados = New SqlCommand(strEstados, cnnBDVip)
            cmdEstados.Parameters.AddWithValue("@Clave", ValorParametro(ctxtClaveEstado.Text))
            dapEstados.SelectCommand = New SqlCommand(strEstados, cnnBDVip)
            darEstados = cmdEstados.ExecuteReader
            If darEstados.HasRows Then
                If darEstados.Read Then
                    Try
                        lblEstado.Text = darEstados.GetString(1).Trim
                    Catch ex As Exception
                        lblEstado.Text = ""
                    End Try
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        Finally
            cmdEstados.Dispose()
            dapEstados.Dispose()
            If Not darEstados Is Nothing Then darEstados.Close()
            cnnBDVip.Close()
            cnnBDVip.Dispose()
        End Try
        '
    End Sub
    Private Sub Leer_Cliente()

        ' Called from cnmConCli_Click after the picker returns a key. It fills lblCliente with the
        ' second column of the customer row.
        Try
            cnnBDVip.ConnectionString = modstrcnnBDVIP
            cnnBDVip.Open()
            strClientes = "SELECT * FROM VipClientes WHERE VipClientes_ClaveVip = @Clave"
            cmdClientes = New SqlCommand(strClientes, cnnBDVip)
            cmdClientes.Parameters.AddWithValue("@Clave", ValorParametro(txtClaveVip.Text))
            dapClientes.SelectCommand = New SqlCommand(strClientes, cnnBDVip)
            darClientes = cmdClientes.ExecuteReader
            If darClientes.HasRows Then
                If darClientes.Read Then
                    Try
                        lblCliente.Text = darClientes.GetString(1).Trim
                    Catch ex As Exception
                        lblCliente.Text = ""
                    End Try
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        Finally
            cmdClientes.Dispose()
            dapClientes.Dispose()
            If Not darClientes Is Nothing Then darClientes.Close()
            cnnBDVip.Close()
            cnnBDVip.Dispose()
        End Try

    End Sub

    Private Sub txtNombre_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNombre.TextChanged
        ' The name is a prefix match through strFilNom, and the grid is refiltered on each
        ' keystroke.
        Procesa_grid()
    End Sub
End Class
