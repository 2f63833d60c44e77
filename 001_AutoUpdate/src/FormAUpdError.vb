''' <summary>
''' Shows an error dialog whose caption, two message lines, instruction line and colour scheme all
''' come from the constructor. The Load handler then centres the controls, and both the Cancel
''' button and the cross picture close the dialog. Hovering over the cross tints it, and leaving it
''' restores the panel colour.
''' </summary>
Public Class FormAUpdError

    Public Sub New(ByVal inLblCaption As String, ByVal inHlaska1 As String, ByVal inHlaska2 As String, ByVal inpokyn As String, _
     ByVal inFormBackColor As System.Drawing.Color, ByVal inButtonBackColor As System.Drawing.Color, _
     ByVal inLblCaptionForeColor As System.Drawing.Color, ByVal inLblHlaskaForeColor As System.Drawing.Color, _
     ByVal inLblPokynForeColor As System.Drawing.Color)

        InitializeComponent()

        ' The panel and both pictures share the form colour, so the cross's MouseLeave handler can
        ' restore its colour from Panel1.BackColor.
        CmdCancel.BackColor = inButtonBackColor
        Panel1.BackColor = inFormBackColor
        PicCross.BackColor = inFormBackColor
        PicStop.BackColor = inFormBackColor

        LblCaption.Text = inLblCaption
        LblCaption.ForeColor = inLblCaptionForeColor
        LblCaption.BackColor = inFormBackColor

        LblHlaska1.Text = inHlaska1
        LblHlaska1.BackColor = inFormBackColor
        LblHlaska1.ForeColor = inLblHlaskaForeColor

        LblHlaska2.Text = inHlaska2
        LblHlaska2.BackColor = inFormBackColor
        LblHlaska2.ForeColor = inLblHlaskaForeColor

        LblPokyn.Text = inpokyn
        LblPokyn.BackColor = inFormBackColor
        LblPokyn.ForeColor = inLblPokynForeColor

    End Sub

    Private Sub PicCross_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicCross.MouseDown
        ' Resets the cursor before closing, in case the caller left a wait cursor set.
        Me.Cursor = Cursors.Default
        Me.Close()
    End Sub

    Private Sub CmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        Me.Cursor = Cursors.Default
        Me.Close()
    End Sub

    Private Sub FormAUpdErrorNew_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim mLocX As Integer
        Dim mLocY As Integer

        ' "/" yields a Double, and assigning it to an Integer rounds half to even. For example, a
        ' client width of 401 and a button width of 100 give 150.5, which becomes 150. The button
        ' sits 18 px above the bottom edge.
        mLocX = (Me.ClientSize.Width - Me.CmdCancel.Size.Width) / 2
        mLocY = Me.ClientSize.Height - Me.CmdCancel.Size.Height - 18

        CmdCancel.Location = New Point(mLocX, mLocY)

        ' Keeps the cross 5 px in from the top-right corner of the client area.
        mLocX = Me.ClientSize.Width - Me.PicCross.Size.Width - 5
        mLocY = 5
        PicCross.Location = New Point(mLocX, mLocY)

        ' Each label keeps its current size and is only centred horizontally, at fixed heights of
        ' 60, 75 and 104 px.
        LblHlaska1.SetBounds(CInt((Me.ClientSize.Width - LblHlaska1.Width) / 2), 60, _
          LblHlaska1.Width, LblHlaska1.Height)

        LblHlaska2.SetBounds(CInt((Me.ClientSize.Width - LblHlaska2.Width) / 2), 75, _
          LblHlaska2.Width, LblHlaska2.Height)

        LblPokyn.SetBounds(CInt((Me.ClientSize.Width - LblPokyn.Width) / 2), 104, _
          LblPokyn.Width, LblPokyn.Height)

    End Sub

    Private Sub PicCross_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicCross.MouseMove

    End Sub

    Private Sub PicCross_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicCross.MouseHover

        ' The hover tint stays until MouseLeave resets it.
        PicCross.BackColor = System.Drawing.Color.LightPink
    End Sub

    Private Sub PicCross_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicCross.MouseLeave
        PicCross.BackColor = Panel1.BackColor
    End Sub

End Class
