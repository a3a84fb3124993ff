''' <summary>
''' Drives the game's set-up windows and file menus from the main window, each test on a storage
''' folder of its own made by NewStorage. Answering and FromMenu give each modal box the next
''' scripted answer, so the answers must come in the order the program shows its boxes. Assertions
''' then read the files on disk, the module-level globals the game plays from, and the main window's
''' controls. Those globals and the settings store are shared between tests, which is why parallel
''' test runs are turned off.
''' </summary>
Public Class ConfigurationTests

    ''' <summary>
    ''' OK writes the edited values back as one comma-separated setup line and also updates the
    ''' in-memory globals; the final "Yes" answers the box the main window shows once the
    ''' configuration window has closed.
    ''' </summary>
    <Fact>
    Public Sub OkWritesTheSetupLineAndTheGameStartsWithIt()
        Dim setup As String = Path.Combine(NewStorage(), "SAG3_Setup.txt")
        Using main As Form1 = OpenGame()
            FromMenu(Of frmConfiguration)(main.ConfigurationChangesToolStripMenuItem, Sub(c)
                                c.nudColorsToUse.Value = 2
                                c.txtIterations.Text = "7"
                                c.txtButtonSize.Text = "L"
                                c.txtColorSequence.Text = "S"
                                c.chkLogResults.Checked = False
                                c.chkOneColorOnly.Checked = False
                                c.txtOneColorToUse.Text = ""
                                ' ClickCell raises the grid's content click for column 3 of row 1,
                                ' which the next assert expects to bring up the image list; the
                                ' item picked there becomes row 1's picture, checked below as
                                ' imgPicturesFileName(1).
                                ClickCell(c.dgv2, 3, 1)
                                Assert.True(c.lstImages.Visible)
                                c.lstImages.SelectedItem = "RedButton.jpg"
                                c.dgv2.Rows(1).Cells(1).Value = True
                                c.btnOK.PerformClick()
                            End Sub, "Yes")
            Dim fields() As String = File.ReadAllText(setup).Split(","c)
            ' The line splits into 32 fields: field 0 carries the colour count 2, field 15 the
            ' size L, field 17 the sequence S, field 25 the picked picture and field 31 the
            ' iterations 7, matching the values typed above.
            Assert.Equal(32, fields.Length)
            Assert.Equal({"2", "False", "1", "L", "R", "S", "True"}, {fields(0), fields(7), fields(8), fields(15), fields(16), fields(17), fields(19)})
            Assert.Equal({"RedButton.jpg", "7"}, {fields(25), fields(31)})
            Assert.Equal(7, intIterations)
            Assert.False(blnLogResults)
            Assert.Equal("RedButton.jpg", imgPicturesFileName(1))
            Assert.Equal(New Size(280, 280), imgPictures(1).Size)
            Assert.Equal(New Size(280, 280), main.RoundButton1.Size)
            Assert.True(main.tmrMove.Enabled)
        End Using
    End Sub

    ''' <summary>
    ''' Cancel must leave the setup file as it was and keep the loaded iteration count even though 9
    ''' was typed; the main window's question after it is answered "No".
    ''' </summary>
    <Fact>
    Public Sub CancelKeepsTheSetupFile()
        Dim setup As String = Path.Combine(NewStorage(), "SAG3_Setup.txt")
        Dim before As String = File.ReadAllText(setup)
        Using main As Form1 = OpenGame()
            FromMenu(Of frmConfiguration)(main.ConfigurationChangesToolStripMenuItem, Sub(c)
                                c.txtIterations.Text = "9"
                                c.btnCancel.PerformClick()
                            End Sub, "No")
        End Using
        Assert.Equal(before, File.ReadAllText(setup))
        ' 10 is the count loaded from the unchanged setup copy, so the typed 9 never reached the
        ' global.
        Assert.Equal(10, intIterations)
    End Sub

    ''' <summary>
    ''' A new storage folder given on OK gets the shipped files copied in and becomes the folder
    ''' saved in the settings store and held in glbStorageFolder.
    ''' </summary>
    <Fact>
    Public Sub NewStorageFolderGetsTheFilesAndIsSaved()
        NewStorage()
        Dim moved As String = Path.Combine(Path.GetTempPath(), "sg3-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(moved)
        Using main As Form1 = OpenGame()
            FromMenu(Of frmConfiguration)(main.ConfigurationChangesToolStripMenuItem, Sub(c)
                                c.txtStorageFolder.Text = moved
                                c.btnOK.PerformClick()
                            End Sub, "No")
        End Using
        For Each copied As String In {"Background/Background1.jpg", "Buttons/RedButton.jpg", "Questions/SAG3_Questions.txt",
                                      "Sounds/Winner.wav", "SAG3_Setup.txt", "SAG3_SetupOriginal.txt"}
            Assert.True(File.Exists(Path.Combine(moved, copied)), copied)
        Next
        ' The default "*" makes a missing settings entry fail the comparison instead of matching.
        Assert.Equal(moved, GetSetting("SimpleGame3", "Config", "Folder", "*"))
        Assert.Equal(moved, glbStorageFolder)
    End Sub

    ''' <summary>
    ''' Add copies a chosen file into the Background or Buttons folder and Delete removes the
    ''' selected row's file; the folder listings after Cancel show these changes are not undone. The
    ''' two Choosing answers come after the work and before the closing "No", so they answer the two
    ''' file dialogs in the order the Add buttons open them.
    ''' </summary>
    <Fact>
    Public Sub PicturesAreAddedFromElsewhereAndDeleted()
        Dim folder As String = NewStorage()
        Dim elsewhere As String = Path.Combine(Path.GetTempPath(), "sg3-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(elsewhere)
        File.Copy(Path.Combine(folder, "Background", "Background1.jpg"), Path.Combine(elsewhere, "Beach.jpg"))
        File.Copy(Path.Combine(folder, "Buttons", "BlueButton.jpg"), Path.Combine(elsewhere, "Star.jpg"))
        Using main As Form1 = OpenGame()
            FromMenu(Of frmConfiguration)(main.ConfigurationChangesToolStripMenuItem, Sub(c)
                                c.btnAdd.PerformClick()
                                c.btnAdd1A.PerformClick()
                                ' Each added file lands after the rows already there: row 1 of
                                ' dgv1 and row 2 of dgv1A.
                                Assert.Equal("Beach.jpg", c.dgv1.Rows(1).Cells(0).Value)
                                Assert.Equal("Star.jpg", c.dgv1A.Rows(2).Cells(0).Value)
                                c.dgv1.ClearSelection()
                                c.dgv1.Rows(0).Selected = True
                                c.btnDelete.PerformClick()
                                c.dgv1A.ClearSelection()
                                c.dgv1A.Rows(0).Selected = True
                                c.btnDelete1A.PerformClick()
                                c.btnCancel.PerformClick()
                            End Sub, "No", Choosing(Path.Combine(elsewhere, "Beach.jpg")), Choosing(Path.Combine(elsewhere, "Star.jpg")))
        End Using
        Assert.Equal({"Beach.jpg"}, Directory.GetFiles(Path.Combine(folder, "Background")).Select(AddressOf Path.GetFileName))
        ' Sorted because Directory.GetFiles gives no set order; the Background listing holds one
        ' file, so it needs no sorting.
        Assert.Equal({"BlueButton.jpg", "Star.jpg"}, Directory.GetFiles(Path.Combine(folder, "Buttons")).Select(AddressOf Path.GetFileName).OrderBy(Function(n) n))
    End Sub

    ''' <summary>
    ''' A background added, and left as the only row by deleting row 0 before OK, becomes
    ''' strPictures(0), and after "Yes" the main window's picture box shows an image.
    ''' </summary>
    <Fact>
    Public Sub BackgroundAddedOnTheScreenIsShownWhenTheGameStartsAfterOk()
        Dim folder As String = NewStorage()
        Dim beach As String = Path.Combine(Path.GetTempPath(), "sg3-" & Guid.NewGuid().ToString("N") & ".jpg")
        File.Copy(Path.Combine(folder, "Background", "Background1.jpg"), beach)
        Using main As Form1 = OpenGame()
            FromMenu(Of frmConfiguration)(main.ConfigurationChangesToolStripMenuItem, Sub(c)
                                c.btnAdd.PerformClick()
                                c.dgv1.ClearSelection()
                                c.dgv1.Rows(0).Selected = True
                                c.btnDelete.PerformClick()
                                c.btnOK.PerformClick()
                            End Sub, "Yes", Choosing(beach))
            Assert.Equal(Path.GetFileName(beach), strPictures(0))
            Assert.NotNull(main.pb1.Image)
        End Using
    End Sub

    ''' <summary>
    ''' NewStorage(30, "pw") puts "pw" into setup field 30, which the test uses as the password for
    ''' both menus. A wrong guess gets a message answered "No", then "No" for the main window; the
    ''' right one opens frmQuestions, whose Cancel is followed by a "Yes" box and a "No" box.
    ''' </summary>
    <Fact>
    Public Sub PasswordGuardsConfigurationAndQuestions()
        Dim setup As String = Path.Combine(NewStorage(30, "pw"), "SAG3_Setup.txt")
        Dim before As String = File.ReadAllText(setup)
        Using main As Form1 = OpenGame()
            Answering(Sub() main.ConfigurationChangesToolStripMenuItem.PerformClick(),
                      Typing("guess"), Reading("Configuration password is incorrect", "No"), Press("No"))
            Answering(Sub() main.AddModifyQuestionsToolStripMenuItem.PerformClick(),
                      Typing("pw"), Sub(f) DirectCast(f, frmQuestions).btnCancel.PerformClick(), Press("Yes"), Press("No"))
        End Using
        Assert.Equal(before, File.ReadAllText(setup))
    End Sub

    ''' <summary>
    ''' Runs the four setup-file menu items in turn: delete, restore from the shipped original, back
    ''' up, and restore from that backup.
    ''' </summary>
    <Fact>
    Public Sub ConfigurationFileIsDeletedRestoredBackedUpAndRestoredFromBackup()
        Dim setup As String = Path.Combine(NewStorage(), "SAG3_Setup.txt")
        Dim original As String = File.ReadAllText(Path.Combine(Path.GetDirectoryName(setup), "SAG3_SetupOriginal.txt"))
        Using main As Form1 = OpenGame()
            Answering(Sub() main.DeleteConfigurationFileToolStripMenuItem.PerformClick(), Press("Yes"))
            Assert.False(File.Exists(setup))
            Answering(Sub() main.RestoreFromOriginalConfigurationToolStripMenuItem.PerformClick(), Press("Yes"), Reading("File has been restored"))
            Assert.Equal(original, File.ReadAllText(setup))
            ' Marker text is written before the backup and the file is emptied before the restore,
            ' so the final content can only have come from the backup.
            File.WriteAllText(setup, "backed up")
            Answering(Sub() main.BackupConfigurationToolStripMenuItem.PerformClick(), Reading("File has been Backed up"))
            File.WriteAllText(setup, "")
            Answering(Sub() main.RestoreFromLastBakupOfConfigurationToolStripMenuItem.PerformClick(), Press("Yes"), Reading("File has been restored"))
            Assert.Equal("backed up", File.ReadAllText(setup))
        End Using
    End Sub

    ''' <summary>
    ''' Without a setup file the game plays with the settings it starts with, which the module's
    ''' initializer, run again here, sets as at a start of the program.
    ''' </summary>
    <Fact>
    Public Sub DefaultGameLooksForCyanAndAsksAShippedQuestion()
        File.Delete(Path.Combine(NewStorage(), "SAG3_Setup.txt"))
        ' Run before OpenGame so that the form loads from the reset values, not from those an
        ' earlier test left behind.
        GetType(GeneralModules).TypeInitializer.Invoke(Nothing, Nothing)
        Using main As Form1 = OpenGame()
            Assert.Equal("Animals", main.lblQuestionGroup.Text)
            main.btnStart.PerformClick()
            ' The button only appears once the game's timers have run, so messages are pumped
            ' until it is visible.
            RunUntil(Function() main.RoundButton1.Visible)
            Assert.Equal(Color.Cyan, main.RoundButton1.BackColor)
            Answering(Sub() main.RoundButton1.PerformClick(), Press("Bypass"))
            Assert.Equal(1, intSuccessfulButtonClicks)
        End Using
    End Sub

    ''' <summary>
    ''' Works in frmSounds' grid, whose column 5 lists the five sound files in row order. Column 4
    ''' of row 4 deletes Winner.wav, column 3 restores it from WinnerOriginal.wav, and column 2 of
    ''' row 0 replaces correct.wav with the file the Choosing answer picks; column 1 of row 4 is
    ''' only checked to raise no unanswered box.
    ''' </summary>
    <Fact>
    Public Sub SoundsArePlayedChangedRestoredAndDeleted()
        Dim sounds As String = Path.Combine(NewStorage(), "Sounds")
        Dim other As String = Path.Combine(Path.GetTempPath(), "sg3-" & Guid.NewGuid().ToString("N") & ".wav")
        File.WriteAllBytes(other, {1, 2, 3})
        Using main As Form1 = OpenGame()
            Answering(Sub() main.ChangeSoundsUsedToolStripMenuItem.PerformClick(),
                      Sub(f)
                          Dim s As frmSounds = DirectCast(f, frmSounds)
                          Assert.Equal({"correct.wav", "incorrect.wav", "CorrectButton.wav", "WrongButton.wav", "Winner.wav"},
                                       Enumerable.Range(0, 5).Select(Function(i) CStr(s.dgv1.Rows(i).Cells(5).Value)))
                          ClickCell(s.dgv1, 1, 4)
                          ClickCell(s.dgv1, 4, 4)
                          Assert.False(File.Exists(Path.Combine(sounds, "Winner.wav")))
                          ClickCell(s.dgv1, 3, 4)
                          Assert.Equal(File.ReadAllBytes(Path.Combine(sounds, "WinnerOriginal.wav")), File.ReadAllBytes(Path.Combine(sounds, "Winner.wav")))
                          ClickCell(s.dgv1, 2, 0)
                          Assert.Equal({CByte(1), CByte(2), CByte(3)}, File.ReadAllBytes(Path.Combine(sounds, "correct.wav")))
                          s.btnClose.PerformClick()
                      End Sub, Choosing(other))
        End Using
    End Sub

    ''' <summary>
    ''' Choosing correct.wav as its own replacement brings a "not been changed" message, and the
    ''' file must still exist afterwards.
    ''' </summary>
    <Fact>
    Public Sub PickingTheStoredSoundItselfKeepsIt()
        Dim correct As String = Path.Combine(NewStorage(), "Sounds", "correct.wav")
        Using main As Form1 = OpenGame()
            Answering(Sub() main.ChangeSoundsUsedToolStripMenuItem.PerformClick(),
                      Sub(f)
                          ClickCell(DirectCast(f, frmSounds).dgv1, 2, 0)
                          DirectCast(f, frmSounds).btnClose.PerformClick()
                      End Sub, Choosing(correct), Reading("File name has not been changed"))
        End Using
        Assert.True(File.Exists(correct))
    End Sub

    ''' <summary>
    ''' Each results line has 13 tilde-separated fields, the last one empty, and grid column n shows
    ''' field n: 12.345 appears rounded to one decimal as 12.3. The second line, which has an empty
    ''' group field, still loads as row 1.
    ''' </summary>
    <Fact>
    Public Sub ResultsListsTheLoggedGames()
        Dim results As String = Path.Combine(NewStorage(), "SAG3_Results.txt")
        File.WriteAllText(results, "Ann~1/2/2026 10:00:00~12.345~20~Sums~2~20~2~1~2~2~0~" & vbCrLf & "Bob~1/3/2026 11:00:00~8~0~~0~0~0~3~1~0~0~" & vbCrLf)
        Using main As Form1 = OpenGame()
            Answering(Sub() main.ResultsToolStripMenuItem.PerformClick(),
                      Sub(f)
                          Dim r As frmResults = DirectCast(f, frmResults)
                          Assert.Equal({"Ann", "12.3", "Sums", "0"}, {r.dgv1.Rows(0).Cells(0).Value, r.dgv1.Rows(0).Cells(2).Value, r.dgv1.Rows(0).Cells(4).Value, r.dgv1.Rows(0).Cells(11).Value})
                          Assert.Equal("Bob", r.dgv1.Rows(1).Cells(0).Value)
                          r.btnOK.PerformClick()
                      End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ResultsFileOfTheWrongShapeIsDeleted()
        Dim results As String = Path.Combine(NewStorage(), "SAG3_Results.txt")
        ' With only four fields, the line fails the shape check, so the file is deleted with a
        ' message, and the results window still opens and is closed with OK.
        File.WriteAllText(results, "Ann~1/2/2026 10:00:00~12~20" & vbCrLf)
        Using main As Form1 = OpenGame()
            Answering(Sub() main.ResultsToolStripMenuItem.PerformClick(),
                      Reading("Results File invalid format - file deleted"), Sub(f) DirectCast(f, frmResults).btnOK.PerformClick())
        End Using
        Assert.False(File.Exists(results))
    End Sub
End Class
