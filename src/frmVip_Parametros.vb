' Edits one row of the VipPrm table, keyed by strClave, which holds a tax rate, a flag string, a
' charge PLU, five reward PLUs and their points. On load the form puts its text boxes into the
' ctrlPlu and ctrlPuntos arrays, reads the row into form fields and shows them. Carga_controles
' must run first, since the other two index those arrays. Toolbar button 2 saves: it packs the
' boxes back into the fields, runs one UPDATE, reads the row again, shows it, copies the results
' into module variables and then writes a security log entry. Each database call opens and closes
' the shared cnnBDVip.
Imports ControlTextBoxString.clase_TextBoxString
Imports ControlTextBoxEntero.clase_TextBoxEntero
Imports ControlTextBoxDecimal.clase_TextBoxDecimal
Imports System.Data.SqlClient
Public Class frmVip_Parametros
    Inherits System.Windows.Forms.Form
    Dim claExhibeLogo As New claseExhibeLogo
    Dim cnnBDVip As New SqlConnection
    Dim dapVip As New SqlDataAdapter
    Dim dasVip As New DataSet
    Dim darVip As SqlDataReader
    Dim cmdVip As New SqlCommand
    Dim davVip As New DataView
    Dim strPrm As String
    Dim cmdDatos As New SqlCommand
    Dim darDatos As SqlDataReader
    Dim strDatos As String
    Dim intColor As Integer
    Dim intI, intJ As Integer
    Dim ctrlBtnS(8), ctrlLblS(8) As Control
    Dim strTip As String
    Dim strVecRep As String                       ' Vector de reporte
    Dim strVecPrm As String                       ' Vector de opciones de parámetros   
    Dim strSup As String                          ' Strings auxiliares
    Dim decIva As Decimal                          ' iva
    ''' <summary>
    ''' Key of the row this form reads and writes; both the SELECT and the UPDATE filter on it.
    ''' </summary>
    Dim strClave As String = "0001"
    Dim bolExisteRegistro As Boolean
    Dim strLbl As String
    Dim PathBDcnr As String = Mid(CurDir, 1, 2) & "\SierraBD\Cnr\BDCnr_Data.MDF"
    Dim bolCnnBDcnr As Boolean = True
    ''' <summary>
    ''' Number of reward PLU slots. The arrays run from 0 to 5: index 0 of ctrlPlu and strPlu is the
    ''' charge code, and indices 1 to 5 are the reward codes paired with decPuntos.
    ''' </summary>
    Dim intMax As Integer = 5
    Dim ctrlPlu(5), ctrlPuntos(5) As TextBox
    Dim strPlu(5) As String
    Dim strVecPlu As String
    Dim decPuntos(5) As Decimal

    Private Sub frmVip_Parametros_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        claExhibeLogo.clase_ExhibeLogo()
        PicLogo.Image = claExhibeLogo.clase_imgLogo
        intColor = 0
        Carga_controles()
        Leer_Parametros()
        Exhibe_parametros()
    End Sub
    Private Sub tbaPrincipal_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbaPrincipal.ButtonClick
        Dim intIndiceBoton As Integer
        intIndiceBoton = tbaPrincipal.Buttons.IndexOf(e.Button)
        ' Only the button at index 2 does anything; a click on any other button falls through with
        ' no effect.
        Select Case intIndiceBoton
            Case 2
                Try
                    Grabar_parametros()
                    ' Grabar_parametros passes its errors up, so the log entry is written only
                    ' when it saved.
                    strTipo = "M"
                    strActividad = "Modificación: Parámetros"
                    Registra_seguridad()
                Catch ex As Exception
                    MessageBox.Show(ex.Message.ToString, "Status", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub
    Private Sub Leer_Parametros()
        ' These 25 blanks stay in place if no row is found or the read fails, so Carga_strVecPlu
        ' can still write into each slot.
        strVecPlu = Space(5 * intMax)
        Try
            bolExisteRegistro = False
            cnnBDVip.ConnectionString = modstrcnnBDVIP
            cnnBDVip.Open()
            strPrm = "SELECT * FROM VipPrm WHERE VipPrm_Clave = " & PreparaStr(strClave)
            cmdVip = New SqlCommand(strPrm, cnnBDVip)
            dapVip.SelectCommand = New SqlCommand(strPrm, cnnBDVip)
            darVip = cmdVip.ExecuteReader
            ' With no matching row, bolExisteRegistro stays False and the other fields keep their
            ' earlier values.
            If darVip.HasRows Then
                If darVip.Read Then
                    Try
                        strVecRep = darVip.GetString(1)
                        strVecPrm = darVip.GetString(2)
                        decIva = darVip.GetDecimal(3)
                        ' A blank PLU is stored as NULL, which reads as empty. The vector is padded
                        ' to its five slots, so each slot can be written again.
                        strPlu(0) = darVip(6).ToString
                        strVecPlu = darVip(7).ToString.PadRight(5 * intMax)
                        For intI = 1 To intMax
                            ' Slot i covers characters 5*(i-1)+1 to 5*i; for example, slot 3 is
                            ' characters 11 to 15.
                            strPlu(intI) = Mid(strVecPlu, 5 * (intI - 1) + 1, 5)
                        Next
                        ' GetDecimal throws on a NULL column; the inner Catch then shows the
                        ' error, the fields read before it stay set and bolExisteRegistro stays
                        ' False.
                        decPuntos(1) = darVip.GetDecimal(8)
                        decPuntos(2) = darVip.GetDecimal(9)
                        decPuntos(3) = darVip.GetDecimal(10)
                        decPuntos(4) = darVip.GetDecimal(11)
                        decPuntos(5) = darVip.GetDecimal(12)
                        bolExisteRegistro = True
                    Catch ex As Exception
                        MessageBox.Show(ex.Message.ToString, "Status", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, "Status", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            cmdVip.Dispose()
            dapVip.Dispose()
            If darVip IsNot Nothing Then
                darVip.Close()
            End If
            cnnBDVip.Close()
            cnnBDVip.Dispose()
        End Try
    End Sub

    Private Sub Exhibe_parametros()
        ctrlPlu(0).Text = strPlu(0)
        For intI = 1 To intMax
            ctrlPlu(intI).Text = strPlu(intI)
            ' The "###" format shows zero as an empty box; for example, 0 becomes "" and 150
            ' becomes "150".
            ctrlPuntos(intI).Text = Format(decPuntos(intI), "###")
        Next
        ' The first character of strVecPrm is the tax-included flag: "1" checks the box, and any
        ' other character or an empty vector clears it.
        If Mid(strVecPrm, 1, 1) = "1" Then
            chkIva.CheckState = CheckState.Checked
        Else
            chkIva.CheckState = CheckState.Unchecked
        End If
        ' Four decimals are always shown, so 16 displays as "16.0000".
        ctxtIva.Text = Format(decIva, "##0.0000")
    End Sub

    ''' <summary>
    ''' Executes the statement that the caller left in strDatos, using a fresh open of cnnBDVip, and
    ''' closes the connection whatever the outcome.
    ''' </summary>
    Private Sub Actualiza_datos()
        Try
            cnnBDVip.ConnectionString = modstrcnnBDVIP
            cnnBDVip.Open()
            cmdDatos = New SqlCommand(strDatos, cnnBDVip)
            cmdDatos.ExecuteNonQuery()
        Catch ex As Exception
            ' Grabar_parametros passes the error up to the button, which shows it.
            Throw
        Finally
            cmdDatos.Dispose()
            cnnBDVip.Close()
            cnnBDVip.Dispose()
        End Try
    End Sub

    Private Sub Grabar_parametros()
        ' This conversion runs before the Try, so a rate that is not numeric goes up to
        ' tbaPrincipal_ButtonClick, which shows it, and the save and the log entry are both skipped.
        decIva = ctxtIva.Text
        ' Both Carga calls rewrite the field vectors from the controls before the UPDATE text is
        ' built, so the statement carries what is on screen.
        Carga_strVecPrm()
        Carga_strVecPlu()
        Mid(strVecPrm, 1, 8) = strSup
        Try
            ' Each points box is converted with CDec. Carga_strVecPlu has already put "0" in any
            ' box whose value is zero or empty, so an empty box stores zero instead of failing.
            strPrm = "UPDATE VipPrm SET VipPrm_VecRep = " & PreparaStr(strVecRep) & _
                    " ,VipPrm_VecPrm = " & PreparaStr(strVecPrm) & _
                    " ,VipPrm_Iva = " & CDec(ctxtIva.Text) & _
                    " ,VipPrm_RWcargo = " & PreparaStr(ctrlPlu(0).Text) & _
                    " ,VipPrm_RWabono = '" & Replace(strVecPlu, "'", "''") & "'" & _
                    " ,VipPrm_RWpuntos1 = " & CDec(ctrlPuntos(1).Text) & _
                    " ,VipPrm_RWpuntos2 = " & CDec(ctrlPuntos(2).Text) & _
                    " ,VipPrm_RWpuntos3 = " & CDec(ctrlPuntos(3).Text) & _
                    " ,VipPrm_RWpuntos4 = " & CDec(ctrlPuntos(4).Text) & _
                    " ,VipPrm_RWpuntos5 = " & CDec(ctrlPuntos(5).Text) & _
                      " WHERE VipPrm_Clave = " & PreparaStr(strClave)
            dapVip.UpdateCommand = New SqlCommand(strPrm, cnnBDVip)
            strDatos = strPrm
            Actualiza_datos()
            ' Read the row back so the form shows the stored values, which are trimmed or NULL
            ' after PreparaStr. The PLU vector is stored untrimmed, so each code keeps its slot.
            Leer_Parametros()
            Exhibe_parametros()

            ' 07/JUL-2005
            modVecPrm = strVecPrm
            modVecRep = strVecRep
            modIva = ctxtIva.Text
            modIvaInc = Mid(strVecPrm, 1, 1)
            For intI = 1 To intMax
                modGRPlu(intI) = ctrlPlu(intI).Text
            Next
            Beep()

        Catch ex As Exception
            ' Shown by tbaPrincipal_ButtonClick, which then skips the log entry.
            Throw
        Finally
            dapVip.Dispose()
        End Try
    End Sub

    Private Sub Carga_strVecPlu()
        For intI = 1 To intMax
            ' An empty box becomes five blanks, so its slot in strVecPlu is blanked as well.
            If Len(ctrlPlu(intI).Text) = 0 Then
                ctrlPlu(intI).Text = "     "
            End If
            ' A shorter code is padded, so no character of the old code is left behind.
            Mid(strVecPlu, (5 * (intI - 1) + 1), 5) = ctrlPlu(intI).Text.PadRight(5)
            ' Val returns 0 for empty text, so an empty box is set to "0" before the UPDATE
            ' converts it with CDec.
            If Val(ctrlPuntos(intI).Text) = 0 Then
                ctrlPuntos(intI).Text = "0"
            End If
        Next
    End Sub
    ''' <summary>
    ''' Sets only the first character of strVecPrm from the check box and keeps the rest of the
    ''' vector as it was read.
    ''' </summary>
    Private Sub Carga_strVecPrm()
        If chkIva.CheckState = CheckState.Checked Then
            Mid(strVecPrm, 1, 1) = "1"
        Else
            Mid(strVecPrm, 1, 1) = "0"
        End If
    End Sub

    ''' <summary>
    ''' Returns NULL for an empty or all-blank value. Otherwise it doubles each single quote, trims
    ''' and wraps the value in quotes, so " O'B " becomes 'O''B'.
    ''' </summary>
    Private Function PreparaStr(ByVal strValor As String) As String
        If strValor.Trim = "" Then
            Return "NULL"
        Else
            strValor = Replace(strValor, "'", "''")
            Return ("'" & strValor.Trim & "'")
        End If
    End Function

    ''' <summary>
    ''' Fills the arrays by index from the designer boxes; ctrlPuntos gets only indices 1 to 5,
    ''' which matches the loops that read it.
    ''' </summary>
    Private Sub Carga_controles()
        ctrlPlu(0) = ctxtRewCargo
        ctrlPlu(1) = ctxtRewAbono1
        ctrlPlu(2) = ctxtRewAbono2
        ctrlPlu(3) = ctxtRewAbono3
        ctrlPlu(4) = ctxtRewAbono4
        ctrlPlu(5) = ctxtRewAbono5

        ctrlPuntos(1) = ctxtPuntos1
        ctrlPuntos(2) = ctxtPuntos2
        ctrlPuntos(3) = ctxtPuntos3
        ctrlPuntos(4) = ctxtPuntos4
        ctrlPuntos(5) = ctxtPuntos5
    End Sub

End Class
