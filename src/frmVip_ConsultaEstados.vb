''' <summary>Consulta del catálogo de estados: deja la clave elegida en modClaveEstado.</summary>
Public Class frmVip_ConsultaEstados
    Inherits frmVip_ConsultaCatalogo

    Public Sub New()
        MyBase.New("Sistema Cliente Frecuente - Catálogo de estados", "VipEstado")
        Agrega_columna("VipEstado_ClaveEstado", "Clave", 40)
        Agrega_columna("VipEstado_Estado", "Estado", 240)
    End Sub

    Protected Overrides Sub Asigna_clave(ByVal strClave As String)
        modClaveEstado = strClave
    End Sub
End Class
