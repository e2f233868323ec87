<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class instructions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Lblinstructions = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Lblinstructions
        '
        Me.Lblinstructions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lblinstructions.Name = "Lblinstructions"
        Me.Lblinstructions.Padding = New System.Windows.Forms.Padding(10)
        Me.Lblinstructions.Text = "Press Board to draw the board, then Roll (or Enter) to roll the die: a roll of 1 to 6 moves your token 20 pixels a pip along its row." & vbCrLf & vbCrLf & _
            "Land on a red door and you must answer its question. Level 1, the bottom row, asks a + b for 10 gold. Level 2, the middle row, where you move left, asks a - b for 20 gold. Level 3, the top row, asks a x b for 30 gold. A right answer turns the door green and lets you on." & vbCrLf & vbCrLf & _
            "A wrong or empty answer, or Cancel, costs a life and 20, 40 or 60 gold, shows the right answer and sends you back." & vbCrLf & vbCrLf & _
            "Reach the end of a row and the lime trapdoor takes you up a level." & vbCrLf & vbCrLf & _
            "At the end of level 3 the golden door asks a x b \ c, remainder dropped. Right wins 100 gold and the game, and you may play again. Wrong costs a life and 50 gold and sends you back." & vbCrLf & vbCrLf & _
            "You have 4 lives: lose them all and the game is over." & vbCrLf & vbCrLf & _
            "Press End (or Escape) to quit."
        '
        'instructions
        '
        Me.ClientSize = New System.Drawing.Size(420, 360)
        Me.Controls.Add(Me.Lblinstructions)
        Me.Name = "instructions"
        Me.Text = "Instructions"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Lblinstructions As System.Windows.Forms.Label

End Class
