' Three VIP members in different states, cities, groups, ages and sexes, with movements in several
' months of the current year, and the catalogues they name.
Public Module Datos
    ''' <summary>
    ''' Rebuilds the test database before each test and gives helpers to read the activity log from
    ''' a mark. Dates are written as quoted SQL literals relative to today, so the ages and months
    ''' stay true in any year. CargaMovimientos does not clear VipSeguridad, which is why tests
    ''' count its rows with Marca and read only the newer ones with Bitacora.
    ''' </summary>
    Public Const Edad1 As Integer = 30, Edad2 As Integer = 45, Edad3 As Integer = 60

    ''' <summary>
    ''' The birth date falls on the 10th of the month, in the year edad + 1 years back. For 30 and
    ''' month 2, the member is 30 until 10 February and 31 after it, so the age filters in the tests
    ''' leave a margin of 2 years.
    ''' </summary>
    Public Function Nacimiento(edad As Integer, mes As Integer) As String
        Return "'" & (Today.Year - edad - 1) & "-" & mes.ToString("00") & "-10'"
    End Function

    ''' <summary>
    ''' Puts every movement in the current year, so month filters and annual columns find them.
    ''' </summary>
    Private Function Fecha(mes As Integer, dia As Integer) As String
        Return "'" & Today.Year & "-" & mes.ToString("00") & "-" & dia.ToString("00") & "'"
    End Function

    ''' <summary>
    ''' Child rows are deleted with the catalogues before the inserts, so every test starts from the
    ''' same three members and five movements.
    ''' </summary>
    Public Sub CargaMovimientos()
        Ejecuta("DELETE FROM VipCdxRec; DELETE FROM VipClientes; DELETE FROM VipCiudad; DELETE FROM VipEstado; DELETE FROM VipGrupo; DELETE FROM VipLoc; DELETE FROM VipRec;" &
                "INSERT INTO VipEstado VALUES ('JAL', 'Jalisco'), ('NLE', 'Nuevo León'), ('CDM', 'Ciudad de México');" &
                "INSERT INTO VipCiudad VALUES ('GDL', 'Guadalajara', 'JAL'), ('MTY', 'Monterrey', 'NLE'), ('CMX', 'Coyoacán', 'CDM');" &
                "INSERT INTO VipGrupo VALUES ('ORO', 'Oro'), ('PLA', 'Plata');" &
                "INSERT INTO VipLoc VALUES ('L01', 'Centro', 'centro.local', '1'), ('L02', 'Norte', 'norte.local', '1');" &
                "INSERT INTO VipRec VALUES ('C', 'Consumo'), ('R', 'Recompensa');" &
                "INSERT INTO VipClientes VALUES ('V001', 'Ana Pérez', '0', '1', '0', '1', '2020-01-05', 'GDL', 'ORO', " & Nacimiento(Edad1, 2) & ", 0)," &
                " ('V002', 'Bruno Díaz', '0', '0', '1', '0', '2021-02-10', 'MTY', 'PLA', " & Nacimiento(Edad2, 5) & ", 0)," &
                " ('V003', 'Carla Ruiz', '0', '1', '1', '1', '2022-03-15', 'CMX', 'ORO', " & Nacimiento(Edad3, 8) & ", 0);" &
                "INSERT INTO VipCdxRec (VipCdxRec_Vip, VipCdxRec_Fecha, VipCdxRec_Vta, VipCdxRec_Iva, VipCdxRec_Imp, VipCdxRec_Pun, VipCdxRec_Lcc, VipCdxRec_VC, VipCdxRec_Fol) VALUES" &
                " ('V001', " & Fecha(1, 10) & ", 100, 16, 0, 0, 'L01', 'C', 1)," &
                " ('V001', " & Fecha(3, 5) & ", 200, 32, 20, 50, 'L01', 'R', 2)," &
                " ('V002', " & Fecha(2, 7) & ", 300, 48, 0, 10, 'L02', 'C', 3)," &
                " ('V003', " & Fecha(3, 20) & ", 50, 8, 5, 5, 'L02', 'R', 4)," &
                " ('V003', " & Fecha(6, 1) & ", 150, 24, 15, 20, 'L01', 'C', 5)")
    End Sub

    ' The activity log rows written since the mark.
    Public Function Bitacora(desde As Integer) As DataRow()
        ' Rows are ordered by rowid, so skipping the first desde rows leaves just those added
        ' after Marca.
        Return Ejecuta("SELECT VipSeguridad_Tipo, VipSeguridad_Actividad FROM VipSeguridad ORDER BY rowid").Rows.Cast(Of DataRow)().Skip(desde).ToArray()
    End Function

    Public Function Marca() As Integer
        Return Ejecuta("SELECT * FROM VipSeguridad").Rows.Count
    End Function
End Module
