' Text box that uppercases a keystroke while the box is empty and lowercases every later one.
Namespace Controls
Public Class TextBoxPrvniVelke
    Inherits TextBox

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        ' KeyPress handlers run here, before the case change, so they see the character as typed.
        MyBase.OnKeyPress(e)
        Prvni_Velke(Me, e)
    End Sub

    Private Shared Sub Prvni_Velke(sender As Object, e As KeyPressEventArgs)
        If Len(sender.Text) > 0 Then
            e.KeyChar = LCase(e.KeyChar)
        Else
            e.KeyChar = UCase(e.KeyChar)
        End If
    End Sub
End Class
End Namespace
