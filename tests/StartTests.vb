Public Class StartTests

    <Fact>
    Public Sub FirstStartSetsUpTheStorageFolderAndShowsTheMainWindow()
        glbProgramDataFolder = Path.Combine(Path.GetTempPath(), "sg3-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(glbProgramDataFolder)
        SaveSetting("SimpleGame3", "Config", "Folder", "*")
        Using main As Form1 = OpenGame()
            Dim folder As String = Path.Combine(glbProgramDataFolder, "SimpleGame3")
            For Each shipped As String In {"Background/Background1.jpg", "Buttons/RedButton.jpg", "Questions/SAG3_Questions.txt",
                                           "Questions/SAG3_QuestionsOriginal.txt", "Sounds/Winner.wav", "Sounds/WinnerOriginal.wav",
                                           "SAG3_Setup.txt", "SAG3_SetupOriginal.txt"}
                Assert.True(File.Exists(Path.Combine(folder, shipped)), shipped)
            Next
            Assert.True(Directory.Exists(Path.Combine(folder, "Data")))
            Assert.Equal(folder, GetSetting("SimpleGame3", "Config", "Folder", "*").Replace("\", "/"))
            Assert.Equal("S3", GetSetting("SimpleGame3", "Registration", "ProductCode", ""))
            Assert.True(main.Visible)
            Assert.Equal("Animals", main.lblQuestionGroup.Text)
            Assert.Equal(3, intNoOfQuestions)
        End Using
    End Sub
End Class
