''' <summary>
''' Runs a dice-board game form: loading starts a sound, seeds the random generator and fills the
''' counters, and each roll redraws the board, moves the player by the roll and draws the player
''' again on the picture box. Drawing goes through a short-lived Graphics from the picture box, so
''' nothing is kept across repaints.
''' </summary>
Public Class Form1
    Dim aboard As New Board(0, 0, 560, 420)
    Dim aplayer As New player(10, 406, 20, Color.White)
    Dim music As New Microsoft.VisualBasic.Devices.Audio
    Private Sub Btnbaord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnbaord.Click
        Dim agraphicsobject As Graphics
        agraphicsobject = Pic1.CreateGraphics
        aboard.Draw(agraphicsobject)
        aplayer.Draw(agraphicsobject)
        agraphicsobject.Dispose()
    End Sub

    Private Sub Btnrestart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Pic1.Image = Nothing
    End Sub

    Private Sub BtnRoll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRoll.Click
        Dim agraphicsobject As Graphics
        agraphicsobject = Pic1.CreateGraphics
        aboard.Draw(agraphicsobject)
        ' Rnd returns a value in [0,1), so Int(Rnd()*6)+1 is always 1 to 6; for example, Rnd 0.5
        ' gives 4.
        Dim arandom As Byte = CByte(Int(Rnd() * 6) + 1)
        Txtrolled.Text = arandom
        ' The roll is scaled by 20, so a 4 moves the player 80 units.
        aplayer.move(agraphicsobject, arandom * 20, aboard)
        ' The board was redrawn first, so the player is painted on top of it.
        aplayer.Draw(agraphicsobject)
        agraphicsobject.Dispose()
        If txtlevel.Text = 0 Then
            txtlevel.Text = 1
        End If
    End Sub

    Private Sub Btnhelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnhelp.Click
        instructions.Visible = True
    End Sub

    Private Sub Btnend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnend.Click
        End
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        music.Play(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Pirates1.wav"))
        ' Seeds Rnd from the system timer so each run rolls a different sequence.
        Randomize()
        Txtrolled.Text = 0
        Txtquestion1.Text = 1
        Txtlives.Text = 4
        txtlevel.Text = 1
        Txttreasure.Text = 0
    End Sub
End Class
