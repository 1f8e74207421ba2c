''' <summary>Consulta del catálogo de ciudades: deja la clave elegida en modClaveCiudad.</summary>
Public Class frmVip_ConsultaCiudades
    Inherits frmVip_ConsultaCatalogo

    Public Sub New()
        MyBase.New("Sistema Cliente Frecuente - Catálogo de ciudades", "VipCiudad")
        Agrega_columna("VipCiudad_ClaveCiudad", "Clave", 40)
        Agrega_columna("VipCiudad_Ciudad", "Ciudad", 200)
        Agrega_columna("VipCiudad_ClaveEstado", "Estado", 50)
    End Sub

    Protected Overrides Sub Asigna_clave(ByVal strClave As String)
        modClaveCiudad = strClave
    End Sub
End Class
