Imports System.Drawing.Printing

''' <summary>
''' Vista previa de los reportes de los botones Imprimir, desde la que se imprime: el título del
''' reporte modRep, la línea de filtros modMensaje con las fechas, y los renglones de modDataView
''' en su filtro y orden, con las columnas del grid de la pantalla que llama. Quien llama conserva
''' una instancia, así que los valores compartidos se leen cada vez que se exhibe.
''' </summary>
Public Class frmVip_ImpDetalle
    Inherits PrintPreviewDialog

    Private WithEvents docReporte As New PrintDocument
    Friend fntReporte As New Font("Courier New", 7)
    Private strEncabezado As New List(Of String)
    Private strRenglones As New List(Of String)
    Private intRenglon As Integer
    ' El texto de cada página tal como se dibuja.
    Friend strPaginas As New List(Of String)

    Public Sub New()
        MyBase.New()
        ClientSize = New Size(900, 700)
    End Sub

    Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
        If Visible Then
            Prepara_reporte()
            Document = docReporte
            PrintPreviewControl.InvalidatePreview()
        End If
        MyBase.OnVisibleChanged(e)
    End Sub

    ''' <summary>
    ''' Columnas de cada reporte: campo, encabezado, ancho y formato, como las exhibe su grid.
    ''' </summary>
    Private Function Columnas(ByRef strTitulo As String) As String()
        Dim strMeses As String = "aEne|Ene|7|#,##0 aFeb|Feb|7|#,##0 aMar|Mar|7|#,##0 aAbr|Abr|7|#,##0 aMay|May|7|#,##0 aJun|Jun|7|#,##0 aJul|Jul|7|#,##0 aAgo|Ago|7|#,##0 aSep|Sep|7|#,##0 aOct|Oct|7|#,##0 aNov|Nov|7|#,##0 aDic|Dic|7|#,##0 aTot|Total|9|#,##0"
        Select Case modRep
            Case 1
                strTitulo = "Detalle de movimientos"
                Return Split("aVip|Número|12| aNom|Nombre|24| aFecha|Fecha|10|d aLcc|Lugar|5| aTot|Consumos|11|#,##0.00 aPun|Puntos|7|###0 aImp|Recompensas|11|#,##0.00 aCta|Cuenta|6| aFol|Folio|6| aFec|Fecha|8| aHra|Abre|5| aHrc|Cobro|5| aPos|Pos|3| aLoc|Loc|3| aNot|Not|3| aPer|Per|3| aNum|Mro|4| aMro|Nombre|10| aCla|Cla|3| aCaj|Caj|4|")
            Case 4
                strTitulo = "Anual de puntos utilizados"
                Return Split("aVip|Número|12| aNom|Nombre|24| " & strMeses)
            Case 5
                strTitulo = "Anual de recompensas"
                Return Split("aVip|Número|12| aNom|Nombre|24| " & strMeses)
            Case 8
                strTitulo = "Catálogo de grupos"
                Return Split("VipGrupo_ClaveGrupo|Clave|6| VipGrupo_Grupo|Grupo|40|")
            Case Else
                strTitulo = "Catálogo de localizaciones"
                Return Split("aLoc|Clave|6| aNom|Nombre|30| aUrl|Url|40| aSta|Status|6|")
        End Select
    End Function

    Private Sub Prepara_reporte()
        Dim strTitulo As String = ""
        Dim strColumnas() As String = Columnas(strTitulo)
        Text = "Sistema Cliente Frecuente - " & strTitulo
        docReporte.DocumentName = strTitulo
        ' Los reportes anchos salen con el papel a lo ancho: el papel mismo se gira, porque la vista
        ' previa de Mono dibuja la hoja con el ancho del papel aunque esté en horizontal.
        Dim papel As PaperSize = docReporte.DefaultPageSettings.PaperSize
        If (modRep = 1 Or modRep = 4 Or modRep = 5) And papel.Width < papel.Height Then docReporte.DefaultPageSettings.PaperSize = New PaperSize(papel.PaperName, papel.Height, papel.Width)
        strEncabezado.Clear()
        strEncabezado.Add("Sistema Cliente Frecuente - " & strTitulo)
        If modRep = 1 Or modRep = 4 Or modRep = 5 Then
            strEncabezado.Add(modMensaje)
            strEncabezado.Add("Del " & modFec1 & " al " & modFec2 & If(modRep = 1 And modLoc <> "", ", Loc: " & modLoc & " " & modNomLoc, ""))
        End If
        Dim strLinea As String = ""
        For Each strColumna In strColumnas
            Dim strParte() As String = strColumna.Split("|"c)
            strLinea = strLinea & Celda(strParte(1), CInt(strParte(2)), strParte(3) <> "")
        Next
        strEncabezado.Add(strLinea)
        strRenglones.Clear()
        For Each drvRenglon As DataRowView In modDataView
            strLinea = ""
            For Each strColumna In strColumnas
                Dim strParte() As String = strColumna.Split("|"c)
                Dim objValor As Object = drvRenglon(strParte(0))
                Dim strValor As String = ""
                If Not IsDBNull(objValor) Then
                    strValor = If(strParte(3) = "", objValor.ToString, Format(objValor, strParte(3)))
                End If
                strLinea = strLinea & Celda(strValor.Trim, CInt(strParte(2)), strParte(3) <> "" And strParte(3) <> "d")
            Next
            strRenglones.Add(strLinea)
        Next
    End Sub

    ' Texto ajustado al ancho de la columna; los importes se alinean a la derecha.
    Private Function Celda(ByVal strValor As String, ByVal intAncho As Integer, ByVal bolDerecha As Boolean) As String
        If strValor.Length > intAncho Then strValor = strValor.Substring(0, intAncho)
        Return If(bolDerecha, strValor.PadLeft(intAncho), strValor.PadRight(intAncho)) & " "
    End Function

    Private Sub docReporte_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles docReporte.BeginPrint
        intRenglon = 0
        strPaginas.Clear()
    End Sub

    Private Sub docReporte_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles docReporte.PrintPage
        Dim intPorPagina As Integer = Math.Max(1, CInt(Int(e.MarginBounds.Height / fntReporte.GetHeight(e.Graphics))) - strEncabezado.Count - 3)
        Dim sbPagina As New System.Text.StringBuilder
        For Each strLinea In strEncabezado
            sbPagina.AppendLine(strLinea)
        Next
        sbPagina.AppendLine()
        Dim intFin As Integer = Math.Min(strRenglones.Count, intRenglon + intPorPagina)
        For intI As Integer = intRenglon To intFin - 1
            sbPagina.AppendLine(strRenglones(intI))
        Next
        intRenglon = intFin
        e.HasMorePages = intRenglon < strRenglones.Count
        sbPagina.AppendLine()
        sbPagina.Append("Página " & (strPaginas.Count + 1) & If(e.HasMorePages, "", "    Registros: " & strRenglones.Count))
        e.Graphics.DrawString(sbPagina.ToString, fntReporte, Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Top)
        strPaginas.Add(sbPagina.ToString)
    End Sub
End Class
