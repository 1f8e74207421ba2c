' Lets the user browse the locations read from vwVipLoc in a grid and pick one, either by
' double-clicking a row or with the Insert button. The chosen row's trimmed aLoc value is left in
' modClave and the form closes. Load fills the grid once through Exhibe_grid, which binds davLoc;
' the selection and print handlers then read that view. Printing hands davLoc to frmVip_ImpDetalle
' with modRep set to 10 and then records the activity.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient

Partial Public Class frmVip_ConsultaLocs

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    Private claExhibeLogo As New claseExhibeLogo

    Dim cnnBDVIP As New SqlConnection
    Dim dapLoc As New SqlDataAdapter
    Dim dasLoc As New DataSet
    Dim cmdLoc As New SqlCommand
    Dim strLoc As String
    ''' <summary>
    ''' Bound to grdLoc and replaced by the table's DefaultView in Exhibe_grid, so grid row indexes
    ''' are positions in this view, in its current sort order.
    ''' </summary>
    Dim davLoc As New DataView
    Dim datLoc As New DataTable
    Dim claRegSeg As New claseRegistraSeguridad
    Dim frmImpLoc As New frmVip_ImpDetalle

    Private Sub frmVip_ConsultaLocs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        claExhibeLogo.clase_ExhibeLogo()
        Me.PicLogo.Image = claExhibeLogo.clase_imgLogo

        ' Cleared before the grid loads, so closing without a pick leaves no earlier key in
        ' modClave.
        modClave = ""
        Call Exhibe_grid()
        Call Tool_tips()
        modStrSort = ""
    End Sub

    Private Sub tbaPrincipal_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbaPrincipal.ButtonClick
        ' Buttons are matched by toolbar position: index 2 is Insert and index 4 is Print, the
        ' same indexes that Inactivar_campos disables.
        Select Case Me.tbaPrincipal.Buttons.IndexOf(e.Button)
            Case 2 'Insertar
                ' If Asigna_campos throws, for example on an empty view, the exception is
                ' swallowed and the form stays open.
                Try
                    Call Asigna_campos()
                    Me.Close()
                Catch exc As Exception
                End Try

            Case 4 'Imprimir
                Try
                    modRep = 10
                    modDataView = davLoc
                    ' The dialog is modal, so the security record below is written only after the
                    ' report form closes.
                    frmImpLoc.ShowDialog()
                    strTipo = "R"
                    strActividad = "Reporte: Catálogo de localizaciones"
                    Call Registra_seguridad()

                Catch exc As Exception
                    MessageBox.Show(exc.Message.ToString)
                End Try

        End Select
    End Sub

    Private Sub grdLoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdLoc.Click
        If davLoc.Count <> 0 Then
            Me.grdLoc.Select(Me.grdLoc.CurrentRowIndex)
        End If
    End Sub

    Private Sub grdLoc_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdLoc.DoubleClick
        If davLoc.Count <> 0 Then
            Call Asigna_campos()
            Me.Close()
        Else
            Exit Sub
        End If
    End Sub

    Private Sub Inactivar_campos()
        'Inhabilita controles.
        Me.grdLoc.Enabled = False
        With tbaPrincipal
            .Buttons(2).Enabled = False 'Insertar
            .Buttons(4).Enabled = False 'Imprimir
        End With
    End Sub

    ''' <summary>
    ''' Reads aLoc through davLoc at the grid's current row, so the key matches the row as shown,
    ''' even after a column sort.
    ''' </summary>
    Private Sub Asigna_campos()
        'Con la clave del grid se hace la consulta
        modClave = davLoc(grdLoc.CurrentRowIndex)("aLoc").ToString.Trim
    End Sub

    Private Sub Tool_tips()
        ToolTip1.SetToolTip(Me.grdLoc, "Doble click en registro para insertar" + Chr(13) + "Click en columna para ordenar")
    End Sub

    Private Sub Exhibe_grid()
        Try
            'Abre la conexión
            cnnBDVIP.ConnectionString = modstrcnnBDVIP
            cnnBDVIP.Open()

            'Construye SQL
            strLoc = "SELECT * FROM vwVipLoc"

            'Copia lo construido en el adaptador
            dapLoc.SelectCommand = New SqlCommand(strLoc, cnnBDVIP)

            'Asigna DataSet y enllena con el SqlDataAdapter
            dasLoc = New DataSet
            ' Names the filled table grdLoc, the name that the next lines look it up by.
            dapLoc.Fill(dasLoc, "grdLoc")

            datLoc = dasLoc.Tables("grdLoc")

            If Not dasLoc Is Nothing Then

                'Crea la vista e identifica tabla
                davLoc = dasLoc.Tables("grdLoc").DefaultView
                ' The grid adds no rows; on focus, Mono's grid would edit the new row of an empty view.
                davLoc.AllowNew = False

                'Asigna vista al grid
                grdLoc.DataSource = davLoc
                If davLoc.Count <> 0 Then
                    Me.grdLoc.Select(0)
                End If
            End If
        Catch exc As Exception
            MessageBox.Show("Error al exhibir grid: " + CStr(Err.Number) + " " + Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on success and on failure, so the connection is closed even when the query
            ' throws.
            dapLoc.Dispose()
            dasLoc.Dispose()
            cnnBDVIP.Close()
            cnnBDVIP.Dispose()
        End Try
    End Sub


End Class
