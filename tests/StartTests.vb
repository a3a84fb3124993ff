''' <summary>
''' Covers first start-up, the drawn controls, and the menu and installer actions. The first-start
''' tests point glbProgramDataFolder at a new temporary folder and store "*" as the configured
''' folder, so that opening the game sets up storage there or asks for another folder. The other
''' tests use NewStorage and OpenGame as in the other test classes. Close Program ends the process,
''' so that test reruns itself in a child process and judges only what the child printed.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub FirstStartSetsUpTheStorageFolderAndShowsTheMainWindow()
        ' A GUID keeps each run's folder new, so files from an earlier run cannot satisfy the
        ' checks.
        glbProgramDataFolder = Path.Combine(Path.GetTempPath(), "sg3-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(glbProgramDataFolder)
        ' "*" is also the default passed to GetSetting below, so the stored value looks like no
        ' folder having been chosen.
        SaveSetting("SimpleGame3", "Config", "Folder", "*")
        Using main As Form1 = OpenGame()
            Dim folder As String = Path.Combine(glbProgramDataFolder, "SimpleGame3")
            For Each shipped As String In {"Background/Background1.jpg", "Buttons/RedButton.jpg", "Questions/SAG3_Questions.txt",
                                           "Questions/SAG3_QuestionsOriginal.txt", "Sounds/Winner.wav", "Sounds/WinnerOriginal.wav",
                                           "SAG3_Setup.txt", "SAG3_SetupOriginal.txt"}
                Assert.True(File.Exists(Path.Combine(folder, shipped)), shipped)
            Next
            Assert.True(Directory.Exists(Path.Combine(folder, "Data")))
            ' Backslashes are turned into slashes so the comparison holds whichever separator the
            ' stored path uses.
            Assert.Equal(folder, GetSetting("SimpleGame3", "Config", "Folder", "*").Replace("\", "/"))
            Assert.Equal("S3", GetSetting("SimpleGame3", "Registration", "ProductCode", ""))
            Assert.True(main.Visible)
            Assert.Equal("Animals", main.lblQuestionGroup.Text)
            Assert.Equal(3, intNoOfQuestions)
        End Using
    End Sub

    <Fact>
    Public Sub FirstStartInAFolderThatCannotBeWrittenAsksForAnother()
        glbProgramDataFolder = Path.Combine(Path.GetTempPath(), "sg3-" & Guid.NewGuid().ToString("N"))
        ' A folder named test.txt stops the write check, as a folder of another user's would.
        Directory.CreateDirectory(Path.Combine(glbProgramDataFolder, "SimpleGame3", "test.txt"))
        SaveSetting("SimpleGame3", "Config", "Folder", "*")
        Dim other As String = Path.Combine(glbProgramDataFolder, "Other")
        Directory.CreateDirectory(other)
        ' Answers the configuration window by typing the writable folder and pressing OK.
        Dim pickOther As Action(Of Form) = Sub(f)
                                               DirectCast(f, frmConfiguration).txtStorageFolder.Text = other
                                               DirectCast(f, frmConfiguration).btnOK.PerformClick()
                                           End Sub
        Dim main As New Form1
        ' The permission message, the configuration window and a final message come in that order.
        ' The form is disposed by hand because no Using owns it.
        Answering(Sub() main.Show(), Reading("does not have permissions"), pickOther, Press("Ok"))
        main.Dispose()
        Assert.Equal(other, GetSetting("SimpleGame3", "Config", "Folder", "*"))
        Assert.True(File.Exists(Path.Combine(other, "Questions", "SAG3_Questions.txt")))
    End Sub

    <Fact>
    Public Sub ProductCodeNamesTheProductAndAnUnknownCodeStaysAsItIs()
        Assert.Equal("SimpleGame3", DecodeProductCode("S3"))
        ' A code with no known product is returned unchanged.
        Assert.Equal("Q7", DecodeProductCode("Q7"))
    End Sub

    <Fact>
    Public Sub SetupFileOfTheWrongShapeIsDeletedAtStart()
        Dim folder As String = NewStorage()
        ' "6,1,2" does not have the shape of a setup file, so start-up reports it and deletes the
        ' file.
        File.WriteAllText(Path.Combine(folder, "SAG3_Setup.txt"), "6,1,2")
        ' The settings kept are those of the test before; this one asks for the look-for window.
        blnOneColorOnly = True
        Dim main As New Form1
        Answering(Sub() main.Show(), Reading("Setup Screen File invalid format"), Press("Ok"))
        main.Dispose()
        Assert.False(File.Exists(Path.Combine(folder, "SAG3_Setup.txt")))
    End Sub

    <Fact>
    Public Sub SmallButtonIsRoundAtItsSize()
        ' With field 15 set to "S" the button is 80 by 80. The centre lies inside its region and
        ' points near two corners lie outside, so the region is round.
        NewStorage(15, "S")
        Using main As Form1 = OpenGame()
            Assert.Equal(New Size(80, 80), main.RoundButton1.Size)
            Assert.True(main.RoundButton1.Region.IsVisible(40, 40))
            Assert.False(main.RoundButton1.Region.IsVisible(3, 3))
            Assert.False(main.RoundButton1.Region.IsVisible(76, 76))
        End Using
    End Sub

    ''' <summary>How many points of the bar's middle column, drawn as it shows, have its fill colour.</summary>
    Private Shared Function FillHeight(ByVal bar As MyVerticalProgressBar) As Integer
        Using picture As New Bitmap(bar.Width, bar.Height)
            bar.DrawToBitmap(picture, New Rectangle(Point.Empty, bar.Size))
            ' Colours are compared by ToArgb because Color equality also compares how the colour
            ' was named.
            Return Enumerable.Range(0, bar.Height).Count(Function(y) picture.GetPixel(bar.Width \ 2, y).ToArgb() = bar.ForeColor.ToArgb())
        End Using
    End Function

    <Fact>
    Public Sub ProgressBarFillRisesWithItsValue()
        Using window As New Form, bar As New MyVerticalProgressBar With {.Size = New Size(40, 300), .Maximum = 100, .Value = 30}
            window.Controls.Add(bar)
            window.Show()
            ' At a height of 300, a value of 30 out of 100 fills about 90 pixels and 70 fills
            ' about 210. The ranges allow five pixels either way.
            Assert.InRange(FillHeight(bar), 85, 95)
            bar.Value = 70
            Assert.InRange(FillHeight(bar), 205, 215)
        End Using
    End Sub

    Private Shared Function Shortcut() As String
        Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Desktop), "Simple Game 3.lnk")
    End Function

    <Fact>
    Public Sub CreateShortcutPutsTheProgramOnTheDesktop()
        NewStorage()
        ' Deleting first means a shortcut left by an earlier run cannot pass the test.
        File.Delete(Shortcut())
        Using main As Form1 = OpenGame()
            main.CreateShortcutToolStripMenuItem.PerformClick()
        End Using
        Dim exe As String = GetType(Form1).Assembly.Location
        ' The shortcut is read as text. It must hold the quoted program path and a Path= line with
        ' the program's folder.
        Assert.Contains("""" & exe & """", File.ReadAllText(Shortcut()))
        Assert.Contains("Path=" & Path.GetDirectoryName(exe), File.ReadAllText(Shortcut()))
    End Sub

    ''' <summary>As Mono's installutil runs it: Install, Commit, then the Committed event.</summary>
    <Fact>
    Public Sub InstallerCommitCreatesTheShortcutAndSaysSo()
        File.Delete(Shortcut())
        Dim state As New Hashtable
        Dim installer As New OffLine.Installer.InstallerClass
        Answering(Sub()
                      installer.Install(state)
                      installer.Commit(state)
                      ' OnCommitted is protected on Installer, so it is called through reflection
                      ' with the NonPublic and Instance flags. Its message is answered by Reading.
                      GetType(Configuration.Install.Installer).GetMethod("OnCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(installer, {state})
                  End Sub, Reading("shortcut to Simple Game 3 has been created"))
        Assert.True(File.Exists(Shortcut()))
    End Sub

    <Fact>
    Public Sub HelpFileShipsBesideTheProgram()
        NewStorage()
        Using main As Form1 = OpenGame()
            main.HelpToolStripMenuItem.PerformClick()
        End Using
        Dim chm() As Byte = File.ReadAllBytes(Path.Combine(Path.GetDirectoryName(GetType(Form1).Assembly.Location), "SimpleGame3.chm"))
        ' "ITSF" is the signature at the start of a compiled HTML Help file.
        Assert.Equal("ITSF", Text.Encoding.ASCII.GetString(chm, 0, 4))
    End Sub

    <Fact>
    Public Sub AboutTellsWhatTheGameIs()
        NewStorage()
        Using main As Form1 = OpenGame()
            main.btnStart.PerformClick()
            Answering(Sub() main.AboutToolStripMenuItem.PerformClick(), Reading("so you can have a bit of fun"))
            ' Showing About leaves the move timer stopped.
            Assert.False(main.tmrMove.Enabled)
        End Using
    End Sub

    ''' <summary>
    ''' Close Program ends the whole process, so the test runs itself again in a process of its own
    ''' (CLOSE_PROGRAM_CHILD set) and sees that process end, before its runner could report.
    ''' </summary>
    <Fact>
    Public Sub CloseProgramEndsTheProcess()
        ' In the child run, this branch opens a game and clicks Close Program. The parent branch
        ' below judges what happened.
        If Environment.GetEnvironmentVariable("CLOSE_PROGRAM_CHILD") = "1" Then
            Dim main As Form1 = OpenGame()
            main.btnCloseProgram.PerformClick()
            Return
        End If
        NewStorage()
        ' -noappdomain runs the test in the runner's own process, so ending the process also ends
        ' the runner.
        Dim start As New ProcessStartInfo("mono", "xunit.console.exe SimpleGame3.Tests.dll -noappdomain -method SimpleGame3.Tests.StartTests.CloseProgramEndsTheProcess") With {
            .WorkingDirectory = ProgramFolder, .UseShellExecute = False, .RedirectStandardOutput = True}
        start.EnvironmentVariables("CLOSE_PROGRAM_CHILD") = "1"
        Using child As Process = Process.Start(start)
            ' All output is read before waiting, so a full output pipe cannot block the child.
            Dim said As String = child.StandardOutput.ReadToEnd()
            Assert.True(child.WaitForExit(60000))
            Assert.Equal(0, child.ExitCode)
            Assert.Contains("Starting:", said)
            ' "Starting:" without "Total:" shows the runner began the test but never printed its
            ' summary, so the process ended inside the test, with exit code 0.
            Assert.DoesNotContain("Total:", said)
        End Using
    End Sub
End Class
