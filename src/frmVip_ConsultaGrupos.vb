' A lookup form that loads every row of the VipGrupo table into a grid when it opens. The user
' picks a row by double-clicking it or with the insert toolbar button. The form then stores that
' row's ClaveGrupo, trimmed, in the shared modClaveGrupo and closes. The print button hands the
' current view to the detail print form with report code 8, then records the report action.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.SqlClient

Public Class frmVip_ConsultaGrupos

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    Dim claExhibeLogo As New claseExhibeLogo
    Dim cnnBDVIP As New SqlConnection
    Dim dapGrupo As New SqlDataAdapter
    Dim dasGrupo As New DataSet
    Dim cmdGrupo As New SqlCommand
    Dim strGrupo As String
    Dim davGrupo As New DataView
    Dim datGrupo As New DataTable
    Dim claRegSeg As New claseRegistraSeguridad
    Dim frmImpGrupo As New frmVip_ImpDetalle

    Private Sub frmVip_ConsultaGrupos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'exhibe el logo del sistema
        claExhibeLogo.clase_ExhibeLogo()
        PicLogo.Image = claExhibeLogo.clase_imgLogo

        ' Cleared first, so a close without choosing a row leaves no key from an earlier lookup.
        modClaveGrupo = ""

        Exhibe_grid()

        'tooltips
        Tool_tips()

        'limpia el modulo publico de variables
        modStrSort = ""
    End Sub

    Private Sub tbaPrincipal_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbaPrincipal.ButtonClick
        ' Only toolbar positions 2 and 4 act; any other button falls through and does nothing.
        Select Case tbaPrincipal.Buttons.IndexOf(e.Button)
            Case 2      'insertar
                ' The empty Catch swallows any failure from Asigna_campos, and Close is then
                ' skipped, so the form stays open without a message.
                Try
                    Asigna_campos()
                    Close()

                Catch exc As Exception
                Finally

                End Try

            Case 4      'imprimir reporte
                Try
                    modRep = 8
                    modDataView = davGrupo
                    frmImpGrupo.ShowDialog()
                    ' These shared values are set just before Registra_seguridad, which runs only
                    ' after the print dialog has closed.
                    strTipo = "R"
                    strActividad = "Reporte: Catálogo de Grupos"
                    Registra_seguridad()

                Catch exc As Exception
                    MessageBox.Show(exc.Message.ToString)
                Finally

                End Try
        End Select
    End Sub

    Private Sub grdGrupo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdGrupo.Click
        If davGrupo.Count <> 0 Then
            ' Highlights the whole current row; it is skipped on an empty view, where there is no
            ' row to select.
            grdGrupo.Select(grdGrupo.CurrentRowIndex)
        End If
    End Sub

    Private Sub grdGrupo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdGrupo.DoubleClick
        If davGrupo.Count <> 0 Then
            Asigna_campos()
            Close()
        End If
    End Sub

    Private Sub Inactivar_campos()
        grdGrupo.Enabled = False

        tbaPrincipal.Buttons(2).Enabled = False          'insertar
        tbaPrincipal.Buttons(4).Enabled = False          'imprimir
    End Sub

    Private Sub Asigna_campos()
        ' CurrentRowIndex indexes the view rather than the table, so the key follows any column
        ' sort the user applied.
        modClaveGrupo = davGrupo(grdGrupo.CurrentRowIndex).Item("VipGrupo_ClaveGrupo").ToString.Trim
    End Sub

    Private Sub Tool_tips()
        'Set up the ToolTip text for the Object.
        ToolTip1.SetToolTip(grdGrupo, "Doble click en registro para insertar" & Chr(13) & "Click en columna para ordenar")

    End Sub

    Private Sub Exhibe_grid()
        Try
            cnnBDVIP.ConnectionString = modstrcnnBDVIP
            cnnBDVIP.Open()

            'define un select de la base de datos para exhibir el grid
            strGrupo = "SELECT * FROM VipGrupo "

            dapGrupo.SelectCommand = New SqlCommand(strGrupo, cnnBDVIP)
            dasGrupo = New DataSet
            dapGrupo.Fill(dasGrupo, "grdGrupo")

            datGrupo = dasGrupo.Tables("grdGrupo")

            If Not dasGrupo Is Nothing Then
                ' The grid is bound to the table's DefaultView, so a column-header sort reorders
                ' the view that Asigna_campos and the report read.
                davGrupo = dasGrupo.Tables("grdGrupo").DefaultView
                ' The grid adds no rows; on focus, Mono's grid would edit the new row of an empty view.
                davGrupo.AllowNew = False

                grdGrupo.DataSource = davGrupo

                If davGrupo.Count <> 0 Then
                    grdGrupo.Select(0)
                End If
            End If

        Catch exc As Exception
            MessageBox.Show("Error al exhibir grid: " & Err.Number & " " & Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            ' This runs on success and on failure, so the connection is closed even when the query
            ' throws.
            cmdGrupo.Dispose()
            dapGrupo.Dispose()
            dasGrupo.Dispose()
            cnnBDVIP.Close()
            cnnBDVIP.Dispose()
        End Try
    End Sub
End Class
