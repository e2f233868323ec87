''' <summary>
''' Draws the game board onto a Graphics surface: a black rectangle at the constructor's position
''' and size, white walls splitting it into rooms, then the doors. Each door's colour depends on the
''' number typed into Form1.Txtquestion1. Doors still shown red, plus the trapdoors and the golden
''' door, are appended to the public doors collection for other code to read.
''' </summary>
Public Class Board
    Private x As Integer
    Private y As Integer
    Private width As Integer
    Private height As Integer
    Private colour As Color
    ''' <summary>
    ''' Filled only by Draw and never cleared here, so each call to Draw appends the same door
    ''' positions again.
    ''' </summary>
    Public doors As New Collection
    Dim aplayer As New player(10, 406, 20, Color.White)
    Public Sub New(ByVal xval As Integer, ByVal yval As Integer, ByVal w As Integer, ByVal h As Integer)

        x = xval
        y = yval
        height = h
        width = w
        colour = Color.Black
    End Sub

    Public Sub Draw(ByVal g As Graphics)
        Dim myPen As New Pen(Color.Black, 1.0)
        Dim myBrush As New SolidBrush(colour)
        Dim rec As New Rectangle(x, y, width, height)

        ' Draws a rectangle over the form
        g.DrawRectangle(myPen, rec)
        ' Fills a rectangle with the solid brush of black
        g.FillRectangle(myBrush, rec)
        myPen.Dispose()
        myBrush.Dispose()

        'Draws the lines on the board
        Dim wall As New Pen(Color.White, 3)
        ' Fixed coordinates, independent of the constructor's size: walls at y 140 and 280 and at
        ' x 140, 280 and 420 split the board into four columns and three rows of rooms.
        g.DrawLine(wall, 0, 140, 560, 140)
        g.DrawLine(wall, 0, 280, 560, 280)
        g.DrawLine(wall, 140, 0, 140, 420)
        g.DrawLine(wall, 280, 0, 280, 420)
        g.DrawLine(wall, 420, 0, 420, 420)
        g.DrawLine(wall, 140, 0, 140, 420)
        wall.Dispose()

        'Draws the doors
        Dim door0 As New door(135, 380, 10, 40)
        ' The text is converted to a number for the comparison, so a non-numeric value raises an
        ' error. For example, with the text 4, door0, door1 and door2 are drawn green and skipped,
        ' while door4 onward are drawn red and added to doors.
        If Form1.Txtquestion1.Text >= 2 Then
            door0.Draw2(g)
        Else : door0.Draw(g)
            doors.Add(door0)
        End If
        Dim door1 As New door(275, 380, 10, 40)
        If Form1.Txtquestion1.Text >= 3 Then
            door1.Draw2(g)
        Else : door1.Draw(g)
            doors.Add(door1)
        End If
        Dim door2 As New door(415, 380, 10, 40)
        If Form1.Txtquestion1.Text >= 4 Then
            door2.Draw2(g)
        Else : door2.Draw(g)
            doors.Add(door2)
        End If
        ' Trapdoors ignore the text value and are always drawn and added.
        Dim door3 As New door(500, 275, 40, 10)
        door3.Trapdoor(g)
        doors.Add(door3)
        Dim door4 As New door(415, 240, 10, 40)
        If Form1.Txtquestion1.Text >= 5 Then
            door4.Draw2(g)
        Else : door4.Draw(g)
            doors.Add(door4)
        End If
        Dim door5 As New door(275, 240, 10, 40)
        If Form1.Txtquestion1.Text >= 6 Then
            door5.Draw2(g)
        Else : door5.Draw(g)
            doors.Add(door5)
        End If
        Dim door6 As New door(135, 240, 10, 40)
        If Form1.Txtquestion1.Text >= 7 Then
            door6.Draw2(g)
        Else : door6.Draw(g)
            doors.Add(door6)
        End If
        Dim door7 As New door(20, 135, 40, 10)
        door7.Trapdoor(g)
        doors.Add(door7)
        Dim door8 As New door(135, 100, 10, 40)
        If Form1.Txtquestion1.Text >= 8 Then
            door8.Draw2(g)
        Else : door8.Draw(g)
            doors.Add(door8)
        End If
        Dim door9 As New door(275, 100, 10, 40)
        If Form1.Txtquestion1.Text >= 9 Then
            door9.Draw2(g)
        Else : door9.Draw(g)
            doors.Add(door9)
        End If
        Dim door10 As New door(415, 100, 10, 40)
        ' Uses equality rather than >=, so only exactly 10 turns this door green; 11 leaves it
        ' red.
        If Form1.Txtquestion1.Text = 10 Then
            door10.Draw2(g)
        Else : door10.Draw(g)
            doors.Add(door10)
        End If
        Dim finaldoor As New door(555, 100, 10, 40)
        finaldoor.Goldendoor(g)
        doors.Add(finaldoor)
    End Sub

    Private Sub Drawline(ByVal G As Graphics)
        Dim MYPEN As New Pen(Color.Black, 3)
        G.DrawLine(MYPEN, x, y, width, height)
    End Sub

    ''' <summary>
    ''' Always black, since only the constructor sets colour.
    ''' </summary>
    Public ReadOnly Property getcolor As Color
        Get
            Return colour
        End Get
    End Property
End Class
