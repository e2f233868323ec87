''' <summary>
''' One test for each thing the game lets a player do, through Form1's default instance, Board, door
''' and player as the program joins them, and the real InputBox and MsgBox dialogs; then the rules
''' they rest on.
''' </summary>
Public Class GameTests
    ''' <summary>
    ''' Reads the default instance on every call, so inside Play it is the Form1 that the runner
    ''' thread opened. Boxes, Move and the tests rely on that and only work inside Play's steps.
    ''' </summary>
    Private Shared ReadOnly Property Form1 As Game.Form1
        Get
            Return Game.My.MyProject.Forms.Form1
        End Get
    End Property

    ''' <summary>
    ''' Runs the steps on a thread of their own, so that My.Forms gives them a new Form1, shown so
    ''' that Form1_Load sets the start; every form they opened is closed after.
    ''' </summary>
    Private Shared Sub Play(steps As Action)
        ' An assertion that fails on the runner thread is kept here instead of ending the process,
        ' and is rethrown on the test thread once the runner has finished.
        Dim failure As Exception = Nothing
        Dim runner As New Thread(
            Sub()
                Try
                    Form1.Show()
                    ' Dialogs the steps open run their modal loops on this same thread, which is
                    ' where Answer's timer ticks.
                    steps()
                Catch ex As Exception
                    failure = ex
                Finally
                    ' The open forms are copied to an array first, because each Dispose removes a
                    ' form from OpenForms, and changing a collection while enumerating it throws.
                    For Each opened In Application.OpenForms.Cast(Of Form)().ToArray()
                        opened.Dispose()
                    Next
                End Try
            End Sub) With {.IsBackground = True}
        ' Windows Forms and its modal dialogs need a single-threaded apartment, and it must be set
        ' before Start.
        runner.SetApartmentState(ApartmentState.STA)
        runner.Start()
        ' A dialog that no reply closes would block the runner for good. The one-minute limit
        ' fails the test instead, and IsBackground keeps that stuck thread from holding the test
        ' process open.
        Assert.True(runner.Join(60000), "the steps did not end within a minute")
        ' Capture and Throw rethrow the runner's exception with its original stack trace, so a
        ' failing assertion is reported where it happened.
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' Answers each dialog from a timer that ticks inside its modal loop. reply gets the dialog's
    ''' title and question (an input box's label, empty in a message box) and gives the text to type
    ''' (Nothing presses Cancel), or the button to press in a message box (OK if it has none of that
    ''' name). The titles are kept in the order the dialogs came.
    ''' </summary>
    Private Shared Function Answer(reply As Func(Of String, String, String)) As List(Of String)
        ' The timer fills this list on the UI thread while the steps run, and the caller reads it
        ' after the dialogs have been answered.
        Dim titles As New List(Of String)
        ' A Windows Forms timer raises Tick through the message loop of the thread that made it.
        ' The modal loop of InputBox or MsgBox pumps that loop, so the timer fires while the game
        ' waits for an answer.
        Dim ticker As New System.Windows.Forms.Timer With {.Interval = 20}
        AddHandler ticker.Tick,
            Sub()
                ' A dialog whose button was already clicked has a DialogResult set, though it may
                ' still be open at the next tick. The filter keeps it from being answered twice.
                For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f.DialogResult = DialogResult.None).ToArray()
                    titles.Add(dialog.Text)
                    ' The question is all of the dialog's label texts joined together; Solve and
                    ' Wrong look in it for the "what is" question.
                    Dim said = reply(dialog.Text, String.Concat(dialog.Controls.OfType(Of Label)().Select(Function(l) l.Text)))
                    Dim box = dialog.Controls.OfType(Of TextBox)().FirstOrDefault()
                    If box IsNot Nothing Then
                        box.Text = said
                        ' In an input box the reply has already been typed, so here it becomes the
                        ' button to press: Nothing presses Cancel, and any text, even empty,
                        ' presses OK.
                        said = If(said Is Nothing, "Cancel", "OK")
                    End If
                    Dim buttons = dialog.Controls.OfType(Of Button)()
                    ' In a message box the reply is the button's own text, such as "Yes" to the
                    ' play-again question. A reply that names no button presses OK.
                    If Not buttons.Any(Function(b) b.Text = said) Then said = "OK"
                    ' First throws when no button has that text, OK included.
                    buttons.First(Function(b) b.Text = said).PerformClick()
                Next
            End Sub
        ticker.Start()
        Return titles
    End Function

    ''' <summary>The right answer to the game's question, "what is a + b ?" or "what is a x b \ c?"; OK to a message.</summary>
    Private Shared Function Solve(title As String, question As String) As String
        ' Groups 1 and 3 are the operands and group 2 the operator. The optional group 4 is the
        ' divisor in the golden-door form, which is written with a backslash.
        Dim sum = Regex.Match(question, "what is (\d+) ([-+x]) (\d+)(?: \\ (\d+))?")
        ' A message box has no question text, so it gets OK.
        If Not sum.Success Then Return "OK"
        Dim a = CInt(sum.Groups(1).Value), b = CInt(sum.Groups(3).Value)
        ' Anything other than + or - is taken as x. For example, "what is 9 - 4 ?" gives 5.
        Dim result = If(sum.Groups(2).Value = "+", a + b, If(sum.Groups(2).Value = "-", a - b, a * b))
        ' \= is integer division, so the answer is truncated: "what is 7 x 5 \ 2?" gives 35 \ 2 =
        ' 17.
        If sum.Groups(4).Success Then result \= CInt(sum.Groups(4).Value)
        Return CStr(result)
    End Function

    ''' <summary>An empty answer to every question, OK to every message.</summary>
    Private Shared Function Wrong(title As String, question As String) As String
        ' An empty string, unlike Nothing, still presses OK in Answer, so the game receives an
        ' empty answer rather than a cancel.
        Return If(question = "", "OK", "")
    End Function

    Private Shared Function Hidden(owner As Object, name As String) As Object
        ' GetField finds only private fields declared on the object's own runtime type. If the
        ' name is not found, GetField returns Nothing and the GetValue call throws
        ' NullReferenceException.
        Return owner.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner)
    End Function

    ''' <summary>A token where a move left it: at x, y on a row whose internal level is 0, 2 or 3.</summary>
    Private Shared Function Placed(x As Integer, y As Integer, Optional level As Short = 0) As player
        ' The token is built at the given place, and its level is written into the private field
        ' afterwards. Move then acts as if earlier moves had brought the token to that row.
        Dim token As New player(x, y, 20, Color.White)
        GetType(player).GetField("level", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(token, level)
        Return token
    End Function

    Private Shared Sub Move(token As player, distance As Short)
        ' Each call moves with a fresh Board the size of the 560 by 420 playing area and draws on
        ' Pic1 through CreateGraphics. Any question, level message or play-again dialog it raises
        ' is answered by the timer, so the tests start Answer first.
        token.move(Form1.Pic1.CreateGraphics, distance, New Board(0, 0, 560, 420))
    End Sub

    Private Shared Function Boxes() As String()
        ' The order is rolled, level, lives, treasure and question counter; at the start they read
        ' 0, 1, 4, 0 and 1.
        Return {Form1.Txtrolled.Text, Form1.txtlevel.Text, Form1.Txtlives.Text, Form1.Txttreasure.Text, Form1.Txtquestion1.Text}
    End Function

    Private Shared Function Place(token As Object) As Integer()
        Return {CInt(Hidden(token, "x")), CInt(Hidden(token, "y"))}
    End Function

    <Fact>
    Public Sub Start_OpensTheWindowWithRollReadyAndTheStartingCounts()
        Play(Sub()
                 Assert.Equal({"0", "1", "4", "0", "1"}, Boxes())
                 ' The picture box is four pixels wider and taller than the 560 by 420 board that
                 ' the other tests draw.
                 Assert.Equal(New Size(564, 424), Form1.Pic1.Size)
                 Assert.False(Form1.Txtquestion1.Visible)
                 Assert.Same(Form1.BtnRoll, Form1.ActiveControl)
             End Sub)
    End Sub

    <Fact>
    Public Sub Board_DrawsWallsDoorsAndToken_AndOpensADoorWithTheCounter()
        Play(Sub()
                 Form1.Btnbaord.PerformClick()
                 ' What CreateGraphics drew on screen cannot be read back. So the same Board and
                 ' the form's own token are drawn again into a bitmap whose pixels can be checked.
                 Dim picture As New Bitmap(560, 420)
                 Dim aboard As New Board(0, 0, 560, 420)
                 aboard.Draw(Graphics.FromImage(picture))
                 CType(Hidden(Form1, "aplayer"), player).Draw(Graphics.FromImage(picture))
                 Dim colour = Function(x As Integer, y As Integer) Color.FromArgb(picture.GetPixel(x, y).ToArgb)
                 ' Colours are compared through FromArgb(ToArgb), because a named Color is unequal
                 ' to the plain ARGB colour a pixel returns even when the values match. The red
                 ' door is at 140,400 and the white token at 10,406.
                 Assert.Equal({Color.Black, Color.White, Color.Red, Color.LimeGreen, Color.Gold, Color.White}.Select(Function(c) Color.FromArgb(c.ToArgb)),
                              {colour(70, 70), colour(140, 70), colour(140, 400), colour(520, 280), colour(557, 120), colour(10, 406)})
                 ' With the counter at 2, the door at 140,400 turns green while the one at 280,400
                 ' stays red, so Board.Draw reads the counter from Form1.
                 Form1.Txtquestion1.Text = 2
                 aboard.Draw(Graphics.FromImage(picture))
                 Assert.Equal({Color.FromArgb(Color.Green.ToArgb), Color.FromArgb(Color.Red.ToArgb)}, {colour(140, 400), colour(280, 400)})
             End Sub)
    End Sub

    <Fact>
    Public Sub Roll_MovesTwentyPixelsAPip_UntilTheFirstPlankAsks()
        Play(Sub()
                 Dim titles = Answer(AddressOf Solve)
                 Form1.BtnRoll.PerformClick()
                 Dim rolled = CInt(Form1.Txtrolled.Text)
                 Assert.InRange(rolled, 1, 6)
                 ' A roll of r puts the token at x = 10 + 20r on the bottom row, y 406; a 4 gives
                 ' 90.
                 Assert.Equal({10 + 20 * rolled, 406}, Place(Hidden(Form1, "aplayer")))
                 Assert.Equal("1", Form1.txtlevel.Text)
                 ' Rolling stops once the first question has been answered right and the counter
                 ' has risen to 2. Twenty rolls of at least 20 pixels each take the token from x
                 ' 10 past the door at 140.
                 For roll = 1 To 20
                     If Form1.Txtquestion1.Text = "1" Then Form1.BtnRoll.PerformClick()
                 Next
                 Assert.Equal("Question 1", titles.First)
                 Assert.Equal({"2", "10"}, {Form1.Txtquestion1.Text, Form1.Txttreasure.Text})
             End Sub)
    End Sub

    <Fact>
    Public Sub PlankQuestion_RightOpensTheDoor_EmptyCostsALifeAndSendsTheTokenBack()
        Play(Sub()
                 Dim wrongly = False
                 Answer(Function(title, question) If(wrongly, Wrong(title, question), Solve(title, question)))
                 Dim token = Placed(120, 406)
                 ' Moving 20 from x 120 reaches the first door. The right answer adds 10 gold and
                 ' raises the counter, and the token stops at 134.
                 Move(token, 20)
                 Assert.Equal({"4", "10", "2"}, {Form1.Txtlives.Text, Form1.Txttreasure.Text, Form1.Txtquestion1.Text})
                 Assert.Equal({134, 406}, Place(token))
                 wrongly = True
                 ' This 141-pixel move would end at 275. The empty answer costs a life and 20
                 ' gold, taking it from 10 to -10, leaves the counter at 2 and puts the token at
                 ' 155.
                 Move(token, 141)
                 Assert.Equal({"3", "-10", "2"}, {Form1.Txtlives.Text, Form1.Txttreasure.Text, Form1.Txtquestion1.Text})
                 Assert.Equal({155, 406}, Place(token))
             End Sub)
    End Sub

    <Fact>
    Public Sub Questions_SubtractOnLevelTwoAndMultiplyOnLevelThree_ForMoreGold()
        Play(Sub()
                 Dim asked As New List(Of String)
                 Answer(Function(title, question)
                            If question <> "" Then asked.Add(question)
                            Return Solve(title, question)
                        End Function)
                 ' A counter of 4 on row two brings a subtraction question; a right answer is
                 ' worth 20 gold, from 0 to 20.
                 Form1.Txtquestion1.Text = 4
                 Move(Placed(300, 266, 2), 20)
                 Dim difference = Regex.Match(asked.Last, "^what is (\d+) - (\d+) \?$")
                 Assert.True(difference.Success, asked.Last)
                 ' The first operand is never below the second, so the answer is never negative.
                 Assert.True(CInt(difference.Groups(1).Value) >= CInt(difference.Groups(2).Value), asked.Last)
                 Assert.Equal({"5", "20"}, {Form1.Txtquestion1.Text, Form1.Txttreasure.Text})
                 ' A counter of 7 on row three brings a multiplication worth 30 gold, taking it
                 ' from 20 to 50.
                 Form1.Txtquestion1.Text = 7
                 Move(Placed(120, 126, 3), 20)
                 Assert.Matches("^what is \d+ x \d+ \?$", asked.Last)
                 Assert.Equal({"8", "50"}, {Form1.Txtquestion1.Text, Form1.Txttreasure.Text})
             End Sub)
    End Sub

    <Fact>
    Public Sub WrongAnswers_CostMoreGoldHigherUp_AndSendTheTokenBackBeforeTheDoor()
        Play(Sub()
                 Answer(AddressOf Wrong)
                 Form1.Txtquestion1.Text = 4
                 Dim token = Placed(300, 266, 2)
                 ' A wrong answer on level two costs a life and 40 gold, and the token goes back
                 ' to 534,266.
                 Move(token, 20)
                 Assert.Equal({"3", "-40"}, {Form1.Txtlives.Text, Form1.Txttreasure.Text})
                 Assert.Equal({534, 266}, Place(token))
                 Form1.Txtquestion1.Text = 7
                 token = Placed(120, 126, 3)
                 ' A wrong answer on level three costs 60 gold, from -40 to -100, and the token
                 ' goes back to 14,126.
                 Move(token, 20)
                 Assert.Equal({"2", "-100"}, {Form1.Txtlives.Text, Form1.Txttreasure.Text})
                 Assert.Equal({14, 126}, Place(token))
                 Form1.Txtquestion1.Text = 10
                 token = Placed(530, 126, 3)
                 ' A wrong answer at the golden door costs 50 gold, leaves one life and the
                 ' counter unchanged, and puts the token at 430,126.
                 Move(token, 20)
                 Assert.Equal({"1", "-150", "10"}, {Form1.Txtlives.Text, Form1.Txttreasure.Text, Form1.Txtquestion1.Text})
                 Assert.Equal({430, 126}, Place(token))
             End Sub)
    End Sub

    <Fact>
    Public Sub RowEnds_ClimbToLevelTwoMovingLeft_ThenToLevelThree()
        Play(Sub()
                 Dim titles = Answer(AddressOf Solve)
                 Form1.Txtquestion1.Text = 4
                 ' Counters of 4 and then 7 are past each row's doors, so only the level messages
                 ' open dialogs.
                 Dim token = Placed(540, 406)
                 ' From 540, a 20 move passes the right end of the bottom row; Level 2 is
                 ' announced and the token goes up to 525,266.
                 Move(token, 20)
                 Assert.Equal({"Level 2 Reached!"}, titles)
                 Assert.Equal("2", Form1.txtlevel.Text)
                 Assert.Equal({525, 266}, Place(token))
                 Form1.Txtquestion1.Text = 7
                 ' Row two runs right to left, so 120 takes x from 525 to 405.
                 Move(token, 120)
                 Assert.Equal({405, 266}, Place(token))
                 ' 405 less 360 is 45; the last 40 passes the left end, and the token climbs to
                 ' 35,126 on row three.
                 For Each distance In {120, 120, 120, 40}
                     Move(token, distance)
                 Next
                 Assert.Equal({"Level 2 Reached!", "Level 3 Reached!"}, titles)
                 Assert.Equal("3", Form1.txtlevel.Text)
                 Assert.Equal({35, 126}, Place(token))
             End Sub)
    End Sub

    <Fact>
    Public Sub GoldenDoor_RightWinsAHundredGold_AndPlayAgainStartsOver()
        Play(Sub()
                 Dim asked As New List(Of String)
                 Dim scored As String = Nothing
                 Dim titles = Answer(Function(title, question)
                                         If question <> "" Then asked.Add(question)
                                         If title <> "Would you like to play again?" Then Return Solve(title, question)
                                         ' The treasure is read while the play-again question
                                         ' shows, before Yes resets the boxes.
                                         scored = Form1.Txttreasure.Text
                                         Return "Yes"
                                     End Function)
                 Form1.Txtquestion1.Text = 10
                 ' With 180 gold before the golden door, a right answer makes 280.
                 Form1.Txttreasure.Text = 180
                 Dim token = Placed(530, 126, 3)
                 Move(token, 20)
                 Assert.Matches("^what is \d+ x \d+ \\ \d+\?$", asked.Single)
                 Assert.Equal("280", scored)
                 Assert.Equal({"0", "1", "4", "0", "1"}, Boxes())
                 ' Yes resets the very token that was moved: it is back at 10,406, and the next 20
                 ' moves it right, so its level was reset too.
                 Assert.Equal({10, 406}, Place(token))
                 Move(token, 20)
                 Assert.Equal({30, 406}, Place(token))
             End Sub)
    End Sub

    <Fact>
    Public Sub Help_ShowsTheInstructions()
        Play(Sub()
                 Form1.Btnhelp.PerformClick()
                 Assert.True(Game.My.MyProject.Forms.instructions.Visible)
                 Assert.Equal("Instructions", Game.My.MyProject.Forms.instructions.Text)
             End Sub)
    End Sub

    Private Shared Function Xdo(arguments As String) As String
        ' Standard output is read to the end before WaitForExit, so a full pipe cannot stall
        ' xdotool; Trim drops the trailing newline.
        Using tool = Process.Start(New ProcessStartInfo("xdotool", arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
            Dim said = tool.StandardOutput.ReadToEnd()
            tool.WaitForExit()
            Return said.Trim()
        End Using
    End Function

    ''' <summary>The top window on the display: the game's own, or the dialog it shows.</summary>
    Private Shared Function TopWindow() As String
        ' xdotool prints one window id per line, and the last one is taken as the top window.
        ' Nothing comes back when no visible named window is found.
        Return Xdo("search --onlyvisible --maxdepth 1 --name .").Split({ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries).LastOrDefault()
    End Function

    ''' <summary>Runs Game.exe as its users do, on this display, once its window is up.</summary>
    Private Shared Sub RunGame(playing As Action(Of Process))
        ' Game.exe is started under mono from the tests' output folder; the quotes keep a path
        ' with spaces as one argument.
        Dim game = Process.Start(New ProcessStartInfo("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Game.exe") & """") With {.UseShellExecute = False})
        Try
            ' This polls up to 100 times, 300 ms apart (30 s in all), for a visible window named
            ' exactly Board Game. Play starts after the wait even if no such window appeared.
            For wait = 1 To 100
                If Xdo("search --onlyvisible --maxdepth 1 --name ""^Board Game$""") <> "" Then Exit For
                Thread.Sleep(300)
            Next
            playing(game)
            Assert.True(game.WaitForExit(20000), "Game.exe did not end")
        Finally
            ' A game still running is killed, so a failed test leaves no process behind.
            If Not game.HasExited Then game.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub Escape_EndsTheProgram()
        RunGame(Sub(game)
                    For press = 1 To 10
                        ' Escape goes to whichever window is on top, so an open dialog gets it
                        ' first. It is sent up to ten times, with up to a second's wait after
                        ' each, until the game exits.
                        Xdo("windowfocus " & TopWindow() & " key Escape")
                        If game.WaitForExit(1000) Then Exit For
                    Next
                End Sub)
    End Sub

    <Fact>
    Public Sub LosingTheLastLife_SaysGameOverAndEndsTheProgram()
        Dim seen As New HashSet(Of String)
        RunGame(Sub(game)
                    ' The game has two minutes to run out of lives.
                    Dim deadline = Now.AddMinutes(2)
                    While Not game.HasExited AndAlso Now < deadline
                        Dim top = TopWindow()
                        Dim title = Xdo("getwindowname " & top)
                        ' Every title that was on top at some poll is kept once.
                        seen.Add(title)
                        ' Under Mono no control takes keys after a dialog closes: a click on the
                        ' rolled box gives them back, and Enter there rolls (the AcceptButton).
                        If title = "Board Game" Then Xdo("mousemove --window " & top & " 680 190 click 1")
                        ' Return accepts the top dialog, so an input box is answered with its text
                        ' left empty. This repeats until the Game Over message shows and the
                        ' program exits.
                        Xdo("windowfocus " & top & " key Return")
                        Thread.Sleep(300)
                    End While
                End Sub)
        ' Game Over must have been the top window's title at one of the polls.
        Assert.Contains("Game Over", seen)
    End Sub
End Class
