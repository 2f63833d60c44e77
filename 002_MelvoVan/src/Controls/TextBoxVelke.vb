' Text box that uppercases each typed character after KeyPress handlers have run, so those
' handlers see the original character.
Namespace Controls
Public Class TextBoxVelke
    Inherits TextBox

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        MyBase.OnKeyPress(e)
        Jen_Velke(Me, e)
    End Sub

    Private Shared Sub Jen_Velke(sender As Object, e As KeyPressEventArgs)
        e.KeyChar = UCase(e.KeyChar)
    End Sub
End Class
End Namespace
