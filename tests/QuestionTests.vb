''' <summary>
''' Checks how questions are asked, scored, skipped and looked up, through the question window and
''' through the module's lookup functions directly. OpenGroup fills storage with a question group,
''' puts the shared intNextQuestion back to 0 and starts a game. Ask sets intNextQuestion and opens
''' frmAskQuestions modally for the given action to drive. The tests show an answered question's
''' Group set to "ZZZZZ" and a bypassed one keeping its group with Bypassed set. The lookup
''' functions return 9999 when nothing is found. The question file from NewStorage holds three
''' questions in group 1 followed by two in group 2.
''' </summary>
Public Class QuestionTests

    ''' <summary>A game on a question group, asked in order from its first question.</summary>
    Private Shared Function OpenGroup(ByVal group As String) As Form1
        ' Field 13 gets the group, and field 16 gets "S", the letter the tests give
        ' strQuestionSequence for asking in order.
        NewStorage(13, group, 16, "S")
        Dim main As Form1 = OpenGame()
        ' intNextQuestion is shared across tests, so it is reset after opening and before Start.
        intNextQuestion = 0
        main.btnStart.PerformClick()
        Return main
    End Function

    ''' <summary>Asks question number index of the loaded group, answering as told.</summary>
    Private Shared Sub Ask(ByVal index As Integer, ByVal answer As Action(Of frmAskQuestions))
        ' The question window picks up which question to show from this shared index, so it must
        ' be set before the window opens.
        intNextQuestion = index
        Answering(Sub() Call New frmAskQuestions().ShowDialog(), Sub(f) answer(DirectCast(f, frmAskQuestions)))
    End Sub

    ''' <summary>Types the answer into the question window and presses OK.</summary>
    Private Shared Function Answer(ByVal text As String) As Action(Of Form)
        Return Sub(f)
                   DirectCast(f, frmAskQuestions).txtAnswer.Text = text
                   DirectCast(f, frmAskQuestions).btnOK.PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub TypedAnswerWrongThenShownThenRight()
        Using main As Form1 = OpenGroup("2")
            Ask(0, Sub(q)
                       ' A wrong typed answer clears txtAnswer. " 4 " is then accepted, so the
                       ' surrounding spaces are ignored.
                       q.txtAnswer.Text = "5"
                       q.btnOK.PerformClick()
                       Assert.Equal("Not Correct", q.lblCorrect.Text)
                       Assert.Equal("", q.txtAnswer.Text)
                       q.btnShowAnswer.PerformClick()
                       Assert.True(q.txtCorrectAnswer.Visible)
                       Assert.Equal("4", q.txtCorrectAnswer.Text)
                       q.txtAnswer.Text = " 4 "
                       q.btnOK.PerformClick()
                   End Sub)
            ' The full 10 points are given even after a wrong try and after showing the answer.
            ' Question 0 is marked "ZZZZZ", and blnNoMoreQuestions stays False because question 1
            ' is still open.
            Assert.Equal(10, intCurrentScore)
            Assert.Equal(1, intCorrectlyAnswered)
            Assert.Equal(1, intIncorrectlyAnswered)
            Assert.Equal("ZZZZZ", QOneGrp(0).Group)
            Assert.False(blnNoMoreQuestions)
        End Using
    End Sub

    <Fact>
    Public Sub MultipleChoiceTakesTheNumberedAnswer()
        Using main As Form1 = OpenGroup("1")
            Ask(1, Sub(q)
                       ' Choice 0 of the three is wrong and choice 1 is right.
                       Assert.Equal(3, q.lstChooseOne.Items.Count)
                       q.lstChooseOne.SelectedIndex = 0
                       q.btnOK.PerformClick()
                       Assert.Equal("Not Correct", q.lblCorrect.Text)
                       q.lstChooseOne.SelectedIndex = 1
                       q.btnOK.PerformClick()
                   End Sub)
            Assert.Equal(10, intCurrentScore)
            Assert.Equal("ZZZZZ", QOneGrp(1).Group)
            ' A choice typed without a pick counts only when it is the nominated one.
            QOneGrp(1).Group = "1"
            ' Restoring Group to "1" makes question 1 askable again. The typed " dog " is accepted
            ' after "Cat" is refused, which raises the score from 10 to 20.
            Ask(1, Sub(q)
                       q.txtAnswer.Text = "Cat"
                       q.btnOK.PerformClick()
                       Assert.Equal("Not Correct", q.lblCorrect.Text)
                       q.txtAnswer.Text = " dog "
                       q.btnOK.PerformClick()
                   End Sub)
            Assert.Equal(20, intCurrentScore)
        End Using
    End Sub

    <Fact>
    Public Sub PictureAnswerIsTheSetOfClickedPictureNumbers()
        Using main As Form1 = OpenGroup("1")
            ' With Blue.jpg gone, pb2 shows no image, while pb1 and pb3 still load theirs.
            File.Delete(Path.Combine(glbStorageFolder, "Questions", "Blue.jpg"))
            Ask(2, Sub(q)
                       Assert.NotNull(q.pb1.Image)
                       Assert.Null(q.pb2.Image)
                       Assert.Equal("Green.jpg", q.pb3.Tag)
                       ' Each picture click appends its number to txtAnswer with commas. Both "1"
                       ' and "1,2,3" are refused, and each refusal clears the text, which gives
                       ' two incorrect answers. The sequence "3,1,1" is then accepted.
                       ClickOn(q.pb1)
                       q.btnOK.PerformClick()
                       Assert.Equal("Not Correct", q.lblCorrect.Text)
                       ClickOn(q.pb1) : ClickOn(q.pb2) : ClickOn(q.pb3)
                       q.btnOK.PerformClick()
                       Assert.Equal("Not Correct", q.lblCorrect.Text)
                       ClickOn(q.pb3) : ClickOn(q.pb1) : ClickOn(q.pb1)
                       Assert.Equal("3,1,1", q.txtAnswer.Text)
                       q.btnOK.PerformClick()
                   End Sub)
            Assert.Equal(10, intCurrentScore)
            Assert.Equal(2, intIncorrectlyAnswered)
        End Using
    End Sub

    <Fact>
    Public Sub BypassLeavesTheQuestionUnanswered()
        Using main As Form1 = OpenGroup("2")
            ' Bypass leaves the question in its group and scores nothing.
            Ask(1, Sub(q) q.btnBypass.PerformClick())
            Assert.True(QOneGrp(1).Bypassed)
            Assert.True(blnBypassQuestionUsed)
            Assert.Equal("2", QOneGrp(1).Group)
            Assert.Equal(0, intCurrentScore)
        End Using
    End Sub

    <Fact>
    Public Sub AnsweringEveryQuestionEndsTheGame()
        Using main As Form1 = OpenGroup("2")
            ' Each key hit asks the next question of group 2, and "4" and "9" answer both. After
            ' the second answer come, in order, the all-answered message, its Ok, an empty name,
            ' and the end window.
            Answering(Sub() HitKey(main), Answer("4"))
            Answering(Sub() HitKey(main), Answer("9"), Reading("All questions have been answered"), Press("Ok"), Typing(""), Sub(f) f.Close())
            Assert.True(blnNoMoreQuestions)
            Assert.Equal(20, intCurrentScore)
            ' The two answers of 10 points each reach intMaximumScore.
            Assert.Equal(intMaximumScore, intCurrentScore)
            Assert.False(main.tmrMove.Enabled)
            Assert.Equal("20", main.txtcurrentscore.Text)
        End Using
    End Sub

    <Fact>
    Public Sub NoQuestionLeftSaysSo()
        Using main As Form1 = OpenGroup("2")
            ' Once both questions are marked answered, opening the window finds none, reports it,
            ' and sets blnFinished.
            QOneGrp(0).Group = "ZZZZZ"
            QOneGrp(1).Group = "ZZZZZ"
            Answering(Sub() Call New frmAskQuestions().ShowDialog(), Reading("No more questions"))
            Assert.True(blnFinished)
        End Using
    End Sub

    ''' <summary>The questions of a group, loaded as a game loads them.</summary>
    Private Shared Sub LoadGroup(ByVal group As String)
        ' The loaders read from glbStorageFolder, so it must point at the new storage first.
        glbStorageFolder = NewStorage()
        LoadQuestionsTables()
        LoadQuestionsForOneGroup(group)
    End Sub

    <Fact>
    Public Sub QuestionsFileOfTheWrongShapeIsLoadedUpToTheBadLine()
        glbStorageFolder = NewStorage()
        ' The appended line has too few fields. Loading reports it, keeps the groups read before
        ' it, and never adds G3.
        File.AppendAllText(Path.Combine(glbStorageFolder, "Questions", "SAG3_Questions.txt"), "G3~Bad~10~01~10~Short line~" & vbCrLf)
        Answering(Sub() LoadQuestionsTables(), Reading("Question file is not in a valid format"))
        Assert.Equal(1, DoesGroupExist("2"))
        Assert.Equal(9999, DoesGroupExist("G3"))
    End Sub

    <Fact>
    Public Sub SequentialQuestionsSkipAnsweredAndComeBackToBypassed()
        LoadGroup("1")
        strQuestionSequence = "S"
        blnBypassQuestionUsed = False
        intNextQuestion = 0
        ' Worked trace under "S". From index 0 the search gives 0. After 0 is answered, a search
        ' with True gives 1 but leaves intNextQuestion at 0. With 1 bypassed and the bypass flag
        ' set, the search moves on to 2. Once 2 is answered and the index is back at 1, the
        ' bypassed 1 comes back and the flag clears. With every question answered, the search
        ' gives 9999.
        Assert.Equal(0, LocateNextQuestion(False))
        QOneGrp(0).Group = "ZZZZZ"
        Assert.Equal(1, LocateNextQuestion(True))
        Assert.Equal(0, intNextQuestion)
        Assert.Equal(1, LocateNextQuestion(False))
        QOneGrp(1).Bypassed = True
        blnBypassQuestionUsed = True
        Assert.Equal(2, LocateNextQuestion(False))
        QOneGrp(2).Group = "ZZZZZ"
        intNextQuestion = 1
        Assert.Equal(1, LocateNextQuestion(False))
        Assert.False(blnBypassQuestionUsed)
        QOneGrp(1).Group = "ZZZZZ"
        Assert.Equal(9999, LocateNextQuestion(False))
    End Sub

    <Fact>
    Public Sub SearchAfterTheLastAnswerEndsAlthoughAQuestionWasBypassed()
        LoadGroup("2")
        strQuestionSequence = "S"
        QOneGrp(0).Group = "ZZZZZ"
        QOneGrp(1).Group = "ZZZZZ"
        blnBypassQuestionUsed = True
        ' The search runs on a task with a 10 second wait, so an endless loop fails the test
        ' instead of hanging the run.
        Dim search As Threading.Tasks.Task(Of Integer) = Threading.Tasks.Task.Run(Function() LocateNextQuestion(True))
        Assert.True(search.Wait(10000), "the search goes on for ever")
        Assert.Equal(9999, search.Result)
    End Sub

    <Fact>
    Public Sub RandomQuestionsTakeOnlyUnansweredOnes()
        LoadGroup("1")
        strQuestionSequence = "R"
        Assert.InRange(LocateNextQuestion(False), 0, 2)
        QOneGrp(0).Group = "ZZZZZ"
        QOneGrp(1).Group = "ZZZZZ"
        ' With 0 and 1 answered, every one of 20 random draws must land on 2.
        For i As Integer = 1 To 20
            Assert.Equal(2, LocateNextQuestion(False))
        Next
        QOneGrp(2).Group = "ZZZZZ"
        Assert.Equal(9999, LocateNextQuestion(False))
    End Sub

    <Fact>
    Public Sub GroupsAndQuestionsAreFoundOrTheFirstFreeSlotIsGiven()
        LoadGroup("1")
        ' Spaces around a group are ignored. Group 1 is in slot 0 and group 2 in slot 1. Asking
        ' for "ZZZZZ" gives the first free slot, 2.
        Assert.Equal(0, DoesGroupExist(" 1 "))
        Assert.Equal(1, DoesGroupExist("2"))
        Assert.Equal(9999, DoesGroupExist("G9"))
        Assert.Equal(2, DoesGroupExist("ZZZZZ"))
        Using questions As New frmQuestions
            ' Question 3 of group 1 is at index 2. The first free question slot is 5, after the
            ' five loaded questions.
            Assert.Equal(2, questions.DoesQuestionExist("1", 3))
            Assert.Equal(9999, questions.DoesQuestionExist("1", 9))
            Assert.Equal(5, questions.DoesQuestionExist("ZZZZZ", 0))
        End Using
    End Sub
End Class
