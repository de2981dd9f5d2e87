' Stand-in for the myTextBox control library, which is not to be had: a TextBox whose
' PermitChars limits the characters that can be typed into it.
Public Class myTextBox
    Inherits TextBox

    ''' <summary>The characters that may be typed; any other typed character is refused.</summary>
    Public Property PermitChars As Char()

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        ' Control keys such as Backspace always pass.
        If PermitChars IsNot Nothing AndAlso Not Char.IsControl(e.KeyChar) AndAlso Array.IndexOf(PermitChars, e.KeyChar) < 0 Then
            e.Handled = True
        End If
        MyBase.OnKeyPress(e)
    End Sub
End Class
