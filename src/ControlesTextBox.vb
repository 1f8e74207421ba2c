' Las cajas de captura de los formularios: cada una es un TextBox que filtra lo que se teclea.
Namespace Global.ControlTextBoxString
    ''' <summary>Convierte a mayúsculas lo que se teclea.</summary>
    Public Class clase_TextBoxString
        Inherits System.Windows.Forms.TextBox

        Public Sub New()
            CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        End Sub
    End Class
End Namespace

Namespace Global.ControlTextBoxStringNup
    ''' <summary>Conserva mayúsculas y minúsculas tal como se teclean.</summary>
    Public Class clase_TextBoxStringNup
        Inherits System.Windows.Forms.TextBox
    End Class
End Namespace

Namespace Global.ControlTextBoxEntero
    ''' <summary>Acepta sólo dígitos.</summary>
    Public Class clase_TextBoxEntero
        Inherits System.Windows.Forms.TextBox

        Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
            e.Handled = Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar))
            MyBase.OnKeyPress(e)
        End Sub
    End Class
End Namespace

Namespace Global.ControlTextBoxDecimal
    ''' <summary>Acepta dígitos y un solo punto decimal.</summary>
    Public Class clase_TextBoxDecimal
        Inherits System.Windows.Forms.TextBox

        Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
            e.Handled = Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or (e.KeyChar = "."c And InStr(Text, ".") = 0))
            MyBase.OnKeyPress(e)
        End Sub
    End Class
End Namespace
