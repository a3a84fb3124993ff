''' <summary>
''' Drives the questions window, opened from the main menu, and the questions-file menu items, each
''' on a fresh storage copy. Each questions-file line is tilde-separated; the saved entry checked in
''' the first test shows the order: group, description, top score, two-digit number, score,
''' question, answer, multi flag and answer number, followed by further fields. Exiting writes the
''' file and keeps the earlier content in a .bak file beside it, while Cancel leaves the file as it
''' was.
''' </summary>
Public Class MaintainQuestionsTests

    ''' <summary>
    ''' An unknown group confirmed at "Group does not exist" is added to QGT with a top score of 0;
    ''' the question then entered for G3 raises "Question does not exist", also answered Yes, and is
    ''' kept when the window exits.
    ''' </summary>
    <Fact>
    Public Sub NewQuestionInANewGroupIsSavedOnExitWithABackup()
        Dim questions As String = Path.Combine(NewStorage(), "Questions", "SAG3_Questions.txt")
        Dim before As String = File.ReadAllText(questions)
        Using main As Form1 = OpenGame()
            FromMenu(Of frmQuestions)(main.AddModifyQuestionsToolStripMenuItem, Sub(q)
                               q.txtQG.Text = "G4"
                               q.txtQGDescription.Text = "Birds"
                               q.btnOK.PerformClick()
                               Assert.Contains("G4~Birds~0", QGT)
                               q.txtQG.Text = "G3"
                               q.txtQGDescription.Text = "Colours"
                               q.txtQGTopScore.Text = "10"
                               ' The number is stored in two digits, so it shows as "01" both in
                               ' the list and in the saved line.
                               q.txtQN.Text = "1"
                               q.txtQNScore.Text = "10"
                               q.txtQuestion.Text = "What colour is the sky"
                               q.txtAnswer.Text = "Blue"
                               q.btnOK.PerformClick()
                               Assert.Equal("01 What colour is the sky", q.lstQuestions.Items(0))
                               q.btnExit.PerformClick()
                           End Sub, "No", Reading("Group does not exist", "Yes"), Reading("Question does not exist", "Yes"))
        End Using
        Assert.Equal(before, File.ReadAllText(Path.ChangeExtension(questions, "bak")))
        Assert.Contains("G3~Colours~10~01~10~What colour is the sky~Blue~False~0~::::~", File.ReadAllLines(questions))
    End Sub

    ''' <summary>
    ''' Deletes the last question of a group that lies past slot 100, one question of group 1 and
    ''' all of group 2, then checks after exit that only those lines have left the file.
    ''' </summary>
    <Fact>
    Public Sub DeletedQuestionAndGroupAreLeftOutOfTheSavedFile()
        Dim questions As String = Path.Combine(NewStorage(), "Questions", "SAG3_Questions.txt")
        ' Group 9 fills the question table past slot 100, where its last question lies.
        File.AppendAllLines(questions, Enumerable.Range(1, 99).Select(Function(n) "9~Many~0~" & n.ToString("00") & "~0~Q~A~False~0~::::~"))
        Using main As Form1 = OpenGame()
            FromMenu(Of frmQuestions)(main.AddModifyQuestionsToolStripMenuItem, Sub(q)
                               q.txtQG.Text = "9"
                               q.txtQN.Text = "99"
                               q.btnDeleteQuestion.PerformClick()
                               ' Picking the first group fills txtQG with "1" and lists its three
                               ' questions; the answers of a multi-choice entry are held in one
                               ' colon-separated text.
                               q.cboQG.SelectedIndex = 0
                               Assert.Equal("1", q.txtQG.Text)
                               Assert.Equal(3, q.lstQuestions.Items.Count)
                               q.lstQuestions.SelectedIndex = 1
                               Assert.Equal("Cat:Dog:Cow", q.txtAnswer.Text)
                               q.btnDeleteQuestion.PerformClick()
                               Assert.Equal(2, q.lstQuestions.Items.Count)
                               q.txtQG.Text = "2"
                               q.btnDeleteGroup.PerformClick()
                               q.btnExit.PerformClick()
                           End Sub, "No")
        End Using
        Dim lines() As String = File.ReadAllLines(questions)
        Assert.Equal(2, lines.Count(Function(line) line.StartsWith("1~Animals~30~")))
        Assert.Equal(98, lines.Count(Function(line) line.StartsWith("9~Many~0~")))
        ' The 100 lines are the 2 kept from group 1 and the 98 kept from group 9, which leaves no
        ' room for any line of group 2.
        Assert.Equal(100, lines.Length)
        Assert.DoesNotContain(lines, Function(line) line.Contains("barks") OrElse line.StartsWith("9~Many~0~99~"))
    End Sub

    ''' <summary>
    ''' A left mouse-up on the second picture box opens a file dialog, which is answered with
    ''' Yellow.jpg from another folder; the file is copied into Questions, and the box's Tag holds
    ''' the bare file name. A right mouse-up then sets Tag to "" and clears the image, yet the
    ''' copied file stays.
    ''' </summary>
    <Fact>
    Public Sub PictureIsPickedWithALeftClickAndRemovedWithARightClick()
        Dim folder As String = NewStorage()
        Dim elsewhere As String = Path.Combine(Path.GetTempPath(), "sg3-" & Guid.NewGuid().ToString("N"), "Yellow.jpg")
        Directory.CreateDirectory(Path.GetDirectoryName(elsewhere))
        File.Copy(Path.Combine(folder, "Questions", "Red.jpg"), elsewhere)
        ' With Blue.jpg gone, pb2 starts with no image, as the assert after the third question is
        ' selected expects.
        File.Delete(Path.Combine(folder, "Questions", "Blue.jpg"))
        Using main As Form1 = OpenGame()
            FromMenu(Of frmQuestions)(main.AddModifyQuestionsToolStripMenuItem, Sub(q)
                               q.cboQG.SelectedIndex = 0
                               q.lstQuestions.SelectedIndex = 2
                               Assert.Equal("Red.jpg", q.pb1.Tag)
                               Assert.Null(q.pb2.Image)
                               MouseUpOn(q.pb2, MouseButtons.Left)
                               Assert.Equal("Yellow.jpg", q.pb2.Tag)
                               Assert.NotNull(q.pb2.Image)
                               MouseUpOn(q.pb2, MouseButtons.Right)
                               Assert.Equal("", q.pb2.Tag)
                               Assert.Null(q.pb2.Image)
                               q.btnExit.PerformClick()
                           End Sub, "No", Choosing(elsewhere))
        End Using
        Assert.True(File.Exists(Path.Combine(folder, "Questions", "Yellow.jpg")))
    End Sub

    ''' <summary>
    ''' Each OK press carries one mistake and must raise the next message in order: no group,
    ''' multi-choice with answer number 0, answer number 3 against two answers, a picture message
    ''' with an empty answer and number 12, and a non-numeric question number. Cancel then warns
    ''' that the work will not be saved and is answered Yes, and the file stays as it was.
    ''' </summary>
    <Fact>
    Public Sub QuestionChecksCatchTheMistakeAndCancelKeepsTheFile()
        Dim questions As String = Path.Combine(NewStorage(), "Questions", "SAG3_Questions.txt")
        Dim before As String = File.ReadAllText(questions)
        Using main As Form1 = OpenGame()
            FromMenu(Of frmQuestions)(main.AddModifyQuestionsToolStripMenuItem, Sub(q)
                               q.btnOK.PerformClick()
                               q.txtQG.Text = "1"
                               q.txtQGDescription.Text = "Animals"
                               q.txtQGTopScore.Text = "30"
                               q.txtQN.Text = "4"
                               q.txtQuestion.Text = "Pick one"
                               q.txtAnswer.Text = "a:b"
                               q.chkQMulti.Checked = True
                               q.txtQAnsNo.Text = "0"
                               q.btnOK.PerformClick()
                               q.txtQAnsNo.Text = "3"
                               q.btnOK.PerformClick()
                               q.chkQMulti.Checked = False
                               q.txtAnswer.Text = ""
                               q.txtQAnsNo.Text = "12"
                               q.btnOK.PerformClick()
                               q.txtQN.Text = "a"
                               q.txtAnswer.Text = "b"
                               q.txtQAnsNo.Text = "0"
                               q.btnOK.PerformClick()
                               q.btnCancel.PerformClick()
                           End Sub, "No", Reading("Question Group has not been entered"), Reading("Multi choice selected but no nominated answer"),
                           Reading("Correct Answer does not match"), Reading("Picture file 1 does not exist"), Reading("Question number must be numeric"),
                           Reading("will not be saved", "Yes"))
        End Using
        Assert.Equal(before, File.ReadAllText(questions))
    End Sub

    ''' <summary>
    ''' Runs, in turn: delete, restore from the shipped original, restore from a backup that does
    ''' not exist yet, back up, and restore from that backup, with a "Yes" wherever the program asks
    ''' for confirmation.
    ''' </summary>
    <Fact>
    Public Sub QuestionsFileIsDeletedRestoredBackedUpAndRestoredFromBackup()
        Dim questions As String = Path.Combine(NewStorage(), "Questions", "SAG3_Questions.txt")
        Dim original As String = File.ReadAllText(Path.Combine(Path.GetDirectoryName(questions), "SAG3_QuestionsOriginal.txt"))
        Using main As Form1 = OpenGame()
            Answering(Sub() main.DeleteQuestionsFileToolStripMenuItem.PerformClick(), Press("Yes"), Reading("File has been deleted"))
            Assert.False(File.Exists(questions))
            Answering(Sub() main.RestoreFromOriginalQuestionsToolStripMenuItem.PerformClick(), Press("Yes"), Reading("File has been restored"))
            Assert.Equal(original, File.ReadAllText(questions))
            ' Before any backup, restoring from it keeps the file and says so.
            Answering(Sub() main.RestoreFromLastBackupOfQuestionsToolStripMenuItem.PerformClick(), Press("Yes"), Reading("File has not been restored"))
            Assert.Equal(original, File.ReadAllText(questions))
            ' A known single line is backed up and the file then emptied, so the restored text can
            ' only have come from the backup.
            File.WriteAllText(questions, "G5~Backed~0~01~0~Q~A~False~0~::::~")
            Answering(Sub() main.BackupQuestionsToolStripMenuItem.PerformClick(), Reading("File has been backed up"))
            File.WriteAllText(questions, "")
            Answering(Sub() main.RestoreFromLastBackupOfQuestionsToolStripMenuItem.PerformClick(), Press("Yes"), Reading("File has been restored"))
            Assert.Equal("G5~Backed~0~01~0~Q~A~False~0~::::~", File.ReadAllText(questions))
        End Using
    End Sub
End Class
