''' <summary>
''' Columna de texto de los grids que nunca abre la caja de edición, así un clic selecciona el
''' renglón.
''' </summary>
Public Class DataGridTextBoxColumnNoActiveCell
    Inherits System.Windows.Forms.DataGridTextBoxColumn

    Protected Overloads Overrides Sub Edit(ByVal source As System.Windows.Forms.CurrencyManager, ByVal rowNum As Integer, ByVal bounds As System.Drawing.Rectangle, ByVal [readOnly] As Boolean, ByVal displayText As String, ByVal cellIsVisible As Boolean)
    End Sub
End Class
