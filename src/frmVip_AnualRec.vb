' Shows a grid of yearly per-month figures for VIP customers, read once from the database view
' vwVipAnuRecRec, and narrows it in memory as the user changes the filter controls. Changing any
' filter control other than the disabled type combo calls Procesa_grid. Procesa_grid rebuilds the
' filter fragments and joins them into strFiltro. It applies that expression as the RowFilter of
' the DataView bound to the grid, then recomputes the monthly and yearly totals over the same
' expression with DataTable.Compute. Lookup dialogs and short parameterized queries fill the name
' labels for a customer, group, city or state key. The toolbar can reset every filter or hand the
' filtered view to a print dialog and log the report.
Imports System.Data.SqlClient

Public Class frmVip_AnualRec
    Inherits System.Windows.Forms.Form

    Dim claExhibeLogo As New claseExhibeLogo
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

    Dim frmImpReporte As New frmVip_ImpDetalle()

    Dim dapCdx As New SqlDataAdapter
    ''' <summary>
    ''' dasCdx holds the table loaded by Exhibe_grid. datCdx points at that table for Compute, and
    ''' davCdx is its DefaultView, which the grid shows and strFiltro narrows.
    ''' </summary>
    Dim dasCdx As New DataSet
    Dim cmdCdx As New SqlCommand
    Dim strCdx As String
    Dim davCdx As New DataView
    Dim datCdx As New DataTable

    ''' <summary>
    ''' Separate connection, used only by Limite_Fechas to read the date bounds.
    ''' </summary>
    Dim cnnBDVipFec As New SqlConnection
    Dim cmdVip As SqlCommand
    Dim strVip As String
    Dim datFecha1 As Date
    Dim datFecha2 As Date
    ''' <summary>
    ''' The complete filter expression, rebuilt by Asigna_strFiltro and shared by the grid's
    ''' RowFilter and every Compute call in Calcula_totales.
    ''' </summary>
    Dim strFiltro As String
    Dim intI, intJ As Integer
    Dim intRenglon As Integer = -1
    Dim intCol As Integer = -1
    Dim intColAnt As Integer = -1
    Dim strColSort As String
    ''' <summary>
    ''' decTot(1) to decTot(12) hold the monthly sums, decTot(13) the yearly sum and decTot(14) the
    ''' row count; index 0 is never written. intMax is the last index Inicializa_tot clears.
    ''' </summary>
    Dim decTot(14) As Decimal
    Dim intMax As Integer = 14
    Dim ctrStrTot(14) As String
    ''' <summary>
    ''' Each strFil field holds one parenthesised filter fragment, written by Asigna_Filtros and
    ''' joined with AND by Asigna_strFiltro.
    ''' </summary>
    Dim strFilFecha As String
    Dim strFilFactura As String
    Dim strFilVip As String
    Dim strFilTotal As String
    Dim strFilCiudad As String
    Dim strFilStatus As String
    Dim strImpIni As String
    Dim strImpFin As String
    Dim strFacIni As String
    Dim strFacFin As String
    Dim strFacMin As String = "EXEC dbo.sp_Min_Facturas"
    Dim strFacMax As String = "EXEC dbo.sp_Max_Facturas"
    Dim cmdFac As New SqlClient.SqlCommand
    Dim strFac As String
    Dim intFacMin As Integer
    Dim intFacMax As Integer
    Dim intFac As Integer
    Dim decPorc As Decimal
    Dim decAnual As Decimal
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

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    Private Sub frmVip_AnualRec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        claExhibeLogo.clase_ExhibeLogo()
        PicLogo.Image = claExhibeLogo.clase_imgLogo
        ' Clears the shared module-level filter and sort text before this form builds its own.
        modStrFiltro = ""
        modStrSort = ""
        ' Resetting the controls can raise their change handlers before any rows exist; while
        ' datCdx is empty, the data-dependent steps in Ejecuta_Proceso skip themselves.
        Call Inicializar_filtros()
        Call Exhibe_grid()
        ' Totals run after Exhibe_grid so the sums see the loaded rows.
        Call Calcula_totales()
        Call Exhibe_Totales()

        cmbTipo.SelectedIndex = 0
        cmbTipo.Text = cmbTipo.SelectedItem
        ' The type combo stays fixed on its first entry and has no change handler here.
        cmbTipo.Enabled = False

        If datCdx.Rows.Count <> 0 Then
            ' The filter was built before the data was loaded, so it is applied to the fresh view
            ' now.
            davCdx.RowFilter = strFiltro
        End If

        txtClaveVip.Focus()

    End Sub

    Private Sub tbaPrincipal_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbaPrincipal.ButtonClick

        ' Buttons are matched by position in the toolbar. Index 2 resets and refreshes, and index
        ' 4 prints.
        Select Case tbaPrincipal.Buttons.IndexOf(e.Button)
            Case 2
                Cursor.Current = Cursors.WaitCursor
                ' Each reset may refilter through its control's handler. The explicit Procesa_grid
                ' afterwards makes sure the final default state is applied once, even when no
                ' value actually changed.
                Call Inicializar_filtros()
                Call Procesa_grid()
                Cursor.Current = Cursors.Default
            Case 4
                Try

                    ' Module-level values are read by the print dialog: the report number, a
                    ' one-line summary of every filter, and the filtered view itself.
                    modRep = 5
                    modMensaje = "Filtros: " & nupMin.Text & "-" & nupMax.Text & ", " & cmbDia.Text & ", " & cmbMes.Text & ", " & cmbSexo.Text & ", " & cmbEdoCivil.Text & ", " & cmbVerif.Text & ", " + dtpFecha1.Value.ToShortDateString + "-" + dtpFecha2.Value.ToShortDateString + ", " + ctxtClaveGrupo.Text + ", " + ctxtClaveCiudad.Text + ", " + ctxtClaveEstado.Text
                    modDataView = davCdx
                    frmImpReporte.ShowDialog()

                    ' The activity is logged only after the dialog returns. If anything throws,
                    ' the Catch shows it and skips the log entry.
                    strTipo = "R"
                    strActividad = "Reporte: Anual Recompensas, " + modMensaje
                    Registra_seguridad()

                Catch ex As Exception
                    MessageBox.Show(ex.Message.ToString)
                End Try
        End Select

    End Sub

    Private Sub grdCdx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdCdx.Click
        'valida que la vista tenga renglones
        If davCdx.Count <> 0 Then
            ' Highlights the row under the cursor. The guard avoids selecting in an empty view.
            grdCdx.Select(grdCdx.CurrentRowIndex)
        End If
    End Sub

    Private Sub grdCdx_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdCdx.DoubleClick

        'valida que la vista tenga renglones
        If davCdx.Count <> 0 Then
            grdCdx.Select(grdCdx.CurrentRowIndex)
        End If

    End Sub

    Private Sub txtClaveVip_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtClaveVip.TextChanged
        ' Refilters on every keystroke. lblCliente is only filled by Leer_Cliente, so it is
        ' cleared here once the key is erased.
        Call Procesa_grid()

        If Len(txtClaveVip.Text) = 0 Then
            lblCliente.Text = ""
        End If

    End Sub


    Private Sub nupMin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupMin.ValueChanged
        Call Procesa_grid()
    End Sub

    Private Sub nupMax_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupMax.ValueChanged
        Call Procesa_grid()
    End Sub

    Private Sub cmbSexo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSexo.SelectedIndexChanged
        Call Procesa_grid()
    End Sub

    Private Sub cmbEdoCivil_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEdoCivil.SelectedIndexChanged
        Call Procesa_grid()
    End Sub

    Private Sub cmbVerif_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVerif.SelectedIndexChanged
        Call Procesa_grid()
    End Sub

    Private Sub cmbDia_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDia.SelectedIndexChanged
        Call Procesa_grid()
    End Sub

    Private Sub cmbMes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMes.SelectedIndexChanged
        Call Procesa_grid()
    End Sub

    Private Sub dtpFecha1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFecha1.ValueChanged
        Call Procesa_grid()
    End Sub

    Private Sub dtpFecha2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFecha2.ValueChanged
        Call Procesa_grid()
    End Sub

    Private Sub ctxtClaveGrupo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxtClaveGrupo.TextChanged
        ' Filters by group-key prefix as the user types. The name label is filled only from the
        ' lookup dialog, so it is cleared when the key is blank.
        Call Procesa_grid()

        If Len(ctxtClaveGrupo.Text) = 0 Then
            lblGrupo.Text = ""
        End If
    End Sub

    Private Sub ctxtClaveCiudad_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxtClaveCiudad.TextChanged
        Call Procesa_grid()

        If Len(ctxtClaveCiudad.Text) = 0 Then
            lblCiudad.Text = ""
        End If
    End Sub

    Private Sub ctxtClaveEstado_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxtClaveEstado.TextChanged
        Call Procesa_grid()

        If Len(ctxtClaveEstado.Text) = 0 Then
            lblEstado.Text = ""
        End If
    End Sub

    Private Sub cnmConCli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnmConCli.Click
        ' Opens the customer lookup dialog and reads the chosen key back from the module-level
        ' modClaveVip. An empty key leaves the field as it was.
        Dim frmConsultaClientes As New frmVip_ConsultaClientes()

        frmConsultaClientes.ShowDialog()

        If modClaveVip = "" Then
            txtClaveVip.Focus()
        Else
            ' Setting the text already fires TextChanged and a refilter. Leer_Cliente then fills
            ' the name label, and the final Procesa_grid runs in both branches.
            txtClaveVip.Text = modClaveVip
            Call Leer_Cliente()
            txtClaveVip.Focus()
            txtClaveVip.SelectAll()
        End If

        Call Procesa_grid()
    End Sub

    Private Sub cmnConGpo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnConGpo.Click
        ' Same flow as the customer lookup, with modClaveGrupo and Leer_Grupo.
        Dim frmConsultaGrupos As New frmVip_ConsultaGrupos()

        frmConsultaGrupos.ShowDialog()

        If modClaveGrupo = "" Then
            ctxtClaveGrupo.Focus()
        Else
            ctxtClaveGrupo.Text = modClaveGrupo
            Call Leer_Grupo()
            ctxtClaveGrupo.Focus()
            ctxtClaveGrupo.SelectAll()
        End If

        Call Procesa_grid()

    End Sub

    Private Sub cmnuConCiu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuConCiu.Click
        ' Same flow as the customer lookup, with modClaveCiudad and Leer_Ciudad.
        Dim frmConsultaCiudades As New frmVip_ConsultaCiudades()

        frmConsultaCiudades.ShowDialog()

        If modClaveCiudad = "" Then
            ctxtClaveCiudad.Focus()
        Else
            ctxtClaveCiudad.Text = modClaveCiudad
            Call Leer_Ciudad()
            ctxtClaveCiudad.Focus()
            ctxtClaveCiudad.SelectAll()
        End If

        Call Procesa_grid()

    End Sub

    Private Sub cmnConEdo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnConEdo.Click
        ' Same flow as the customer lookup, with modClaveEstado and Leer_Estado.
        Dim frmConsultaEstados As New frmVip_ConsultaEstados()

        frmConsultaEstados.ShowDialog()

        If modClaveEstado = "" Then
            ctxtClaveEstado.Focus()
        Else
            ctxtClaveEstado.Text = modClaveEstado
            Call Leer_Estado()
            ctxtClaveEstado.Focus()
            ctxtClaveEstado.SelectAll()
        End If

        Call Procesa_grid()
    End Sub

    Private Sub Procesa_grid()

        Ejecuta_Proceso()

        ' Mono's grid rebuilds its rows only when bound anew, so it is unbound first.
        grdCdx.DataSource = Nothing
        grdCdx.DataSource = davCdx

        If davCdx.Count <> 0 Then
            ' Moves the highlight to the first visible row after each refilter.
            grdCdx.Select(0)
        End If

    End Sub

    Private Sub Ejecuta_Proceso()

        'depura filtros del a presentar

        Call Asigna_Filtros()
        Call Asigna_strFiltro()


        ' Setting a RowFilter on the view before a table has been loaded is skipped.
        If datCdx.Rows.Count <> 0 Then
            davCdx.RowFilter = strFiltro
        End If

        ' Totals use strFiltro directly on the table rather than reading the view, so they always
        ' match the rows the grid shows.
        Call Calcula_totales()
        Call Exhibe_Totales()

        ' The first ten characters of each picker's displayed text are copied to the module-level
        ' modFec1 and modFec2.
        modFec1 = Mid(Me.dtpFecha1.Text, 1, 10)
        modFec2 = Mid(Me.dtpFecha2.Text, 1, 10)


    End Sub

    Private Sub Tool_tips()

        ' Chr(13) splits the tooltip into two lines.
        ToolTip1.SetToolTip(Me.grdCdx, "Doble click en registro para insertar" + Chr(13) + "Click en columna para ordenar")

    End Sub

    Private Sub Exhibe_grid()

        Try
            ' Every method that uses cnnBDVip sets ConnectionString before Open, because each
            ' Finally block closes and disposes it after use.
            cnnBDVip.ConnectionString = modstrcnnBDVIP
            cnnBDVip.Open()

            ' All rows are loaded once, sorted by aVip. Filtering afterwards happens in memory
            ' through davCdx, with no further queries.
            strCdx = "SELECT * FROM vwVipAnuRecRec ORDER BY aVip"
            dapCdx.SelectCommand = New SqlCommand(strCdx, cnnBDVip)
            dasCdx = New DataSet()
            dapCdx.Fill(dasCdx, "tblGrid")
            datCdx = dasCdx.Tables("tblGrid")

            If Not (dasCdx Is Nothing) Then

                ' Binding the table's DefaultView means RowFilter changes on davCdx show in the
                ' grid directly.
                davCdx = dasCdx.Tables("tblGrid").DefaultView
                ' The grid adds no rows; on focus, Mono's grid would edit the new row of an empty view.
                davCdx.AllowNew = False

                grdCdx.DataSource = davCdx

                If davCdx.Count <> 0 Then
                    grdCdx.Select(0)
                End If

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        Finally
            ' Runs on success and on failure, releasing the adapter and dataset and closing the
            ' connection. The rows stay reachable through datCdx and davCdx.
            dapCdx.Dispose()
            dasCdx.Dispose()
            cnnBDVip.Close()
            cnnBDVip.Dispose()
        End Try

    End Sub

    Private Sub Inicializar_filtros()
        ' Restores the defaults: ages 0 to 80, every combo on its first entry, the full date span
        ' from Limite_Fechas, and blank keys and labels. Index 0 of each combo means that filter
        ' is left out of strFiltro.
        cmbTipo.SelectedIndex = 0
        nupMin.Value = 0
        nupMax.Value = 80
        cmbSexo.SelectedIndex = 0
        cmbEdoCivil.SelectedIndex = 0
        cmbVerif.SelectedIndex = 0
        cmbDia.SelectedIndex = 0
        cmbMes.SelectedIndex = 0
        Call Limite_Fechas()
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
    ''' Zeroes decTot(1) to decTot(14) so a total whose Compute fails stays 0 instead of keeping the
    ''' previous value.
    ''' </summary>
    Private Sub Inicializa_tot()

        For intI = 1 To intMax
            decTot(intI) = 0
        Next

    End Sub

    ''' <summary>
    ''' Turns a value into a quoted literal for the filter expressions. Blank or whitespace-only
    ''' text becomes NULL; otherwise single quotes are doubled and the trimmed text is wrapped, so
    ''' "O'Neil " becomes 'O''Neil'.
    ''' </summary>
    Private Function PreparaStr(ByVal strValor As String) As String

        Dim strRegresa As String

        If strValor.Trim = "" Then
            strRegresa = "NULL"
        Else
            strValor = Replace(strValor, "'", "''")
            strRegresa = "'" + strValor.Trim + "'"
        End If
        Return strRegresa

    End Function

    ''' <summary>
    ''' Limits both pickers to the range of customer registration dates in VipClientes.
    ''' </summary>
    Private Sub Limite_Fechas()

        Try
            cnnBDVipFec.ConnectionString = modstrcnnBDVIP
            cnnBDVipFec.Open()

            strVip = "SELECT MIN(VipClientes_FecAlta) FROM VipClientes"
            cmdVip = New SqlCommand(strVip, cnnBDVipFec)

            Try
                ' With no rows the MIN is DBNull, which cannot convert to Date; the inner Catch
                ' then falls back to today. The MAX below is handled the same way.
                datFecha1 = cmdVip.ExecuteScalar()
            Catch ex As Exception
                datFecha1 = Today
            End Try

            strVip = "SELECT MAX(VipClientes_FecAlta) FROM VipClientes"
            cmdVip = New SqlCommand(strVip, cnnBDVipFec)

            Try
                datFecha2 = cmdVip.ExecuteScalar()
            Catch ex As Exception
                datFecha2 = Today
            Finally

            End Try

            ' Both pickers share the same bounds. Setting Text raises ValueChanged, which
            ' refilters the grid.
            dtpFecha1.MinDate = datFecha1
            dtpFecha1.MaxDate = datFecha2
            dtpFecha2.MinDate = datFecha1
            dtpFecha2.MaxDate = datFecha2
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

    ''' <summary>
    ''' Sums each month column, the yearly column and the row count over the rows matching
    ''' strFiltro.
    ''' </summary>
    Private Sub Calcula_totales()

        Call Inicializa_tot()

        ' intJ records the view's row count but is not read again here.
        intJ = davCdx.Count

        If datCdx.Rows.Count <> 0 Then
            Try
                'ENERO
                Try
                    ' When no row matches, SUM returns DBNull and the conversion to Decimal
                    ' throws. The empty Catch leaves the total at 0 from Inicializa_tot, and each
                    ' later total still runs because every sum has its own Try.
                    decTot(1) = datCdx.Compute("SUM(aEne)", strFiltro)
                Catch ex As Exception
                End Try
                'FEBRERO
                Try
                    decTot(2) = datCdx.Compute("SUM(aFeb)", strFiltro)
                Catch ex As Exception
                End Try
                'MARZO
                Try
                    decTot(3) = datCdx.Compute("SUM(aMar)", strFiltro)
                Catch ex As Exception
                End Try
                'ABRIL
                Try
                    decTot(4) = datCdx.Compute("SUM(aAbr)", strFiltro)
                Catch ex As Exception
                End Try
                'MAYO
                Try
                    decTot(5) = datCdx.Compute("SUM(aMay)", strFiltro)
                Catch ex As Exception
                End Try
                'JUNIO
                Try
                    decTot(6) = datCdx.Compute("SUM(aJun)", strFiltro)
                Catch ex As Exception
                End Try
                'JULIO
                Try
                    decTot(7) = datCdx.Compute("SUM(aJul)", strFiltro)
                Catch ex As Exception
                End Try
                'AGOSTO
                Try
                    decTot(8) = datCdx.Compute("SUM(aAgo)", strFiltro)
                Catch ex As Exception
                End Try
                'SEPTIEMBRE
                Try
                    decTot(9) = datCdx.Compute("SUM(aSep)", strFiltro)
                Catch ex As Exception
                End Try
                'OCTUBRE
                Try
                    decTot(10) = datCdx.Compute("SUM(aOct)", strFiltro)
                Catch ex As Exception
                End Try
                'NOVIEMBRE
                Try
                    decTot(11) = datCdx.Compute("SUM(aNov)", strFiltro)
                Catch ex As Exception
                End Try
                'DICIEMBRE
                Try
                    decTot(12) = datCdx.Compute("SUM(aDic)", strFiltro)
                Catch ex As Exception
                End Try
                'TOTAL ANUAL
                Try
                    decTot(13) = datCdx.Compute("SUM(aTot)", strFiltro)
                Catch ex As Exception
                End Try
                'TOTAL DE REGISTROS
                Try
                    ' COUNT yields the number of matching rows, shown unseparated in lblTotal.
                    decTot(14) = datCdx.Compute("COUNT(aVip)", strFiltro)
                Catch ex As Exception
                End Try
            Catch ex As Exception
            End Try
        End If

    End Sub

    Private Sub Exhibe_Totales()

        ' decAnual adds up months 1 to 12, while lblAnual shows decTot(13), the sum of the aTot
        ' column.
        decAnual = 0
        For intI = 1 To 12
            decAnual = decAnual + decTot(intI)
        Next
        ' "###0" prints the count without grouping, while "#,##0" rounds to a whole number with
        ' group separators, so 12345.6 is shown as 12,346 under a comma-grouping culture.
        lblTotal.Text = Format(decTot(14), "###0").ToString
        lbl01.Text = Format(decTot(1), "#,##0").ToString
        lbl02.Text = Format(decTot(2), "#,##0").ToString
        lbl03.Text = Format(decTot(3), "#,##0").ToString
        lbl04.Text = Format(decTot(4), "#,##0").ToString
        lbl05.Text = Format(decTot(5), "#,##0").ToString
        lbl06.Text = Format(decTot(6), "#,##0").ToString
        lbl07.Text = Format(decTot(7), "#,##0").ToString
        lbl08.Text = Format(decTot(8), "#,##0").ToString
        lbl09.Text = Format(decTot(9), "#,##0").ToString
        lbl10.Text = Format(decTot(10), "#,##0").ToString
        lbl11.Text = Format(decTot(11), "#,##0").ToString
        lbl12.Text = Format(decTot(12), "#,##0").ToString
        lblAnual.Text = Format(decTot(13), "#,##0").ToString

    End Sub

    ''' <summary>
    ''' Blanks the count, monthly and yearly labels.
    ''' </summary>
    Private Sub Inicializa_Totales()

        lblTotal.Text = ""
        lbl01.Text = ""
        lbl02.Text = ""
        lbl03.Text = ""
        lbl04.Text = ""
        lbl05.Text = ""
        lbl06.Text = ""
        lbl07.Text = ""
        lbl08.Text = ""
        lbl09.Text = ""
        lbl10.Text = ""
        lbl11.Text = ""
        lbl12.Text = ""
        lblAnual.Text = ""

    End Sub

    Private Sub Asigna_strFiltro()

        ' Fragments are joined with AND in a fixed order. A text key or name is added only when
        ' its box is non-empty, and a combo only when its index is not 0.
        strFiltro = ""

        If txtClaveVip.Text <> "" Then
            If strFiltro = "" Then
                strFiltro = strFilVip
            Else
                strFiltro = strFiltro + " AND " + strFilVip
            End If
        End If

        If cmbSexo.SelectedIndex <> 0 Then
            If strFiltro = "" Then
                strFiltro = strFilSexo
            Else
                strFiltro = strFiltro + " AND " + strFilSexo
            End If
        End If

        If cmbEdoCivil.SelectedIndex <> 0 Then
            If strFiltro = "" Then
                strFiltro = strFilEdoCivil
            Else
                strFiltro = strFiltro + " AND " + strFilEdoCivil
            End If
        End If

        If cmbVerif.SelectedIndex <> 0 Then
            If strFiltro = "" Then
                strFiltro = strFilVerif
            Else
                strFiltro = strFiltro + " AND " + strFilVerif
            End If
        End If

        If cmbDia.SelectedIndex <> 0 Then
            If strFiltro = "" Then
                strFiltro = strFilDia
            Else
                strFiltro = strFiltro + " AND " + strFilDia
            End If
        End If

        If cmbMes.SelectedIndex <> 0 Then
            If strFiltro = "" Then
                strFiltro = strFilMes
            Else
                strFiltro = strFiltro + " AND " + strFilMes
            End If
        End If

        If ctxtClaveGrupo.Text <> "" Then
            If strFiltro = "" Then
                strFiltro = strFilGrupo
            Else
                strFiltro = strFiltro + " AND " + strFilGrupo
            End If
        End If

        If ctxtClaveCiudad.Text <> "" Then
            If strFiltro = "" Then
                strFiltro = strFilCiudad
            Else
                strFiltro = strFiltro + " AND " + strFilCiudad
            End If
        End If

        If ctxtClaveEstado.Text <> "" Then
            If strFiltro = "" Then
                strFiltro = strFilEstado
            Else
                strFiltro = strFiltro + " AND " + strFilEstado
            End If
        End If

        ' Age and date ranges are always added, so the expression is never empty from here on. For
        ' customer A12 with the first sex option selected it reads (aVip = 'A12') AND (aSex = '0')
        ' AND (aEda >= '0' AND aEda <= '80') AND (aFea >= '…' AND aFea <= '…').
        If strFiltro = "" Then
            strFiltro = strFilRangoEdad + " AND " + strFilRangoFechas
        Else
            strFiltro = strFiltro + " AND " + strFilRangoEdad + " AND " + strFilRangoFechas
        End If

        If txtNombre.Text <> "" Then
            If strFiltro = "" Then
                strFiltro = strFilNom
            Else
                strFiltro = strFiltro + " AND " + strFilNom
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds every fragment from the current control values, whether or not it will be used;
    ''' Asigna_strFiltro chooses which ones to join.
    ''' </summary>
    Private Sub Asigna_Filtros()

        strFilVip = "(aVip = " + PreparaStr(txtClaveVip.Text) + ")"

        ' Even numeric bounds pass through PreparaStr, so they appear as quoted literals such as
        ' aEda >= '0'.
        strFilRangoEdad = "(aEda >= " + PreparaStr(nupMin.Value.ToString) + " AND aEda <= " + PreparaStr(nupMax.Value.ToString) + ")"

        ' Day and month compare against the combo's displayed text, not its index.
        strFilDia = "(aDiaNac = " + PreparaStr(cmbDia.Text) + ")"

        strFilMes = "(aMesNac = " + PreparaStr(cmbMes.Text) + ")"

        ' Index 0 leaves the previous fragment untouched; it is harmless because Asigna_strFiltro
        ' skips index 0. Index 1 maps to '0' and index 2 to '1'.
        Select Case cmbSexo.SelectedIndex
            Case 0
            Case 1
                strFilSexo = "(aSex = " + PreparaStr("0") + ")"
            Case 2
                strFilSexo = "(aSex = " + PreparaStr("1") + ")"
        End Select

        ' Index n from 1 to 6 maps to aEci value n − 1, so index 3 filters on '2'.
        Select Case cmbEdoCivil.SelectedIndex
            Case 0
            Case 1
                strFilEdoCivil = "(aEci = " + PreparaStr("0") + ")"
            Case 2
                strFilEdoCivil = "(aEci = " + PreparaStr("1") + ")"
            Case 3
                strFilEdoCivil = "(aEci = " + PreparaStr("2") + ")"
            Case 4
                strFilEdoCivil = "(aEci = " + PreparaStr("3") + ")"
            Case 5
                strFilEdoCivil = "(aEci = " + PreparaStr("4") + ")"
            Case 6
                strFilEdoCivil = "(aEci = " + PreparaStr("5") + ")"
        End Select

        ' The mapping is reversed here: index 1 filters aSta = '1' and index 2 filters aSta = '0'.
        Select Case cmbVerif.SelectedIndex
            Case 0
            Case 1
                strFilVerif = "(aSta = " + PreparaStr("1") + ")"
            Case 2
                strFilVerif = "(aSta = " + PreparaStr("0") + ")"
        End Select

        strFecha1 = Format(dtpFecha1.Value.Date, "yyyyMMdd")
        strFecha2 = Format(dtpFecha2.Value.Date, "yyyyMMdd")

        ' The date bounds use the current culture's short date format inside quotes.
        strFilRangoFechas = "(aFea >= " + PreparaStr(dtpFecha1.Value.ToShortDateString) + " AND aFea <= " + PreparaStr(dtpFecha2.Value.ToShortDateString) + ")"

        ' The key passes through Sin_comodines and then gets a trailing * for a prefix match, so
        ' group key MX gives (aGpo LIKE 'MX*'). City, state and name below follow the same
        ' pattern.
        strFilGrupo = "(aGpo LIKE " + PreparaStr(Sin_comodines(ctxtClaveGrupo.Text) + "*") + ")"

        strFilCiudad = "(aCci LIKE " + PreparaStr(Sin_comodines(ctxtClaveCiudad.Text) + "*") + ")"

        strFilEstado = "(aCed LIKE " + PreparaStr(Sin_comodines(ctxtClaveEstado.Text) + "*") + ")"

        strFilNom = "(aNom LIKE " + PreparaStr(Sin_comodines(txtNombre.Text) + "*") + ")"
    End Sub

    ''' <summary>
    ''' Looks up the group key and shows the value of the row's second column in lblGrupo. A blank
    ''' key is sent as DBNull, and = NULL matches no row. With no row the label is left as it was.
    ''' </summary>
    Private Sub Leer_Grupo()

        Try

            cnnBDVip.ConnectionString = modstrcnnBDVIP
            cnnBDVip.Open()

            Dim strClave As String = ctxtClaveGrupo.Text.Trim
            strGrupos = "SELECT * FROM VipGrupo WHERE VipGrupo_ClaveGrupo = @Clave"
            cmdGrupos = New SqlCommand(strGrupos, cnnBDVip)
            ' A parameter keeps the typed key out of the SQL text.
            cmdGrupos.Parameters.AddWithValue("@Clave", If(strClave = "", CObj(DBNull.Value), strClave))
            dapGrupos.SelectCommand = New SqlCommand(strGrupos, cnnBDVip)
            darGrupos = cmdGrupos.ExecuteReader()

            If darGrupos.HasRows Then
                If darGrupos.Read Then
                    Try
                        lblGrupo.Text = darGrupos.GetString(1).Trim
                    Catch ex As Exception
                        ' Unlike the other lookups, a failure here also clears the key. That fires
                        ' TextChanged, which refilters the grid.
                        ctxtClaveGrupo.Text = ""
                        lblGrupo.Text = ""
                    End Try
                End If
            End If


        Catch exc As Exception
            MessageBox.Show(exc.Message.ToString)
        Finally
            cmdGrupos.Dispose()
            dapGrupos.Dispose()
            If Not darGrupos Is Nothing Then darGrupos.Close()
            cnnBDVip.Close()
            cnnBDVip.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Same lookup as Leer_Grupo against VipCiudad, except a read failure clears only the label.
    ''' </summary>
    Private Sub Leer_Ciudad()

        Try

            cnnBDVip.ConnectionString = modstrcnnBDVIP
            cnnBDVip.Open()

            Dim strClave As String = ctxtClaveCiudad.Text.Trim
            strCiudades = "SELECT * FROM VipCiudad WHERE VipCiudad_ClaveCiudad = @Clave"
            cmdCiudades = New SqlCommand(strCiudades, cnnBDVip)
            cmdCiudades.Parameters.AddWithValue("@Clave", If(strClave = "", CObj(DBNull.Value), strClave))
            dapCiudades.SelectCommand = New SqlCommand(strCiudades, cnnBDVip)
            darCiudades = cmdCiudades.ExecuteReader()

            If darCiudades.HasRows Then
                If darCiudades.Read Then
                    Try
                        lblCiudad.Text = darCiudades.GetString(1).Trim
                    Catch ex As Exception
                        lblCiudad.Text = ""
                    End Try
                End If
            End If


        Catch exc As Exception
            MessageBox.Show(exc.Message.ToString)
        Finally
            cmdCiudades.Dispose()
            dapCiudades.Dispose()
            If Not darCiudades Is Nothing Then darCiudades.Close()
            cnnBDVip.Close()
            cnnBDVip.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Same lookup as Leer_Grupo against VipEstado, except a read failure clears only the label.
    ''' </summary>
    Private Sub Leer_Estado()

        Try

            cnnBDVip.ConnectionString = modstrcnnBDVIP
            cnnBDVip.Open()

            Dim strClave As String = ctxtClaveEstado.Text.Trim
            strEstados = "SELECT * FROM VipEstado WHERE VipEstado_ClaveEstado = @Clave"
            cmdEstados = New SqlCommand(strEstados, cnnBDVip)
            cmdEstados.Parameters.AddWithValue("@Clave", If(strClave = "", CObj(DBNull.Value), strClave))
            dapEstados.SelectCommand = New SqlCommand(strEstados, cnnBDVip)
            darEstados = cmdEstados.ExecuteReader()

            If darEstados.HasRows Then
                If darEstados.Read Then
                    Try
                        lblEstado.Text = darEstados.GetString(1).Trim
                    Catch ex As Exception
                        lblEstado.Text = ""
                    End Try
                End If
            End If


        Catch exc As Exception
            MessageBox.Show(exc.Message.ToString)
        Finally
            cmdEstados.Dispose()
            dapEstados.Dispose()
            If Not darEstados Is Nothing Then darEstados.Close()
            cnnBDVip.Close()
            cnnBDVip.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Same lookup as Leer_Grupo against VipClientes, filling lblCliente. A read failure clears
    ''' only the label.
    ''' </summary>
    Private Sub Leer_Cliente()

        Try
            cnnBDVip.ConnectionString = modstrcnnBDVIP
            cnnBDVip.Open()

            Dim strClave As String = txtClaveVip.Text.Trim
            strClientes = "SELECT * FROM VipClientes WHERE VipClientes_ClaveVip = @Clave"
            cmdClientes = New SqlCommand(strClientes, cnnBDVip)
            cmdClientes.Parameters.AddWithValue("@Clave", If(strClave = "", CObj(DBNull.Value), strClave))
            dapClientes.SelectCommand = New SqlCommand(strClientes, cnnBDVip)
            darClientes = cmdClientes.ExecuteReader()

            If darClientes.HasRows Then
                If darClientes.Read Then
                    Try
                        ' SELECT * makes index 1 depend on the table's column order.
                        lblCliente.Text = darClientes.GetString(1).Trim
                    Catch ex As Exception
                        lblCliente.Text = ""
                    End Try
                End If
            End If

        Catch exc As Exception
            MessageBox.Show(exc.Message.ToString)
        Finally
            cmdClientes.Dispose()
            dapClientes.Dispose()
            If Not darClientes Is Nothing Then darClientes.Close()
            cnnBDVip.Close()
            cnnBDVip.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Refilters by name prefix on each keystroke through the aNom fragment.
    ''' </summary>
    Private Sub txtNombre_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNombre.TextChanged
        Call Procesa_grid()
    End Sub
End Class
