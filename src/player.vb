Public Class player
    ''' <summary>
    ''' This field is 0 by default and stays 0 on the first row. It becomes 2 on the second row and
    ''' 3 on the third. The value 1 is never stored here; only the level box displays 1.
    ''' </summary>
    Private level As Short
    Private x, y, d As Integer
    Private direction As Single
    Private penColour As Color
    Private colour As Color
    Private zoneid As Integer
    Public Sub New(ByVal xval As Integer, ByVal yval As Integer, ByVal diameter As Integer, ByVal c As Color)
        x = xval
        y = yval
        d = diameter
        colour = c
        zoneid = 1
    End Sub

    Public Sub Draw(ByVal g As Graphics)
        Dim p As New Pen(Color.White, 1)
        Dim b As New SolidBrush(colour)
        Dim R As Rectangle
        Dim dd As Single
        ' The x and y fields are the centre, so the rectangle starts half a diameter up and left.
        ' For example, d = 20 at x = 100 gives a left edge of 90.
        dd = d / 2
        R = New Rectangle(CInt(x - dd), CInt(y - dd), d, d)
        g.DrawEllipse(p, R)
        g.FillEllipse(b, R)
        p.Dispose()
        b.Dispose()
    End Sub
    ''' <summary>
    ''' Redraws the board and moves the token by the rolled distance. It then handles the golden
    ''' door, any row change, and at most one plank question. Each message and input box blocks
    ''' until the player answers.
    ''' </summary>
    Public Sub move(g As Graphics, distance As Short, aboard As Board)
        Dim lev As Short
        Dim Goldendisplay As String
        ' Reseeds Rnd from the system timer on every move.
        Randomize()
        aboard.Draw(g)
        'Moves player picturebox on the plane
        'on level 2 you move backwards going back to the start
        If level = 2 Then
            x -= distance
        Else
            x += distance
        End If
        'moves then draws the player
        Draw(g)
        ' This shows the raw field, so 0 appears on the first row until a plank block writes 1.
        Form1.txtlevel.Text = CStr(level)
        'Golden door section, asks the final question and awards gold or takes lives
        'Wrong answers get you sent to back of plank (were backwards you go at the moment)

        If level = 3 And x >= 550 Then
            x = 550
            aboard.Draw(g)
            Draw(g)
            ' CInt rounds rather than truncates, so 10 * Rnd() in [0, 10) becomes 0 to 10 and each
            ' value is 1 to 11. The same rounding gives 1 to 101 wherever 100 * Rnd() is used.
            Dim value1 As Integer = CInt(10 * Rnd()) + 1
            Dim value2 As Integer = CInt(10 * Rnd()) + 1
            Dim value3 As Integer = CInt(10 * Rnd()) + 1
            ' Multiplication binds tighter than integer division, so this is (value1 * value2) \
            ' value3 with the remainder dropped. For example, 7, 5 and 3 give 35 \ 3 = 11, and the
            ' player must type 11.
            Dim sum As Integer = value1 * value2 \ value3
            Dim strInput As String = InputBox("what is " & value1 & " x " & value2 & " \ " & value3 & "?", "Golden door Question")
            Dim tempInput As Integer
            ' Cancel or an empty box returns an empty string, which counts as wrong, as does any
            ' text that isn't a whole number.
            If String.IsNullOrEmpty(strInput) OrElse Not Integer.TryParse(strInput, tempInput) OrElse tempInput <> sum Then

                ' Lives and gold live in text boxes and rely on implicit conversion between text
                ' and numbers. No floor is applied, so gold can go below zero.
                Form1.Txtlives.Text -= 1
                Form1.Txttreasure.Text -= 50
                MsgBox("Correct answer is: " & sum & ", Your going back!", vbOKOnly, "Golden Question")
                ' This test runs only after the decrement, so from the 4 lives set on replay the
                ' fourth wrong answer ends the game.
                If Form1.Txtlives.Text = 0 Then
                    MsgBox("No lives left: You Scored" & Form1.Txttreasure.Text & " Gold!", vbOKOnly, "Game Over")
                    MsgBox("Cick ok the end game", vbOKOnly, "Game Over")
                    End
                End If

                MsgBox("You Lost of life, you have " & Form1.Txtlives.Text & " left", vbOKOnly, "Golden Question")
                ' From 550 this puts the token at 430, so it has to travel at least 120 again
                ' before the golden door is asked a second time.
                x = x - 120
                aboard.Draw(g)
                Draw(g)
            Else
                Form1.Txttreasure.Text += 100
                MsgBox("You got it right!", vbOKOnly, "Golden Question")
                MsgBox("You Scored " & Form1.Txttreasure.Text & " Gold!", vbOKOnly, "Golden Question")
                Goldendisplay = MsgBox("Play Again?", vbQuestion + vbYesNo, "Would you like to play again?")
                If Goldendisplay = vbNo Then
                    End
                ElseIf Goldendisplay = vbYes Then
                    x = 10 'reset x and y position of plypic box
                    y = 406
                    lev = 1 'reset your level answers
                    ' Zero is the first row's internal level. The level box is set to 1 separately
                    ' below.
                    level = 0
                    Form1.txtlevel.Text = 1
                    Form1.Txtlives.Text = 4
                    ' Reset to 1 so the read-back into lev starts the questions over on the next
                    ' move.
                    Form1.Txtquestion1.Text = 1
                    Form1.Txttreasure.Text = 0
                    Form1.Txtrolled.Text = 0
                    aboard.Draw(g)
                End If
            End If

        End If
        'This code allows the player to get onto level 2 the while starting level 3 while level three is in question number
        If x >= 550 And level = 0 Then

            ' Moves the token up one row (y - 140) to the right-hand end, where level 2 travels
            ' left.
            x = 525
            y = y - 140
            x = 525


            level = 2 'increament the level number allowing access to other questions
            Form1.txtlevel.Text = CStr(level)
            MsgBox("You've reached level 2 you know have to asnwer - Questions, playing for 20 gold.", vbExclamation + vbOKOnly, "Level 2 Reached!")
            aboard.Draw(g)
            Draw(g)
        ElseIf x < 10 And level = 2 Then
            x = 1  'same again but when location is at level 2
            y = y - 140
            x = 35
            level = 3
            Form1.txtlevel.Text = CStr(level)
            MsgBox("You've reached level 3 you know have to asnwer x Questions, playing for 30 gold", vbExclamation + vbOKOnly, "Level 3 Reached!")
            aboard.Draw(g)
            Draw(g)
        End If

        'once you get past level 2 sends you on a plank and have to answer another question to get on the other plank
        'question box is used instead of labels, this help hide the numbers counting down.
        lev = Form1.Txtquestion1.Text
        'sets the starting position of the player in questions 1
        'questions 1 plank of question
        Form1.txtlevel.Text = Form1.txtlevel.Text
        ' Each plank block snaps x to a spot outside the next block's range (134, 275, 415, 420,
        ' 280, 139, 134, 275, 415). Because of that, a right answer never triggers the next
        ' question within the same move.
        If lev = 1 And level = 0 And x >= 134 And x < 275 Then
            'sets the starting position of the player background changes if you go back or you get a question wrong depending on if you go back
            Form1.txtlevel.Text = 1
            x = 134
            aboard.Draw(g)
            Draw(g)

            'geratres two random numbers and addes them up to make an answer, random numbers any higher would struggle while randomly generating numbers as the text box is use to count down and can only hold a certain number of digits
            Dim value1 As Integer = CInt(100 * Rnd()) + 1
            Dim value2 As Integer = CInt(100 * Rnd()) + 1
            Dim sum As Integer = value1 + value2

            'checks the answer given is correct or not, if it is continues the game else it sends the user wraning sending them back to the start the user gets lives taken away each time they get a question wrong.
            Dim strInput As String = InputBox("what is " & value1 & " + " & value2 & " ?", "Question 1")
            Dim tempInput As Integer
            If String.IsNullOrEmpty(strInput) OrElse Not Integer.TryParse(strInput, tempInput) OrElse tempInput <> sum Then

                Form1.Txtlives.Text -= 1
                ' A wrong answer here costs 20 gold while a right one earns 10. Level 2 doubles
                ' both, level 3 triples them, and the golden door costs 50 or pays 100.
                Form1.Txttreasure.Text -= 20
                MsgBox("Correct answer is: " & sum & ", Your going back!", vbOKOnly, "Question1 1")
                If Form1.Txtlives.Text = 0 Then
                    MsgBox("No lives left: You Scored" & Form1.Txttreasure.Text & " Gold!", vbOKOnly, "Game Over")
                    MsgBox("Cick ok the end game", vbOKOnly, "Game Over")
                    End
                End If

                MsgBox("You Lost of life, you have " & Form1.Txtlives.Text & " left", vbOKOnly, "Question1 1")
                ' Sends the token back before the first plank (below 134), so it must land on the
                ' plank again to retry.
                x = 14
                aboard.Draw(g)
                Draw(g)
            Else
                aboard.Draw(g)
                MsgBox("You got it right! + 10 gold", vbOKOnly, "Question1 1")
                lev = 2
                Form1.Txtquestion1.Text = 2
                Form1.Txttreasure.Text += 10
            End If
        End If
        'questions 2 plank of question
        If lev = 2 And level = 0 And x >= 275 And x < 415 Then
            'sets the starting position of the player when it gets to question 2 if it goes back, answers question wrong and it sends them back. is also doesn't move the person to the next question until they get it right.
            Form1.txtlevel.Text = 1
            x = 275
            aboard.Draw(g)
            Draw(g)

            'geratres two random numbers and addes them up to make an answer, random numbers any higher would struggle while randomly generating numbers as the text box is use to count down and can only hold a certain number of digits
            Dim value3 As Integer = CInt(100 * Rnd()) + 1
            Dim value4 As Integer = CInt(100 * Rnd()) + 1
            Dim sum2 As Integer = value3 + value4


            'checks the answer given is correct or not, if it is continues the game else it sends the user wraning sending them back to the start the user gets lives taken away each time they get a question wrong.
            Dim strInput As String = InputBox("what is " & value3 & " + " & value4 & " ?", "Question 2")
            Dim tempInput As Integer
            If String.IsNullOrEmpty(strInput) OrElse Not Integer.TryParse(strInput, tempInput) OrElse tempInput <> sum2 Then

                Form1.Txtlives.Text -= 1
                Form1.Txttreasure.Text -= 20
                MsgBox("Correct answer is: " & sum2 & ", Your going back!", vbOKOnly, "Question1 2")
                If Form1.Txtlives.Text = 0 Then
                    MsgBox("No lives left: You Scored" & Form1.Txttreasure.Text & " Gold!", vbOKOnly, "Game Over")
                    MsgBox("Cick ok the end game", vbOKOnly, "Game Over")
                    End
                End If
                MsgBox("You Lost of life, you have " & Form1.Txtlives.Text & " left", vbOKOnly, "Question1 2")
                ' This spot is inside the first plank's range, but lev is already 2, so no
                ' question is asked there. The token must reach 275 again.
                x = 155
                aboard.Draw(g)
                Draw(g)
            Else
                MsgBox("You got it right! + 10 gold", vbOKOnly, "Question1 2")
                lev = 3
                Form1.Txtquestion1.Text = 3
                Form1.Txttreasure.Text += 10
                aboard.Draw(g)
            End If
        End If

        'questions 3 plank of question
        If lev = 3 And level = 0 And x >= 415 And y - 140 And x > 415 Then
            'sets the starting position of the player when it gets to question 3 if it goes back, answers question wrong and it sends them back. is also doesn't move the person to the next question until they get it right.
            Form1.txtlevel.Text = 1
            x = 415
            aboard.Draw(g)
            Draw(g)


            'geratres two random numbers and addes them up to make an answer, random numbers any higher would struggle while randomly generating numbers as the text box is use to count down and can only hold a certain number of digits
            Dim value5 As Integer = CInt(100 * Rnd()) + 1
            Dim value6 As Integer = CInt(100 * Rnd()) + 1
            Dim sum3 As Integer = value5 + value6


            'checks the answer given is correct or not, if it is continues the game else it sends the user wraning sending them back to the start the user gets lives taken away each time they get a question wrong.
            Dim strInput As String = InputBox("what is " & value5 & " + " & value6 & " ?", "question1 3")
            Dim tempInput As Integer
            If String.IsNullOrEmpty(strInput) OrElse Not Integer.TryParse(strInput, tempInput) OrElse tempInput <> sum3 Then

                Form1.Txtlives.Text -= 1
                Form1.Txttreasure.Text -= 20
                MsgBox("Correct answer is: " & sum3 & ", Your going back!", vbOKOnly, "Question1 3")
                If Form1.Txtlives.Text = 0 Then
                    MsgBox("No lives left: You Scored" & Form1.Txttreasure.Text & " Gold!", vbOKOnly, "Game Over")
                    MsgBox("Cick ok the end game", vbOKOnly, "Game Over")
                    End
                End If
                MsgBox("You Lost of life, you have " & Form1.Txtlives.Text & " left", vbOKOnly, "Question1 3")
                ' Below 415, so the token has to come back onto the third plank to retry.
                x = 295
                aboard.Draw(g)
                Draw(g)
            Else
                MsgBox("You got it right! + 10 gold", vbOKOnly, "Question1 3")
                lev = 4
                Form1.Txtquestion1.Text = 4
                Form1.Txttreasure.Text += 10
                aboard.Draw(g)
            End If
        End If
        'questions 4 plank of question take 2 and gives them to player they have to minus the two numbers, the lowest number always has to be deducted from the highest
        If lev = 4 And x <= 415 And level = 2 And x > 275 Then
            x = 420
            aboard.Draw(g)
            Draw(g)

            Dim random1 As Integer = CInt(100 * Rnd()) + 1
            Dim random2 As Integer = CInt(100 * Rnd()) + 1
            Dim temp As Integer

            'randomness of the numbers and can not calculate to a minus number
            If random1 < random2 Then
                temp = random1
                random1 = random2
                random2 = temp
            End If
            Dim sum4 As Integer = random1 - random2

            'checks the answer given is correct or not, if it is continues the game else it sends the user wraning sending them back to the start the user gets lives taken away each time they get a question wrong.
            Dim strInput As String = InputBox("what is " & random1 & " - " & random2 & " ?", "Question 4")
            Dim tempInput As Integer
            If String.IsNullOrEmpty(strInput) OrElse Not Integer.TryParse(strInput, tempInput) OrElse tempInput <> sum4 Then

                Form1.Txtlives.Text -= 1
                Form1.Txttreasure.Text -= 40
                MsgBox("Correct answer is: " & sum4 & ", Your going back!", vbOKOnly, "Question1 4")
                If Form1.Txtlives.Text = 0 Then
                    MsgBox("No lives left: You Scored" & Form1.Txttreasure.Text & " Gold!", vbOKOnly, "Game Over")
                    MsgBox("Cick ok the end game", vbOKOnly, "Game Over")
                    End
                End If

                MsgBox("You Lost of life, you have " & Form1.Txtlives.Text & " left", vbOKOnly, "Question1 4")
                ' Right of the plank and below 550, so nothing else triggers. The token has to
                ' move left past 415 again.
                x = 534

                aboard.Draw(g)
                Draw(g)

            Else
                MsgBox("You got it right!+ 20 gold", vbOKOnly, "Question1 4")
                lev = 5
                Form1.Txtquestion1.Text = 5
                Form1.Txttreasure.Text += 20
                aboard.Draw(g)
            End If
        End If

        'questions 5 plank of question
        If lev = 5 And x <= 275 And level = 2 And x > 134 Then
            x = 280
            aboard.Draw(g)
            Draw(g)

            Dim random3 As Integer = CInt(100 * Rnd()) + 1
            Dim random4 As Integer = CInt(100 * Rnd()) + 1
            Dim temp2 As Integer

            'randomness of the numbers and can not calculate to a minus number
            If random3 < random4 Then
                temp2 = random3
                random3 = random4
                random4 = temp2
            End If
            Dim sum5 As Integer = random3 - random4

            'checks the answer given is correct or not, if it is continues the game else it sends the user wraning sending them back to the start the user gets lives taken away each time they get a question wrong.
            Dim strInput As String = InputBox("what is " & random3 & " - " & random4 & " ?", "Question 5")
            Dim tempInput As Integer
            If String.IsNullOrEmpty(strInput) OrElse Not Integer.TryParse(strInput, tempInput) OrElse tempInput <> sum5 Then

                Form1.Txtlives.Text -= 1
                Form1.Txttreasure.Text -= 40
                MsgBox("Correct answer is: " & sum5 & ", Your going back!", vbOKOnly, "Question1 5")
                If Form1.Txtlives.Text = 0 Then
                    MsgBox("No lives left: You Scored" & Form1.Txttreasure.Text & " Gold!", vbOKOnly, "Game Over")
                    MsgBox("Cick ok the end game", vbOKOnly, "Game Over")
                    End
                End If

                MsgBox("You Lost of life, you have " & Form1.Txtlives.Text & " left", vbOKOnly, "Question1 5")
                ' Between the planks at 275 and 415. With lev at 5, question 4 is not asked, and
                ' the token must drop to 275 or below.
                x = 395
                aboard.Draw(g)
                Draw(g)

            Else
                MsgBox("You got it right! + 20 gold", vbOKOnly, "Question1 5")
                lev = 6
                Form1.Txtquestion1.Text = 6
                Form1.Txttreasure.Text += 20
                aboard.Draw(g)

            End If
        End If

        'questions 6 plank of question
        If lev = 6 And x <= 134 And level = 2 And x > 1 Then

            x = 139
            aboard.Draw(g)
            Draw(g)

            Dim random5 As Integer = CInt(100 * Rnd()) + 1
            Dim random6 As Integer = CInt(100 * Rnd()) + 1
            Dim temp3 As Integer

            'randomness of the numbers and can not calculate to a minus number
            If random5 < random6 Then
                temp3 = random5
                random5 = random6
                random6 = temp3
            End If
            Dim sum6 As Integer = random5 - random6

            'checks the answer given is correct or not, if it is continues the game else it sends the user wraning sending them back to the start the user gets lives taken away each time they get a question wrong.
            Dim strInput As String = InputBox("what is " & random5 & " - " & random6 & " ?", "Question1 6")
            Dim tempInput As Integer
            If String.IsNullOrEmpty(strInput) OrElse Not Integer.TryParse(strInput, tempInput) OrElse tempInput <> sum6 Then

                Form1.Txtlives.Text -= 1
                Form1.Txttreasure.Text -= 40
                MsgBox("Correct answer is: " & sum6 & ", Your going back!", vbOKOnly, "Question1 6")
                If Form1.Txtlives.Text = 0 Then
                    MsgBox("No lives left: You Scored" & Form1.Txttreasure.Text & " Gold!", vbOKOnly, "Game Over")
                    MsgBox("Cick ok the end game", vbOKOnly, "Game Over")
                    End
                End If
                MsgBox("You Lost of life, you have " & Form1.Txtlives.Text & " left", vbOKOnly, "Question1 6")
                ' Above 134, so the token must move left onto the last level 2 plank again.
                x = 254
                aboard.Draw(g)
                Draw(g)
            Else
                MsgBox("You got it right! + 20 gold", vbOKOnly, "Question1 6")
                lev = 7
                Form1.Txtquestion1.Text = 7
                Form1.Txttreasure.Text += 20
                aboard.Draw(g)
            End If
        End If



        'questions 7 plank of question
        If lev = 7 And x >= 134 And level = 3 And x < 275 Then
            x = 134
            aboard.Draw(g)
            Draw(g)

            Dim value7 As Integer = CInt(10 * Rnd()) + 1
            Dim value8 As Integer = CInt(10 * Rnd()) + 1
            Dim sum7 As Integer = value7 * value8

            'checks the answer given is correct or not, if it is continues the game else it sends the user wraning sending them back to the start the user gets lives taken away each time they get a question wrong.
            Dim strInput As String = InputBox("what is " & value7 & " x " & value8 & " ?", "Question 7")
            Dim tempInput As Integer
            If String.IsNullOrEmpty(strInput) OrElse Not Integer.TryParse(strInput, tempInput) OrElse tempInput <> sum7 Then

                Form1.Txtlives.Text -= 1
                Form1.Txttreasure.Text -= 60
                MsgBox("Correct answer is: " & sum7 & ", Your going back!", vbOKOnly, "Question1 7")
                If Form1.Txtlives.Text = 0 Then
                    MsgBox("No lives left: You Scored" & Form1.Txttreasure.Text & " Gold!", vbOKOnly, "Game Over")
                    MsgBox("Cick ok the end game", vbOKOnly, "Game Over")
                    End
                End If

                MsgBox("You Lost of life, you have " & Form1.Txtlives.Text & " left", vbOKOnly, "Question 7")
                ' Back before the first plank, left of where level 3 starts.
                x = 14
                aboard.Draw(g)
                Draw(g)

            Else
                MsgBox("You got it right! + 30 gold", vbOKOnly, "Question 7")
                lev = 8
                Form1.Txtquestion1.Text = 8
                Form1.Txttreasure.Text += 30
                aboard.Draw(g)
            End If
        End If

        'questions 8 plank of question
        If lev = 8 And x >= 275 And level = 3 And x < 415 Then

            x = 275
            aboard.Draw(g)
            Draw(g)
            Dim value9 As Integer = CInt(10 * Rnd()) + 1
            Dim value10 As Integer = CInt(10 * Rnd()) + 1
            Dim sum8 As Integer = value9 * value10

            'checks the answer given is correct or not, if it is continues the game else it sends the user wraning sending them back to the start the user gets lives taken away each time they get a question wrong.
            Dim strInput As String = InputBox("what is " & value9 & " x " & value10 & " ?", "Question1 8")
            Dim tempInput As Integer
            If String.IsNullOrEmpty(strInput) OrElse Not Integer.TryParse(strInput, tempInput) OrElse tempInput <> sum8 Then

                Form1.Txtlives.Text -= 1
                Form1.Txttreasure.Text -= 60
                MsgBox("Correct answer is: " & sum8 & ", Your going back!", vbOKOnly, "Question1 8")
                If Form1.Txtlives.Text = 0 Then
                    MsgBox("No lives left: You Scored" & Form1.Txttreasure.Text & " Gold!", vbOKOnly, "Game Over")
                    MsgBox("Cick ok the end game", vbOKOnly, "Game Over")
                    End
                End If
                MsgBox("You Lost of life, you have " & Form1.Txtlives.Text & " left", vbOKOnly, "Question1 8")
                x = 155
                aboard.Draw(g)
                Draw(g)
            Else
                MsgBox("You got it right! + 30 gold", vbOKOnly, "Question 8")
                lev = 9
                Form1.Txtquestion1.Text = 9
                Form1.Txttreasure.Text += 30
                aboard.Draw(g)
            End If
        End If


        'questions 9 plank of question
        If lev = 9 And x >= 415 And level = 3 And x < 540 Then
            x = 415
            aboard.Draw(g)
            Draw(g)

            Dim value11 As Integer = CInt(10 * Rnd()) + 1
            Dim value12 As Integer = CInt(10 * Rnd()) + 1
            Dim sum9 As Integer = value11 * value12

            'checks the answer given is correct or not, if it is continues the game else it sends the user wraning sending them back to the start the user gets lives taken away each time they get a question wrong.
            Dim strInput As String = InputBox("what is " & value11 & " x " & value12 & " ?", "Question1 9")
            Dim tempInput As Integer
            If String.IsNullOrEmpty(strInput) OrElse Not Integer.TryParse(strInput, tempInput) OrElse tempInput <> sum9 Then

                Form1.Txtlives.Text -= 1
                Form1.Txttreasure.Text -= 60
                MsgBox("Correct answer is: " & sum9 & ", Your going back!", vbOKOnly, "Question1 9")
                If Form1.Txtlives.Text = 0 Then
                    MsgBox("No lives left: You Scored" & Form1.Txttreasure.Text & " Gold!", vbOKOnly, "Game Over")
                    MsgBox("Cick ok the end game", vbOKOnly, "Game Over")
                    End
                End If
                MsgBox("You Lost of life, you have " & Form1.Txtlives.Text & " left", vbOKOnly, "Question1 9")
                x = 295
                aboard.Draw(g)
                Draw(g)
            Else
                MsgBox("You got it right! + 30 Gold", vbOKOnly, "Question1 9")
                aboard.Draw(g)
                lev = 10
                Form1.Txtquestion1.Text = 10
                Form1.Txttreasure.Text += 30
                aboard.Draw(g)

            End If
        End If

    End Sub
End Class
