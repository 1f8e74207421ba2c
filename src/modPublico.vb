''' <summary>
''' Módulo público de variables que comparten los formularios.
''' </summary>
Module modPublico
    Public modstrcnnBDVIP As String = My.Settings.strcnnBDVIP
    Public modClave, modClaveVip, modClaveGrupo, modClaveCiudad, modClaveEstado As String
    Public modRep As Integer
    Public modDataView As DataView
    Public modMensaje, modLoc, modNomLoc, modFec1, modFec2 As String
    Public modStrFiltro, modStrSort As String
    Public modVecPrm, modVecRep As String
    Public modIva As Decimal
    Public modIvaInc As String
    Public modGRPlu(5) As String
    ' Tipo (A alta, B baja, M modificación, R reporte) y actividad que lee Registra_seguridad.
    Public strTipo, strActividad As String

    Public Sub Registra_seguridad()
        Dim claRegSeg As New claseRegistraSeguridad
        claRegSeg.clase_RegistraSeguridad(strTipo, strActividad)
    End Sub

    ''' <summary>
    ''' Encierra en corchetes los comodines de LIKE (* % [ ]), para que un filtro busque el texto
    ''' capturado tal cual: "A*b" da "A[*]b".
    ''' </summary>
    Public Function Sin_comodines(ByVal strValor As String) As String
        Return System.Text.RegularExpressions.Regex.Replace(strValor, "[*%\[\]]", "[$0]")
    End Function
End Module
