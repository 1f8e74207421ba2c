''' <summary>
''' Checks that claseCalcularEdad splits the span between two dates into years, months and days.
''' </summary>
Public Class CalcularEdadTests
    ''' <summary>
    ''' 25 October 1990 to 10 March 2024 expects 33 years, 4 months and 16 days, with 16 = 31 − 25 +
    ''' 10.
    ''' </summary>
    <Theory>
    <InlineData("1990-10-25", "2024-03-10", 33, 4, 16)>
    <InlineData("2000-01-15", "2024-06-20", 24, 5, 5)>
    Public Sub Calcula_anos_meses_y_dias(inicio As String, fin As String, anos As Integer, meses As Integer, dias As Integer)
        Dim edad As New claseCalcularEdad
        edad.mdatFecIni = Date.Parse(inicio, Globalization.CultureInfo.InvariantCulture)
        edad.mdatFecFin = Date.Parse(fin, Globalization.CultureInfo.InvariantCulture)
        edad.Calcular_Edad()
        Assert.Equal({anos, meses, dias}, {edad.mintAnos, edad.mintMeses, edad.mintDias})
    End Sub
End Class
