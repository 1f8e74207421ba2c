''' <summary>Consulta del catálogo de clientes: deja la clave elegida en modClaveVip.</summary>
Public Class frmVip_ConsultaClientes
    Inherits frmVip_ConsultaCatalogo

    Public Sub New()
        MyBase.New("Sistema Cliente Frecuente - Catálogo de clientes", "VipClientes")
        Agrega_columna("VipClientes_ClaveVip", "Clave", 90)
        Agrega_columna("VipClientes_Nombre", "Nombre", 200)
    End Sub

    Protected Overrides Sub Asigna_clave(ByVal strClave As String)
        modClaveVip = strClave
    End Sub
End Class
