''' <summary>
''' Drives the main game window, Form1, through its buttons and timers, then checks the shared game
''' counters and settings it leaves in module-level variables. Each test first prepares a new
''' storage folder with NewStorage, in some tests given pairs of a number and a text, and then opens
''' the game with OpenGame. StartFast shortens the move timer so the button moves quickly.
''' PlayToTheEnd processes events until both timers have stopped. Windows that open during an action
''' are handled, one after another, by the actions passed to Answering after it.
''' </summary>
Public Class PlayTests

    ''' <summary>Starts a game whose button moves every few milliseconds.</summary>
    Private Shared Sub StartFast(ByVal main As Form1)
        main.btnStart.PerformClick()
        ' The fast values are set after the Start click, so they replace anything Start assigns.
        ' The 0.05 seconds matches the 50 millisecond interval set next.
        dblSeconds = 0.05
        main.tmrMove.Interval = 50
    End Sub

    ''' <summary>Plays a fast game until it has ended by itself; the answer is for its end message.</summary>
    Private Shared Sub PlayToTheEnd(ByVal main As Form1, ByVal endMessage As Action(Of Form))
        Answering(Sub()
                      StartFast(main)
                      ' The game counts as over only when the move timer and the elapsed timer are
                      ' both off. The end window that opens while waiting is handed to endMessage.
                      RunUntil(Function() Not main.tmrMove.Enabled AndAlso Not main.tmrElapsed.Enabled)
                  End Sub, endMessage)
    End Sub

    <Fact>
    Public Sub StartShowsTheBackgroundAndMovesTheButtonInsideIt()
        NewStorage()
        Using main As Form1 = OpenGame()
            StartFast(main)
            Assert.NotNull(main.pb1.Image)
            ' The button only appears after a move tick. Its first position is kept so the next
            ' wait can prove it has moved again.
            RunUntil(Function() main.RoundButton1.Visible)
            Dim first As Point = main.RoundButton1.Location
            RunUntil(Function() main.RoundButton1.Location <> first)
            Assert.Equal(New Size(180, 180), main.RoundButton1.Size)
            ' With the button 180 pixels wide, a Left from 0 to the width minus 180 keeps the
            ' whole button inside pb1.
            Assert.InRange(main.RoundButton1.Left, 0, main.pb1.Width - 180)
            Assert.InRange(main.RoundButton1.Top, 0, main.pb1.Height - 180)
            Assert.Contains(main.RoundButton1.BackColor, clrBackColor.Take(6))
        End Using
    End Sub

    <Fact>
    Public Sub VideoBackgroundIsHandedToMci()
        Dim folder As String = NewStorage()
        ' Deleting the only picture and adding an .avi leaves a video as the background. An empty
        ' file is enough, since only pb1's image and size mode are checked.
        File.Delete(Path.Combine(folder, "Background", "Background1.jpg"))
        File.WriteAllText(Path.Combine(folder, "Background", "Movie.avi"), "")
        Using main As Form1 = OpenGame()
            main.btnStart.PerformClick()
            Assert.Null(main.pb1.Image)
            Assert.Equal(PictureBoxSizeMode.Zoom, main.pb1.SizeMode)
        End Using
    End Sub

    <Fact>
    Public Sub SequenceMovesOnFromAPictureSlot()
        NewStorage(0, "2", 17, "S", 18, "True", 24, "RedButton.jpg")
        Using main As Form1 = OpenGame()
            Dim shown As New List(Of String)
            ' Records the button's Tag at every move tick, so the order of shown slots can be
            ' compared.
            AddHandler main.tmrMove.Tick, Sub() shown.Add(CStr(main.RoundButton1.Tag))
            StartFast(main)
            RunUntil(Function() shown.Count >= 4)
            ' The first two ticks show the picture slot and an empty slot in either order. The
            ' next two repeat the same pair, so the sequence cycles every two moves.
            Assert.Contains("RedButton.jpg", shown.Take(2))
            Assert.Contains("", shown.Take(2))
            Assert.Equal(shown.Take(2), shown.Skip(2).Take(2))
            Assert.NotNull(main.RoundButton1.Image)
        End Using
    End Sub

    <Fact>
    Public Sub ClickingTheKeyCountsAndAsksAQuestionAndAMissIsCounted()
        NewStorage()
        Using main As Form1 = OpenGame()
            main.btnStart.PerformClick()
            ' The key hit opens a question window, which is bypassed. That still counts one
            ' successful click and one question asked.
            Answering(Sub() HitKey(main), Press("Bypass"))
            Assert.Equal(1, intSuccessfulButtonClicks)
            Assert.Equal(1, intQuestionsAsked)
            main.RoundButton1.Visible = True
            ' An entry next to intOneColorToUse in clrBackColor differs from that colour, so
            ' clicking the button is a miss. Together with the background click it takes
            ' intNumberOfClicks to 2 without adding a success.
            main.RoundButton1.BackColor = clrBackColor(intOneColorToUse + 1)
            main.RoundButton1.PerformClick()
            ClickOn(main.pb1)
            Assert.Equal(2, intNumberOfClicks)
            Assert.Equal(1, intSuccessfulButtonClicks)
        End Using
    End Sub

    <Fact>
    Public Sub GameWithoutQuestionsEndsAfterTheKeyAppearsIterationsTimes()
        ' Field 31 gets the same number, 2, that intCountIterations is expected to reach when the
        ' game stops itself.
        NewStorage(0, "1", 11, " False", 13, "", 14, "False", 31, "2")
        Using main As Form1 = OpenGame()
            PlayToTheEnd(main, Sub(f)
                                   ' The end window is modal and must be closed here, or
                                   ' PlayToTheEnd would not return.
                                   Assert.Equal("Game has finished.", DirectCast(f, frmEndGame).txtMessage.Text)
                                   f.Close()
                               End Sub)
            Assert.Equal(2, intCountIterations)
        End Using
    End Sub

    <Fact>
    Public Sub SequenceWithAPictureKeyEndsAfterThePictureAppearsIterationsTimes()
        NewStorage(0, "2", 8, "2", 11, " False", 13, "", 14, "False", 17, "S", 19, "True", 25, "BlueButton.jpg", 31, "2")
        Using main As Form1 = OpenGame()
            PlayToTheEnd(main, Sub(f) f.Close())
            Assert.Equal(2, intCountIterations)
        End Using
    End Sub

    <Fact>
    Public Sub OutsideOneColourModeEveryMoveCounts()
        ' Field 7 is False and the look-for window is skipped, so every move counts toward the 3
        ' given in field 31.
        NewStorage(7, "False", 11, " False", 13, "", 14, "False", 31, "3")
        Using main As Form1 = OpenGame(lookFor:=False)
            PlayToTheEnd(main, Sub(f) f.Close())
            Assert.Equal(3, intCountIterations)
        End Using
    End Sub

    <Fact>
    Public Sub PauseHoldsTheGameAndResumeGoesOn()
        NewStorage()
        Using main As Form1 = OpenGame()
            main.btnStart.PerformClick()
            ' Suspend turns both timers off, and Resume turns both back on.
            main.btnSuspend.PerformClick()
            Assert.False(main.tmrMove.Enabled)
            Assert.False(main.tmrElapsed.Enabled)
            main.btnresume.PerformClick()
            Assert.True(main.tmrMove.Enabled)
            Assert.True(main.tmrElapsed.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub StopShowsTheResultsLogsThemUnderTheTypedNameAndEndsWithAMessage()
        Dim folder As String = NewStorage()
        Using main As Form1 = OpenGame()
            main.btnStart.PerformClick()
            ' This one background click is the "1" expected later in txtClicksMissingButtons.
            ClickOn(main.pb1)
            Dim ended As Form = Nothing
            ' Three windows follow the Stop click in order: the current results, the name prompt,
            ' and the end window. The end window is kept so its message can be checked after
            ' Answering returns.
            Answering(Sub() main.btnStop.PerformClick(),
                      Sub(f)
                          Assert.Equal("1", DirectCast(f, frmCurrentResults).txtClicksMissingButtons.Text)
                          Press("Ok")(f)
                      End Sub,
                      Typing("Sam~Lee"),
                      Sub(f) ended = f)
            Assert.Equal("Results have been recorded or cancelled.", DirectCast(ended, frmEndGame).txtMessage.Text)
            ' Waits until the end window has closed or hidden itself before the timer is checked.
            RunUntil(Function() ended.IsDisposed OrElse Not ended.Visible)
            Assert.False(main.tmrMove.Enabled)
        End Using
        ' The results file holds one line of tilde-separated fields. The typed "Sam~Lee" is stored
        ' as "Sam Lee", so the name adds no separator and the line still splits into 13 fields.
        Dim fields() As String = File.ReadAllLines(Path.Combine(folder, "SAG3_Results.txt"))(0).Split("~"c)
        Assert.Equal(13, fields.Length)
        Assert.Equal("Sam Lee", fields(0))
        ' Fields 1 to 3 are not compared. Fields 4 to 12 are compared as one run of nine values.
        Assert.Equal({"Animals", "3", "30", "0", "1", "0", "0", "0", ""}, fields.Skip(4))
    End Sub

    <Fact>
    Public Sub ShowResultsShowsTheCurrentGame()
        NewStorage()
        Using main As Form1 = OpenGame()
            main.btnStart.PerformClick()
            ClickOn(main.pb1)
            ClickOn(main.pb1)
            Answering(Sub() main.btnShowResults.PerformClick(),
                      Sub(f)
                          Dim results As frmCurrentResults = DirectCast(f, frmCurrentResults)
                          Assert.Equal("2", results.txtClicksMissingButtons.Text)
                          Assert.Equal("Animals", results.txtQuestionGroup.Text)
                          results.btnOK.PerformClick()
                      End Sub)
            ' Opening the results window leaves the move timer stopped after it closes.
            Assert.False(main.tmrMove.Enabled)
        End Using
    End Sub
End Class
