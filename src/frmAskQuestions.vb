''' <summary>
''' Shows one question from the shared QOneGrp array and checks the player's answer to it. Load
''' picks the question through LocateNextQuestion. It then fills the question text, a pick list for
''' multi-choice questions and up to five thumbnails. Thumbnail clicks append slot numbers to the
''' answer box. OK chooses one of three comparisons from what txtCorrectAnswer holds. A correct
''' answer adds the question's Score, finds the next question and closes the form, while a wrong one
''' leaves it open for another try. Shared counters and flags carry the outcome back to the caller.
''' </summary>
Public Class frmAskQuestions

    ''' <summary>
    ''' Index into QOneGrp for the question on screen; 9999 from LocateNextQuestion is treated as no
    ''' question left.
    ''' </summary>
    Private intQuestion As Integer = 0
    Private strChoices() As String
    Private intSub As Integer = 0
    ''' <summary>
    ''' Set once any thumbnail loads; it decides the form height and how OK and Show Answer use
    ''' txtCorrectAnswer.
    ''' </summary>
    Private blnPictures As Boolean = False

    Private Sub frmAskQuestions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim strPath As String = ""
        ' With 9999 the form sets blnFinished and closes at once, before any counter changes.
        intQuestion = LocateNextQuestion(False)
        If intQuestion = 9999 Then
            MsgBox("No more questions")
            blnFinished = True
            Me.Close()
            Exit Sub
        End If
        ' Counted only once a question is actually shown.
        intQuestionsAsked = intQuestionsAsked + 1
        txtQuestion.Text = QOneGrp(intQuestion).Question
        ' For a multi-choice question this puts the whole colon list in the box, which the first
        ' branch of OK relies on.
        txtCorrectAnswer.Text = QOneGrp(intQuestion).Answer
        If QOneGrp(intQuestion).Multi = True Then
            lblChooseOne.Visible = True
            lstChooseOne.Visible = True
            strChoices = Split(QOneGrp(intQuestion).Answer, ":")
            For intSub = 0 To strChoices.Length - 1
                lstChooseOne.Items.Add(strChoices(intSub))
            Next
            ' Leaves one spare row plus a row per item, so three choices at an ItemHeight of 13
            ' give 52 pixels and no scrolling.
            lstChooseOne.Height = lstChooseOne.ItemHeight + (lstChooseOne.Items.Count * lstChooseOne.ItemHeight)
        End If
        ' Split of an empty Pictures value gives one empty entry, so the loop below runs once and
        ' loads nothing.
        Dim arrImages() As String = Split(QOneGrp(intQuestion).Pictures, ":")
        Dim imgPic As Image
        ' All five slots are cleared of tag, image and tooltip before the list is read.
        pb1.Tag = ""
        pb1.Image = Nothing
        ToolTip1.SetToolTip(pb1, "")
        pb2.Tag = ""
        pb2.Image = Nothing
        ToolTip1.SetToolTip(pb2, "")
        pb3.Tag = ""
        pb3.Image = Nothing
        ToolTip1.SetToolTip(pb3, "")
        pb4.Tag = ""
        pb4.Image = Nothing
        ToolTip1.SetToolTip(pb4, "")
        pb5.Tag = ""
        pb5.Image = Nothing
        ToolTip1.SetToolTip(pb5, "")

        ' Position in the colon list decides the slot. An empty entry, or one whose file is gone,
        ' leaves its slot hidden but still uses up its number. Entries after the fifth match no Case.
        For intPix As Integer = 0 To arrImages.Length - 1
            If Trim(arrImages(intPix)).Length > 0 AndAlso IO.File.Exists(glbStorageFolder & "\Questions\" & Trim(arrImages(intPix))) Then
                blnPictures = True
                strPath = Trim(arrImages(intPix))
                ' Backslashes become the platform separator, which leaves the path unchanged on
                ' Windows.
                imgPic = Image.FromFile((glbStorageFolder & "\Questions\" & strPath).Replace("\", IO.Path.DirectorySeparatorChar))
                Select Case intPix
                    Case 0
                        ' The box gets the 100 by 100 result; the image read from the file is
                        ' disposed once the Select ends.
                        pb1.Image = ResizeImage(imgPic, 100, 100)
                        pb1.Tag = strPath
                        ToolTip1.SetToolTip(pb1, strPath)
                        pb1.Visible = True
                        lbl1.Visible = True
                    Case 1
                        pb2.Image = ResizeImage(imgPic, 100, 100)
                        pb2.Tag = strPath
                        ToolTip1.SetToolTip(pb2, strPath)
                        pb2.Visible = True
                        lbl2.Visible = True
                    Case 2
                        pb3.Image = ResizeImage(imgPic, 100, 100)
                        pb3.Tag = strPath
                        ToolTip1.SetToolTip(pb3, strPath)
                        pb3.Visible = True
                        lbl3.Visible = True
                    Case 3
                        pb4.Image = ResizeImage(imgPic, 100, 100)
                        pb4.Tag = strPath
                        ToolTip1.SetToolTip(pb4, strPath)
                        pb4.Visible = True
                        lbl4.Visible = True
                    Case 4
                        pb5.Image = ResizeImage(imgPic, 100, 100)
                        pb5.Tag = strPath
                        ToolTip1.SetToolTip(pb5, strPath)
                        pb5.Visible = True
                        lbl5.Visible = True
                End Select
                imgPic.Dispose()

            End If
        Next
        If blnPictures = False Then
            ' Without pictures the form is cut to end 100 pixels below the correct-answer label.
            Me.Height = lblCorrectAnswer.Location.Y + lblCorrectAnswer.Height + 100
        End If
    End Sub

    Private Sub lstChooseOne_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstChooseOne.SelectedIndexChanged
        Try
            ' AnswerNo counts from 1, so AnswerNo 2 picks item 1. Both boxes then hold single
            ' items and OK takes the single-answer comparison. Any exception, such as
            ' SelectedIndex -1 or an out-of-range AnswerNo, is ignored and leaves the boxes as
            ' they were.
            txtCorrectAnswer.Text = lstChooseOne.Items(QOneGrp(intQuestion).AnswerNo - 1)
            txtAnswer.Text = lstChooseOne.Items(lstChooseOne.SelectedIndex)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim blnCorrectlyAnswered As Boolean = False
        Dim intAnswer As Integer = 0
        Dim strMulti() As String = Split(txtCorrectAnswer.Text, ":")
        lblCorrect.Text = ""
        ' This branch runs only while txtCorrectAnswer still holds the whole colon-separated list,
        ' that is, before any list pick, and the typed answer must then be the nominated choice. A
        ' pick replaces the text with one item, so OK then takes the single-answer comparison.
        If strMulti.Length > 1 Then

            For intAnswer = 0 To strMulti.Length - 1
                ' Both conditions must hold. With "red:green:blue" and AnswerNo 2, typing " Green"
                ' matches index 1 and is correct, while typing "red" matches index 0 and is not.
                If LCase(Trim(txtAnswer.Text)) = LCase(Trim(strMulti(intAnswer))) And intAnswer = QOneGrp(intQuestion).AnswerNo - 1 Then
                    lblCorrect.Text = "Correct"
                    intCorrectlyAnswered = intCorrectlyAnswered + 1
                    Try
                        ' WaitToComplete holds the form until the sound ends; a missing or
                        ' unplayable file is ignored.
                        My.Computer.Audio.Play(glbStorageFolder & "\Sounds\correct.wav", AudioPlayMode.WaitToComplete)
                    Catch ex As Exception
                    End Try
                    ' This ZZZZZ Group value is set only on a correct answer, the same in all
                    ' three comparisons.
                    QOneGrp(intQuestion).Group = "ZZZZZ"
                    blnCorrectlyAnswered = True
                    intCurrentScore = intCurrentScore + QOneGrp(intQuestion).Score
                    Exit For
                End If
            Next
            If blnCorrectlyAnswered = False Then
                lblCorrect.Text = "Not Correct"
                intIncorrectlyAnswered = intIncorrectlyAnswered + 1
                Try
                    My.Computer.Audio.Play(glbStorageFolder & "\Sounds\incorrect.wav", AudioPlayMode.WaitToComplete)
                Catch ex As Exception
                End Try
                ' The answer box is emptied for the next try, and Show Answer appears only when
                ' blnShowAnswers allows it.
                txtAnswer.Text = ""
                If blnShowAnswers = True Then
                    btnShowAnswer.Visible = True
                End If
            End If
        Else
            ' A non-empty box is compared trimmed and without case. An empty box means a picture
            ' question, and the digits of AnswerNo then give the set of correct slots.
            If Trim(txtCorrectAnswer.Text).Length > 0 Then
                If LCase(Trim(txtCorrectAnswer.Text)) = LCase(Trim(txtAnswer.Text)) Then
                    lblCorrect.Text = "Correct"
                    intCorrectlyAnswered = intCorrectlyAnswered + 1
                    Try
                        My.Computer.Audio.Play(glbStorageFolder & "\Sounds\correct.wav", AudioPlayMode.WaitToComplete)
                    Catch ex As Exception
                    End Try
                    QOneGrp(intQuestion).Group = "ZZZZZ"
                    intCurrentScore = intCurrentScore + QOneGrp(intQuestion).Score
                    blnCorrectlyAnswered = True
                Else
                    lblCorrect.Text = "Not Correct"
                    intIncorrectlyAnswered = intIncorrectlyAnswered + 1
                    Try
                        My.Computer.Audio.Play(glbStorageFolder & "\Sounds\incorrect.wav", AudioPlayMode.WaitToComplete)
                    Catch ex As Exception
                    End Try
                    txtAnswer.Text = ""
                    If blnShowAnswers = True Then
                        btnShowAnswer.Visible = True
                    End If
                End If
            Else
                Dim arrCorrectAnswer(4) As String
                ' AnswerNo 31 becomes "31XXX", and sorting gives 1, 3, X, X, X, so padding always
                ' sorts after the digits.
                Dim strCorrectAnswer As String = QOneGrp(intQuestion).AnswerNo.ToString.PadRight(5, "X"c)
                For intAnswer = 0 To 4
                    arrCorrectAnswer(intAnswer) = Mid(strCorrectAnswer, intAnswer + 1, 1)
                Next
                Array.Sort(arrCorrectAnswer)
                ' Commas go, so clicks on slot 3 then slot 1 give "31XXX". Only the first five
                ' characters are compared.
                Dim strAnswer As String = LCase(Trim(txtAnswer.Text)).Replace(",", "").PadRight(5, "X"c)
                Dim arrAnswer(4) As String
                For intAnswer = 0 To 4
                    arrAnswer(intAnswer) = Mid(strAnswer, intAnswer + 1, 1)
                Next
                Array.Sort(arrAnswer)
                Dim blnFound As Boolean = False
                intAnswer = 0
                ' Repeated slots are folded into padding. For "1,1,3", sorted 1, 1, 3, X, X, the
                ' second 1 becomes X. The re-sort gives 1, 3, X, X, X and the scan restarts,
                ' stopping at the first X. The stop at index 4 keeps intAnswer + 1 inside the
                ' array.
                Do While Not blnFound
                    If arrAnswer(intAnswer) = "X" Then
                        blnFound = True
                    Else
                        If arrAnswer(intAnswer) = arrAnswer(intAnswer + 1) Then
                            arrAnswer(intAnswer + 1) = "X"
                            Array.Sort(arrAnswer)
                            intAnswer = 0
                        Else
                            intAnswer = intAnswer + 1
                        End If
                    End If
                    If intAnswer = 4 Then
                        blnFound = True
                    End If
                Loop
                Dim strCorrectResult As String = ""
                Dim strAnsweredResult As String = ""
                For intAnswer = 0 To 4
                    strCorrectResult = strCorrectResult & arrCorrectAnswer(intAnswer)
                    strAnsweredResult = strAnsweredResult & arrAnswer(intAnswer)
                Next
                ' Both sets are joined in sorted order, so "13XXX" equals "13XXX" whatever the
                ' click order or repeats.
                If strCorrectResult = strAnsweredResult Then
                    lblCorrect.Text = "Correct"
                    intCorrectlyAnswered = intCorrectlyAnswered + 1
                    Try
                        My.Computer.Audio.Play(glbStorageFolder & "\Sounds\correct.wav", AudioPlayMode.WaitToComplete)
                    Catch ex As Exception
                    End Try
                    QOneGrp(intQuestion).Group = "ZZZZZ"
                    intCurrentScore = intCurrentScore + QOneGrp(intQuestion).Score
                    blnCorrectlyAnswered = True
                Else
                    lblCorrect.Text = "Not Correct"
                    intIncorrectlyAnswered = intIncorrectlyAnswered + 1
                    Try
                        My.Computer.Audio.Play(glbStorageFolder & "\Sounds\incorrect.wav", AudioPlayMode.WaitToComplete)
                    Catch ex As Exception
                    End Try
                    txtAnswer.Text = ""
                    If blnShowAnswers = True Then
                        btnShowAnswer.Visible = True
                    End If
                End If
                If blnPictures Then
                    ' Keeps the box empty for picture questions, so a later OK again reaches the
                    ' set comparison.
                    txtCorrectAnswer.Text = ""
                End If
            End If
        End If
        If blnCorrectlyAnswered Then
            ' The next question is looked up only after a correct answer. Its result reaches the
            ' caller through blnNoMoreQuestions, since the form then closes.
            intQuestion = LocateNextQuestion(True)
            If intQuestion = 9999 Then
                blnNoMoreQuestions = True
            Else
                blnNoMoreQuestions = False
            End If
        End If
        lblCorrect.Visible = True
        ' DoEvents lets the result label paint before the form closes. After a wrong answer the
        ' form stays open for another attempt.
        Application.DoEvents()
        If blnCorrectlyAnswered Then
            Me.Close()
        End If
    End Sub

    Private Sub btnShowAnswer_Click(sender As Object, e As EventArgs) Handles btnShowAnswer.Click
        If blnPictures Then
            ' For picture questions the answer shown is the digits of AnswerNo, for example 31 for
            ' slots 3 and 1.
            txtCorrectAnswer.Text = QOneGrp(intQuestion).AnswerNo.ToString
        End If
        lblCorrectAnswer.Visible = True
        txtCorrectAnswer.Visible = True

    End Sub

    Private Sub btnBypass_Click(sender As Object, e As EventArgs) Handles btnBypass.Click
        ' Bypassing leaves the score and the correct and incorrect counters unchanged.
        QOneGrp(intQuestion).Bypassed = True
        blnBypassQuestionUsed = True
        Me.Close()
    End Sub

    Private Sub pb1_Click(sender As Object, e As EventArgs) Handles pb1.Click
        ' Each thumbnail appends its slot number after a comma, so clicks on 3 then 1 give "3,1".
        ' The set comparison in OK ignores order, commas and repeats.
        If txtAnswer.Text.Length = 0 Then
            txtAnswer.Text = "1"
        Else
            txtAnswer.Text = txtAnswer.Text & ",1"
        End If
    End Sub

    Private Sub pb2_Click(sender As Object, e As EventArgs) Handles pb2.Click
        If txtAnswer.Text.Length = 0 Then
            txtAnswer.Text = "2"
        Else
            txtAnswer.Text = txtAnswer.Text & ",2"
        End If
    End Sub

    Private Sub pb3_Click(sender As Object, e As EventArgs) Handles pb3.Click
        If txtAnswer.Text.Length = 0 Then
            txtAnswer.Text = "3"
        Else
            txtAnswer.Text = txtAnswer.Text & ",3"
        End If
    End Sub

    Private Sub pb4_Click(sender As Object, e As EventArgs) Handles pb4.Click
        If txtAnswer.Text.Length = 0 Then
            txtAnswer.Text = "4"
        Else
            txtAnswer.Text = txtAnswer.Text & ",4"
        End If
    End Sub

    Private Sub pb5_Click(sender As Object, e As EventArgs) Handles pb5.Click
        If txtAnswer.Text.Length = 0 Then
            txtAnswer.Text = "5"
        Else
            txtAnswer.Text = txtAnswer.Text & ",5"
        End If
    End Sub
End Class
