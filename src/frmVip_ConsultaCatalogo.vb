Imports System.Data.SqlClient

''' <summary>
''' Consulta de un catálogo para el formulario que la llama: exhibe la tabla en el grid y entrega
''' la clave del renglón elegido con doble clic o con Insertar. Cada consulta nombra su tabla, sus
''' columnas (la primera es la clave) y dónde deja la clave.
''' </summary>
Public MustInherit Class frmVip_ConsultaCatalogo

    Private claExhibeLogo As New claseExhibeLogo
    Private cnnBDVIP As New SqlConnection
    Private dapCatalogo As New SqlDataAdapter
    Private dasCatalogo As New DataSet
    Private davCatalogo As New DataView
    Private strTabla As String

    Protected Sub New(ByVal strTitulo As String, ByVal strTablaCatalogo As String)
        MyBase.New()
        InitializeComponent()
        Text = strTitulo
        strTabla = strTablaCatalogo
    End Sub

    Protected MustOverride Sub Asigna_clave(ByVal strClave As String)

    Protected Sub Agrega_columna(ByVal strMapeo As String, ByVal strEncabezado As String, ByVal intAncho As Integer)
        Dim colCatalogo As New DataGridTextBoxColumnNoActiveCell
        colCatalogo.MappingName = strMapeo
        colCatalogo.HeaderText = strEncabezado
        colCatalogo.Width = intAncho
        colCatalogo.NullText = ""
        colCatalogo.ReadOnly = True
        DataGridTableStyle1.GridColumnStyles.Add(colCatalogo)
    End Sub

    Private Sub frmVip_ConsultaCatalogo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        claExhibeLogo.clase_ExhibeLogo()
        PicLogo.Image = claExhibeLogo.clase_imgLogo
        ' Cerrar sin elegir deja la clave vacía a quien llama.
        Asigna_clave("")
        Exhibe_grid()
        ToolTip1.SetToolTip(grdCatalogo, "Doble click en registro para insertar" & Chr(13) & "Click en columna para ordenar")
    End Sub

    Private Sub tbaPrincipal_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbaPrincipal.ButtonClick
        ' Los separadores cuentan: Insertar es el 2.
        If tbaPrincipal.Buttons.IndexOf(e.Button) = 2 Then
            Try
                Asigna_campos()
                Close()
            Catch exc As Exception
            End Try
        End If
    End Sub

    Private Sub grdCatalogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdCatalogo.Click
        If davCatalogo.Count <> 0 Then
            grdCatalogo.Select(grdCatalogo.CurrentRowIndex)
        End If
    End Sub

    Private Sub grdCatalogo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdCatalogo.DoubleClick
        If davCatalogo.Count <> 0 Then
            Asigna_campos()
            Close()
        End If
    End Sub

    Private Sub Asigna_campos()
        Asigna_clave(davCatalogo(grdCatalogo.CurrentRowIndex).Item(DataGridTableStyle1.GridColumnStyles(0).MappingName).ToString.Trim)
    End Sub

    Private Sub Exhibe_grid()
        Try
            cnnBDVIP.ConnectionString = modstrcnnBDVIP
            cnnBDVIP.Open()
            dapCatalogo.SelectCommand = New SqlCommand("SELECT * FROM " & strTabla, cnnBDVIP)
            dasCatalogo = New DataSet
            ' El nombre de la tabla es el MappingName de DataGridTableStyle1.
            dapCatalogo.Fill(dasCatalogo, "grdConsulta")
            davCatalogo = dasCatalogo.Tables("grdConsulta").DefaultView
            ' El grid no agrega renglones; al tomar el foco, el de Mono editaría el renglón nuevo de una vista vacía.
            davCatalogo.AllowNew = False
            grdCatalogo.DataSource = davCatalogo
            If davCatalogo.Count <> 0 Then
                grdCatalogo.Select(0)
            End If
        Catch exc As Exception
            MessageBox.Show("Error al exhibir grid: " & Err.Number & " " & Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            dapCatalogo.Dispose()
            dasCatalogo.Dispose()
            cnnBDVIP.Close()
            cnnBDVIP.Dispose()
        End Try
    End Sub
End Class
