' Computes the years, months and days between the two public dates: set both, call Calcular_Edad,
' then read the counts.
Option Strict Off
Option Explicit On 
Public Class claseCalcularEdad
    Public mdatFecIni, mdatFecFin As Date
    Public mintDias, mintMeses, mintAnos As Integer

    Public Sub Calcular_Edad()
        mintDias = Microsoft.VisualBasic.DateAndTime.Day(mdatFecFin) - Microsoft.VisualBasic.DateAndTime.Day(mdatFecIni)
        mintMeses = Microsoft.VisualBasic.DateAndTime.DatePart("m", mdatFecFin) - Microsoft.VisualBasic.DateAndTime.DatePart("m", mdatFecIni)
        mintAnos = Microsoft.VisualBasic.DateAndTime.DateDiff("yyyy", mdatFecIni, mdatFecFin)

        If mintDias < 0 Then
            ' Day 0 of the following month is the last day of the start month, e.g. 31 for
            ' January.
            Dim mintDiasMes As Integer = Microsoft.VisualBasic.DateAndTime.Day(DateSerial(Year(mdatFecIni), Month(mdatFecIni) + 1, 0))
            mintDias = (mintDiasMes - Microsoft.VisualBasic.DateAndTime.Day(mdatFecIni)) + Microsoft.VisualBasic.DateAndTime.Day(mdatFecFin)
            mintMeses = mintMeses - 1
        End If

        ' DateDiff "yyyy" only counts year boundaries, so an earlier end month gives back a year.
        If mintMeses < 0 Then
            mintMeses = 12 + mintMeses
            mintAnos = mintAnos - 1
        End If
    End Sub
End Class
