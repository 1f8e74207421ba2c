Public Class claseExhibeLogo
    Public clase_imgLogo As Image

    ''' <summary>Carga el logo del sistema, que va incrustado en el programa.</summary>
    Public Sub clase_ExhibeLogo()
        clase_imgLogo = Image.FromStream(GetType(claseExhibeLogo).Assembly.GetManifestResourceStream("PriviLia.logo.png"))
    End Sub
End Class
