''' <summary>
''' Represents one rectangular door on the board and paints it in one of four colours. The
''' constructor fixes position, size and the colours. Each drawing method outlines the rectangle
''' with a one-pixel black pen and fills it with its own colour: Draw red, Draw2 green, Goldendoor
''' gold and Trapdoor lime green.
''' </summary>
Public Class door
    Private x As Integer
    Private y As Integer
    Private width As Integer
    Private height As Integer
    Private colour As Color
    Private colour2 As Color
    Private Colour3 As Color
    ''' <summary>
    ''' Public, unlike the other colours, so callers can change the fill Draw2 uses after
    ''' construction.
    ''' </summary>
    Public colour4 As Color
    Private doors As New Collection
    Public Sub New(ByVal xval As Integer, ByVal yval As Integer, ByVal w As Integer, ByVal h As Integer)
        x = xval
        y = yval
        height = h
        width = w
        colour = Color.Red
        colour2 = Color.Gold
        Colour3 = Color.LimeGreen
        colour4 = Color.Green
    End Sub
    Public Sub Draw(ByVal g As Graphics)
        Dim myPen As New Pen(Color.Black, 1.0)
        Dim myBrush As New SolidBrush(colour)
        Dim rec As New Rectangle(x, y, width, height)
        g.DrawRectangle(myPen, rec)
        g.FillRectangle(myBrush, rec)
        ' Pen and brush are created per call and disposed before returning, so nothing is held
        ' between draws.
        myPen.Dispose()
        myBrush.Dispose()
    End Sub
    Public Sub Draw2(ByVal g As Graphics)
        Dim myPen As New Pen(Color.Black, 1.0)
        Dim myBrush As New SolidBrush(colour4)
        Dim rec As New Rectangle(x, y, width, height)
        g.DrawRectangle(myPen, rec)
        g.FillRectangle(myBrush, rec)
        myPen.Dispose()
        myBrush.Dispose()
    End Sub
    Public Sub Goldendoor(ByVal g As Graphics)
        Dim myPen As New Pen(Color.Black, 1.0)
        Dim myBrush As New SolidBrush(colour2)
        Dim rec As New Rectangle(x, y, width, height)
        g.DrawRectangle(myPen, rec)
        g.FillRectangle(myBrush, rec)
        myPen.Dispose()
        myBrush.Dispose()
    End Sub
    Public Sub Trapdoor(ByVal g As Graphics)
        Dim myPen As New Pen(Color.Black, 1.0)
        Dim myBrush As New SolidBrush(Colour3)
        Dim rec As New Rectangle(x, y, width, height)
        g.DrawRectangle(myPen, rec)
        g.FillRectangle(myBrush, rec)
        myPen.Dispose()
        myBrush.Dispose()
    End Sub
End Class
