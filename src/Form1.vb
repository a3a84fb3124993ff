' Runs a click-the-moving-button game on a Windows form, over a picture or video background. At
' load it finds a storage folder from a registry setting, checks that it can write there, builds
' subfolders and copies in starter files. It then reads one comma-separated setup line into shared
' globals that the rest of the form uses. Start_Game resets the counters and starts tmrMove and
' tmrElapsed. Each tmrMove tick moves and restyles the button and may set blnStop, which the next
' tick or the next button click turns into Stop_Game. Video goes through MCI command strings under
' the single alias "movie", so each new file must follow a close; the menu handlers manage setup
' and question files in the storage folder.
Imports System.IO

Public Class Form1
    ''' <summary>
    ''' Holds the full path of the current video, wrapped in double quotes, for the MCI open
    ''' command.
    ''' </summary>
    Dim filename As String
    ''' <summary>
    ''' Sent with "setaudio movie volume to" each time a video is opened.
    ''' </summary>
    Dim intVolume As Integer = 1000
    ''' <summary>
    ''' ANSI MCI entry point that takes a text command. Only getDefaultSize and IsPlaying pass a
    ''' reply buffer and its length; every other call passes 0 and ignores the reply.
    ''' </summary>
    Private Declare Function mciSendString Lib "winmm.dll" Alias "mciSendStringA" (ByVal lpstrCommand As String, ByVal lpstrReturnString As String, ByVal uReturnLength As Integer, ByVal hwndCallback As Integer) As Integer

    ''' <summary>
    ''' Startup order matters: the storage folder must be settled before LoadQuestionsTables and
    ''' Update_Default_Settings read from it, and the configuration dialog runs before the settings
    ''' are read so a folder chosen there is picked up.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim blnSetupFolder As Boolean = False
        Me.WindowState = FormWindowState.Maximized
        ' Gives slot 0 a colour before any setup file exists; Update_Default_Settings overwrites
        ' it when a valid setup line is read.
        clrBackColor(0) = Color.Cyan


        'Generate procuct code
        RegistrationRoutines()
        ' The decoded code is the application key for GetSetting and SaveSetting.
        ' Update_Default_Settings decodes it the same way, so both read the same stored folder.
        Dim ProductCode As String = DecodeProductCode(glbProductCode)


        'set up required folder on local drive or program data folder
        glbStorageFolder = GetSetting(ProductCode, "Config", "Folder", "*")
        ' "*" is the default passed to GetSetting, so getting it back means no folder has been
        ' stored yet, as on first run.
        If glbStorageFolder = "*" Then
            'folder not defined for program - set up for current folder or in Program Data
            If LCase(Trim(My.Application.Info.DirectoryPath).Substring(0, 3)) = "v:\" Then
                'running in a virtual drive - store in application folder
                glbStorageFolder = My.Application.Info.DirectoryPath
            Else
                'running on a local drive
                glbStorageFolder = glbProgramDataFolder & "\SimpleGame3"
                ' Creates the program's own folder under program data so the write test below has
                ' a place to write.
                If Not (Directory.Exists(glbStorageFolder)) Then
                    Directory.CreateDirectory(glbStorageFolder)
                End If
            End If

            'now make sure we can set up the files here
            If Directory.Exists(glbStorageFolder) Then
                'see if folder works for storing results
                Try
                    ' Writing and closing an empty test.txt shows the folder accepts writes. Any
                    ' exception leaves blnSetupFolder False, which later opens the configuration
                    ' dialog.
                    Dim writer As New System.IO.StreamWriter(glbStorageFolder & "\test.txt", False)
                    writer.Close()
                    blnSetupFolder = True
                Catch ex As Exception
                    blnSetupFolder = False
                End Try

                'set up folder structure on local computer and copy existing files
                Dim fullPath As String
                ' The subfolders must exist before the copies below fill them. The block after
                ' this If repeats the creation for folders that were stored earlier.
                fullPath = glbStorageFolder & "\Background"
                If Not (Directory.Exists(fullPath)) Then
                    Directory.CreateDirectory(fullPath)
                End If
                fullPath = glbStorageFolder & "\Buttons"
                If Not (Directory.Exists(fullPath)) Then
                    Directory.CreateDirectory(fullPath)
                End If
                fullPath = glbStorageFolder & "\Questions"
                If Not (Directory.Exists(fullPath)) Then
                    Directory.CreateDirectory(fullPath)
                End If
                fullPath = glbStorageFolder & "\Sounds"
                If Not (Directory.Exists(fullPath)) Then
                    Directory.CreateDirectory(fullPath)
                End If
                fullPath = glbStorageFolder & "\Data"
                If Not (Directory.Exists(fullPath)) Then
                    Directory.CreateDirectory(fullPath)
                End If

                'copy the initial files over
                CopyFilesOnlyWithWildCard(My.Application.Info.DirectoryPath & "\Background\", "*.*", glbStorageFolder & "\Background")
                CopyFilesOnlyWithWildCard(My.Application.Info.DirectoryPath & "\Buttons\", "*.*", glbStorageFolder & "\Buttons")
                CopyFilesOnlyWithWildCard(My.Application.Info.DirectoryPath & "\Questions\", "*.*", glbStorageFolder & "\Questions")
                CopyFilesOnlyWithWildCard(My.Application.Info.DirectoryPath & "\Sounds\", "*.*", glbStorageFolder & "\Sounds")
                CopyFilesOnlyWithWildCard(My.Application.Info.DirectoryPath & "\Data\", "*.*", glbStorageFolder & "\Data")
                ' Copies every file matching SAG3_Setup*.txt from the install root into the
                ' storage root. The restore menu items later rely on SAG3_SetupOriginal.txt being
                ' there.
                CopyFilesOnlyWithWildCard(My.Application.Info.DirectoryPath & "\", "SAG3_Setup*.txt", glbStorageFolder)
                ' The folder is stored only after it has been filled, so the next launch takes the
                ' Else branch and just tests the stored folder.
                SaveSetting(ProductCode, "Config", "Folder", glbStorageFolder)
            End If

        Else
            'folder defined -check it still exists


            If Not (Directory.Exists(glbStorageFolder)) Then
                'do nothing - this error will be processed later
                blnSetupFolder = False
            Else
                'see if folder works for storing results
                Try
                    ' Same write test as above, for a folder that was stored on an earlier run.
                    Dim writer As New System.IO.StreamWriter(glbStorageFolder & "\test.txt", False)
                    writer.Close()
                    blnSetupFolder = True
                Catch ex As Exception
                    blnSetupFolder = False
                End Try
            End If
        End If

        'folder should now be all setup - 
        'create folders if they dont already exist
        If blnSetupFolder Then
            ' Runs only for a writable folder. It rebuilds any subfolder that has gone missing
            ' since the folder was stored.
            Dim fullPath As String
            fullPath = glbStorageFolder & "\Background"
            If Not (Directory.Exists(fullPath)) Then
                Directory.CreateDirectory(fullPath)
            End If
            fullPath = glbStorageFolder & "\Buttons"
            If Not (Directory.Exists(fullPath)) Then
                Directory.CreateDirectory(fullPath)
            End If
            fullPath = glbStorageFolder & "\Questions"
            If Not (Directory.Exists(fullPath)) Then
                Directory.CreateDirectory(fullPath)
            End If
            fullPath = glbStorageFolder & "\Sounds"
            If Not (Directory.Exists(fullPath)) Then
                Directory.CreateDirectory(fullPath)
            End If
            fullPath = glbStorageFolder & "\Data"
            If Not (Directory.Exists(fullPath)) Then
                Directory.CreateDirectory(fullPath)
            End If
        End If

        'now load questions tables
        LoadQuestionsTables()

        'if bad running folder - show configuration screen
        If Not (blnSetupFolder) Then
            ' ShowDialog blocks Load until the configuration form closes. Update_Default_Settings
            ' then re-reads the stored folder, so a new choice made there takes effect.
            MsgBox("Startup Default work folder does not have permissions to store files." & vbNewLine &
                   "Setup location for work folder using the configuration.")
            Dim FormToCall As New frmConfiguration
            FormToCall.ShowDialog()
        End If

        'set form up
        Update_Default_Settings()
        Get_Pictures()
        SetupScreen()
        ' Restarts the background list at its first entry. Start_Game's call to SetupNextPicture
        ' begins here.
        intCurrentPicture = 0

        ' In one-target mode the modal frmLookFor is shown before play begins.
        If blnOneColorOnly Then
            Dim FormToCall As New frmLookFor
            FormToCall.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Reads the stored folder again, falling back to the install directory rather than program
    ''' data, and saves that fallback. It then loads the first line of SAG3_Setup.txt into the
    ''' globals, loads the button images and finishes with SetupScreen.
    ''' </summary>
    Private Sub Update_Default_Settings()

        'check programdataa location is set - default it if it is not
        Dim ProductCode As String = DecodeProductCode(glbProductCode)
        ' Read again because the configuration dialog opened from Load may have changed the stored
        ' folder.
        glbStorageFolder = GetSetting(ProductCode, "Config", "Folder", "*")
        If glbStorageFolder = "*" Then
            'not found - set it for current folder
            glbStorageFolder = My.Application.Info.DirectoryPath
            SaveSetting(ProductCode, "Config", "Folder", glbStorageFolder)
        End If

        'check settings file is present and set variables
        Dim Line As String
        Dim LineArray() As String
        ' A missing file leaves Line as Nothing, so the globals keep their current values and only
        ' SetupScreen runs.
        If Not (System.IO.File.Exists(glbStorageFolder & "\SAG3_Setup.txt")) Then
            Line = Nothing
        Else
            Dim oRead As IO.StreamReader
            oRead = New IO.StreamReader(glbStorageFolder & "\SAG3_Setup.txt")
            ' Only the first line is read; the whole configuration lives on that line.
            Line = oRead.ReadLine
            oRead.Close()
            Application.DoEvents()
        End If

        'no file though - we can use default
        If Not (Line Is Nothing) Then
            LineArray = Split(Line, ",")
            ' Exactly 32 fields are required: 0 colour count, 1-6 ARGB colours, 7 one-target flag,
            ' 8 one-based target slot, 9 seconds, 10-12 and 14 display and log flags, 13 group, 15
            ' size, 16 question order, 17 colour order, 18-23 picture flags, 24-29 picture names,
            ' 30 password, 31 iterations. Any other count deletes the file.
            If LineArray.Length <> 32 Then
                MsgBox("Setup Screen File invalid format - file deleted")
                System.IO.File.Delete(glbStorageFolder & "\SAG3_Setup.txt")
                Application.DoEvents()
            Else
                ' set up the variables
                intColorsToUse = LineArray(0)
                blnOneColorOnly = LineArray(7)
                ' The field is one-based and the arrays use slots 0-5, so a stored "3" selects
                ' slot 2.
                intOneColorToUse = CInt(LineArray(8)) - 1
                dblSeconds = LineArray(9)
                blnShowCurrentScore = CBool(Trim(LineArray(10)))
                blnShowEndScore = CBool(Trim(LineArray(11)))
                blnShowAnswers = CBool(Trim(LineArray(12)))
                strGroupLevel = Trim(LineArray(13))
                blnLogResults = CBool(Trim(LineArray(14)))
                strButtonSize = LineArray(15)
                strQuestionSequence = LineArray(16)
                strColorSequence = LineArray(17)
                strConfigPassword = LineArray(30)
                ' An empty field gives 0 iterations. In tmrMove_Tick the first counted tick then
                ' reaches 1, which is at least 0, so the stop flag is set at once.
                If LineArray(31) = "" Then
                    intIterations = 0
                Else
                    intIterations = LineArray(31)
                End If

                Dim imgToBeResized As Image
                Dim intCounter As Integer
                For intCounter = 0 To 5
                    ' Slot i takes its colour from field i+1, its picture flag from field i+18 and
                    ' its file name from field i+24; for example, slot 0 uses fields 1, 18 and 24.
                    ' The colour field holds a packed ARGB integer.
                    clrBackColor(intCounter) = Color.FromArgb(LineArray(intCounter + 1))
                    blnUsePictures(intCounter) = Trim(LineArray(intCounter + 18))
                    ' An empty name forces colour mode for the slot, whatever the picture flag
                    ' field said.
                    If Len(LineArray(intCounter + 24)) = 0 Then
                        blnUsePictures(intCounter) = False
                        imgPicturesFileName(intCounter) = Nothing
                    ElseIf File.Exists(glbStorageFolder & "\Buttons\" & LineArray(intCounter + 24)) = True Then
                        imgPicturesFileName(intCounter) = LineArray(intCounter + 24)
                        ' Image.FromFile keeps the source file open until the image is disposed.
                        ' That is why the loaded original is disposed once it has been resized.
                        imgToBeResized = Image.FromFile((glbStorageFolder & "\Buttons\" & imgPicturesFileName(intCounter)).Replace("\", IO.Path.DirectorySeparatorChar))
                        ' Images are made the same square size as the button that SetupScreen
                        ' sets: S is 80, M is 180 and L is 280 pixels. Any other size code leaves
                        ' the slot's previous image in place.
                        Select Case strButtonSize
                            Case "S"
                                imgPictures(intCounter) = ResizeImage(imgToBeResized, 80, 80)
                            Case "M"
                                imgPictures(intCounter) = ResizeImage(imgToBeResized, 180, 180)
                            Case "L"
                                imgPictures(intCounter) = ResizeImage(imgToBeResized, 280, 280)
                        End Select
                        imgToBeResized.Dispose()
                    Else
                        ' A named file that is missing from the Buttons folder also forces colour
                        ' mode for the slot.
                        blnUsePictures(intCounter) = False
                    End If
                Next
                imgToBeResized = Nothing

                'populate random values
                BuildRandomColors()
            End If
            LineArray = Nothing
        End If
        ' Runs whether the file was missing, rejected or read, so the controls always match
        ' whatever the globals now hold.
        SetupScreen()
    End Sub

    ''' <summary>
    ''' Applies the globals to the controls. It restarts the colour sequence at slot 0, sizes the
    ''' button, loads the chosen question group and refreshes the random tables. Start_Game calls it
    ''' after every reset.
    ''' </summary>
    Private Sub SetupScreen()
        ' set up the variables

        'set various controls visible or not
        intClrCount = 0
        If blnShowEndScore = True Then
            btnShowResults.Visible = True
        Else
            btnShowResults.Visible = False
        End If

        If blnShowCurrentScore = True Then
            lblCurrentScore.Visible = True
            txtcurrentscore.Visible = True
        Else
            lblCurrentScore.Visible = False
            txtcurrentscore.Visible = False
        End If

        ' Matches the image sizes in Update_Default_Settings. An unknown size code leaves the
        ' button at its current size.
        Select Case strButtonSize
            Case "S"
                RoundButton1.Width = 80
                RoundButton1.Height = 80
            Case "M"
                RoundButton1.Width = 180
                RoundButton1.Height = 180
            Case "L"
                RoundButton1.Width = 280
                RoundButton1.Height = 280
        End Select
        ' An empty group means no questions. AskQuestions and tmrMove_Tick test the same string to
        ' choose between question play and counting iterations.
        If Trim(strGroupLevel) = "" Then
            intMaximumScore = 0
            lblQuestionGroup.Text = "No question groups requested"
            strQuestionGroup = ""
        Else
            'set up the required group level - check it exists first
            Dim intGrp As Integer = 0
            ' The code treats 9999 as "no such group". In that case the label, maximum score and
            ' group name keep their previous values.
            intGrp = DoesGroupExist(strGroupLevel)
            If intGrp <> 9999 Then
                Dim GroupFields() As String
                ' A group record has "~"-separated fields. Field 0 is the key passed to
                ' LoadQuestionsForOneGroup, field 1 is the display name that is also written to
                ' the results log, and field 2 is the maximum score that AskQuestions compares
                ' against.
                GroupFields = Split(QGT(intGrp), "~")
                intMaximumScore = GroupFields(2)
                lblQuestionGroup.Text = GroupFields(1)
                strQuestionGroup = GroupFields(1)
                LoadQuestionsForOneGroup(Trim(GroupFields(0)))
            End If
        End If
        blnBypassQuestionUsed = False

        'populate random values
        BuildRandomColors()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Shows the background at intCurrentPicture and advances the index. A jpg goes into pb1 as a
    ''' bitmap; an avi or wmv plays through MCI as a child window of pb1.
    ''' </summary>
    Private Sub SetupNextPicture()
        'ensure it is not blank
        If strPictures(intCurrentPicture) = "" Then
            ' A blank name marks the end of the list. For example, with pictures at 0-2, index 3
            ' is blank and play wraps to 0.
            intCurrentPicture = 0
        End If

        'if at end reset to the start
        If intCurrentPicture = 99 Then
            intCurrentPicture = 0
        End If

        ' Any failure while loading or opening is swallowed, so the current background simply
        ' stays as it was.
        Try
            If strPictures(intCurrentPicture) <> "" Then
                If File.Exists(glbStorageFolder & "\Background\" & strPictures(intCurrentPicture)) = True Then

                    ' The type comes from the last three characters, ignoring case, so "Beach.JPG"
                    ' takes this branch. Names ending in anything other than jpg, avi or wmv match
                    ' neither branch, and the index does not advance.
                    If LCase(Strings.Right(strPictures(intCurrentPicture), 3)) = "jpg" Then
                        'jpg file
                        'change pb1 to picture box
                        mciSendString("close movie", 0, 0, 0)
                        pb1.SendToBack()
                        ' Disposing the old bitmap frees its memory before the new file is loaded.
                        If pb1.Image IsNot Nothing Then pb1.Image.Dispose()
                        pb1.Image = Nothing
                        pb1.SizeMode = PictureBoxSizeMode.StretchImage
                        pb1.BackgroundImageLayout = ImageLayout.Tile
                        pb1.Image = New Bitmap((glbStorageFolder & "\Background\" & strPictures(intCurrentPicture)).Replace("\", IO.Path.DirectorySeparatorChar))

                        'increase for next iteratation
                        intCurrentPicture = intCurrentPicture + 1
                        Application.DoEvents()


                    ElseIf LCase(Strings.Right(strPictures(intCurrentPicture), 3)) = "avi" Or LCase(Strings.Right(strPictures(intCurrentPicture), 3)) = "wmv" Then
                        'avi file play it

                        'change pb1 to picture box
                        Dim startPoint As Integer = 0
                        ' MCI lets an alias be open only once, so the previous "movie" must be
                        ' closed before the next open can succeed.
                        mciSendString("close movie", 0, 0, 0)
                        pb1.Image = Nothing
                        pb1.SizeMode = PictureBoxSizeMode.Zoom
                        pb1.SendToBack()

                        'make movie full screen on the picturebox control
                        Dim startX As Integer
                        Dim startY As Integer
                        Dim wid = pb1.Size.Width
                        Dim hei = pb1.Size.Height

                        'set up at correct location
                        mciSendString("put movie window at " & startX & " " & startY & " " & wid & " " & hei, 0, 0, 0)

                        'now open file
                        filename = glbStorageFolder & "\Background\" & strPictures(intCurrentPicture)
                        ' The quotes keep a path containing spaces together as one argument in the
                        ' MCI command.
                        filename = """" & filename & """"
                        ' Passing pb1's window handle as the parent, with style child, makes the
                        ' video draw inside the picture box rather than in its own window.
                        mciSendString("open " & filename & " type mpegvideo alias movie parent " & pb1.Handle.ToInt32() & " style child", 0, 0, 0)
                        mciSendString("setaudio movie volume to " & intVolume, 0, 0, 0)
                        ' Must come after open, because getDefaultSize asks the opened movie for
                        ' its source size.
                        SizeVideoWindow(pb1.Size)
                        'now play it
                        mciSendString("play movie from " & startPoint, 0, 0, 0)

                        'increase for next iteratation
                        intCurrentPicture = intCurrentPicture + 1
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Fits the video inside maxSize with its own aspect ratio and centres it. For a 640x480 source
    ''' in a 1000x600 box, the height would be 750, which is too tall, so it becomes 600 high by 800
    ''' wide at x 100. In a 1000x900 box, the height is 750 and y is 75.
    ''' </summary>
    Private Sub SizeVideoWindow(maxSize As Size)
        Dim defaultSize As Size = getDefaultSize()
        Dim aspect As Single = defaultSize.Width / defaultSize.Height

        Dim startX As Integer = 0, startY As Integer = 0

        Dim width As Integer = maxSize.Width
        ' width / aspect is a Single, and the assignment rounds it to an Integer.
        Dim height As Integer = width / aspect
        If height > maxSize.Height Then
            height = maxSize.Height
            width = height * aspect
            ' Integer division splits the spare width evenly. For example, (1000-800)\2 gives 100.
            startX = (maxSize.Width - width) \ 2
        Else
            startY = (maxSize.Height - height) \ 2
        End If

        mciSendString("put movie window at " & startX & " " & startY & " " & width & " " & height, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' Asks MCI for the source rectangle of the open movie. The reply holds four space-separated
    ''' numbers, and the third and fourth are the width and height, so "0 0 640 480" gives 640x480.
    ''' The buffer is filled with 128 spaces so the call has room to write the reply.
    ''' </summary>
    Public Function getDefaultSize() As Size
        Dim r As String = Space(128)
        mciSendString("where movie source", r, 128, 0)
        Dim sizeParts() As String = Split(r, " ")
        Return New Size(sizeParts(2), sizeParts(3))
    End Function

    ''' <summary>
    ''' Each tick hides the button, moves it, picks its colour or picture, counts target
    ''' appearances, then shows it again and re-arms the timer. A stop flagged on one tick takes
    ''' effect on the next, so the last counted appearance stays on screen for one full interval.
    ''' </summary>
    Private Sub tmrMove_Tick(sender As Object, e As EventArgs) Handles tmrMove.Tick
        If blnStop Then
            Stop_Game()
            Return
        End If

        tmrMove.Enabled = False
        RoundButton1.Visible = False
        Try
            Dim r As New Random
            ' The exclusive upper bound keeps the whole button inside pb1. If pb1 is smaller than
            ' the button, Next throws, and the Catch skips the rest of this block for the tick.
            Dim y = r.Next(0, pb1.Height - RoundButton1.Height)
            Dim x = r.Next(0, pb1.Width - RoundButton1.Width)
            RoundButton1.Left = x
            RoundButton1.Top = y

            ' Restarts a finished background video from the start. When no video is open the
            ' status is not "playing", so the play command is sent anyway.
            If Not IsPlaying() Then
                mciSendString("play movie from 0", 0, 0, 0)
            End If

            ' "S" cycles through slots 0 to intColorsToUse-1 in order; with 3 colours the slots go
            ' 0, 1, 2, 0 and so on. Any other value draws from the 120-entry random tables that
            ' BuildRandomColors fills.
            If strColorSequence = "S" Then

                If Not (blnUsePictures(intClrCount)) Then
                    'set up colors if we have it set up
                    RoundButton1.BackColor = clrBackColor(intClrCount)
                    RoundButton1.Tag = ""
                    RoundButton1.Image = Nothing
                Else
                    'set up pictures if we have it set up and are using them
                    RoundButton1.Image = imgPictures(intClrCount)
                    ' The Tag carries the picture's file name, and colour buttons get an empty
                    ' Tag. The stop count and RoundButton1_Click use this to tell pictures from
                    ' colours and to match the target picture.
                    RoundButton1.Tag = imgPicturesFileName(intClrCount)
                End If
                intClrCount = intClrCount + 1
                If intClrCount > (intColorsToUse - 1) Then
                    intClrCount = 0
                End If

            Else
                ' Next(0, 120) returns 0 to 119, which covers every index of the random tables.
                intClrCount = r.Next(0, 120)

                If Not (blnPictureRandom(intClrCount)) Then
                    'set up colors if we have it set up
                    RoundButton1.BackColor = clrColorRandom(intClrCount)
                    RoundButton1.Tag = ""
                    RoundButton1.Image = Nothing

                Else
                    'set up pictures if we have it set up and are using them
                    RoundButton1.Image = imgImageRandom(intClrCount)
                    RoundButton1.Tag = imgImageFilenameRandom(intClrCount)

                End If

            End If
        Catch ex As Exception

        End Try


        'see if we have finished the timer count
        If strGroupLevel = "" Then
            If blnOneColorOnly Then
                If RoundButton1.Tag = "" Then
                    ' A colour button counts only when its BackColor equals the target slot's
                    ' colour.
                    If RoundButton1.BackColor = clrBackColor(intOneColorToUse) Then

                        'if button has been created with this color, count it as one it has tro look for
                        intCountIterations = intCountIterations + 1
                        If intCountIterations >= intIterations Then
                            blnStop = True
                        End If
                    End If
                Else
                    'if button has been created with this picture, count it as one it has to look for
                    If RoundButton1.Tag = imgPicturesFileName(intOneColorToUse) Then
                        intCountIterations = intCountIterations + 1
                        If intCountIterations >= intIterations Then
                            blnStop = True
                        End If
                    End If
                End If
            Else
                'increase count and see if we have finished the timer
                intCountIterations = intCountIterations + 1
                If intCountIterations >= intIterations Then
                    blnStop = True
                End If
            End If
        End If

        RoundButton1.Visible = True
        ' The interval is recomputed on every tick, so a changed dblSeconds takes effect on the
        ' next move; for example, 1.5 gives 1500 ms.
        tmrMove.Interval = CInt(dblSeconds * 1000)
        tmrMove.Enabled = True
    End Sub

    Private Sub ConfigurationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConfigurationToolStripMenuItem.Click


    End Sub

    ''' <summary>
    ''' Pausing tmrElapsed as well keeps the suspended time out of the recorded game time.
    ''' </summary>
    Private Sub btnSuspend_Click(sender As Object, e As EventArgs) Handles btnSuspend.Click
        tmrMove.Enabled = False
        tmrElapsed.Enabled = False
        mciSendString("pause movie", 0, 0, 0)
    End Sub

    Private Sub btnresume_Click(sender As Object, e As EventArgs) Handles btnresume.Click
        tmrMove.Enabled = True
        tmrElapsed.Enabled = True
        mciSendString("resume movie", 0, 0, 0)
    End Sub

    Private Sub btnStop_Click(sender As Object, e As EventArgs) Handles btnStop.Click
        Stop_Game()
    End Sub
    ''' <summary>
    ''' Stops both timers, hides the button and closes the video, then shows and/or logs results.
    ''' When both are enabled, the logging message replaces the earlier one, so the player sees
    ''' "recorded or cancelled".
    ''' </summary>
    Private Sub Stop_Game()
        Dim strEndgame As String = ""
        Dim blnCounterSet As Boolean
        tmrMove.Enabled = False
        tmrElapsed.Enabled = False
        RoundButton1.Visible = False
        mciSendString("close movie", 0, 0, 0)
        If blnShowEndScore Then
            blnCounterSet = True
            ShowResults()
            strEndgame = "Results have been shown."
        End If
        If blnLogResults Then
            blnCounterSet = True
            Record_Results()
            strEndgame = "Results have been recorded or cancelled."
        End If
        If Not blnCounterSet Then
            strEndgame = "Game has finished."
        End If

        ' The modal end-game form receives the message text built above.
        Dim FormToCall As New frmEndGame(strEndgame)
        FormToCall.ShowDialog()

    End Sub

    Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        Start_Game()
    End Sub

    ''' <summary>
    ''' Resets the per-game counters and shows the first background before enabling the timers. The
    ''' later resets of intCountIterations and blnStop still come before any tick, because timer
    ''' ticks only run on this UI thread once this method returns. SetupScreen then reloads the
    ''' question group and restarts the colour sequence.
    ''' </summary>
    Private Sub Start_Game()
        tmrMove.Enabled = False
        intClrCount = 0
        intCurrentScore = 0
        intQuestionsAsked = 0
        intNumberOfClicks = 0
        intSuccessfulButtonClicks = 0
        blnNoMoreQuestions = False
        intCorrectlyAnswered = 0
        intIncorrectlyAnswered = 0


        SetupNextPicture()
        tmrMove.Enabled = True
        dblElapsed = 0
        intCountIterations = 0
        blnStop = False
        tmrElapsed.Enabled = True
        SetupScreen()
    End Sub

    ''' <summary>
    ''' The timer stops and the button hides while the click is scored, so the button cannot move or
    ''' be clicked again in the meantime. Whether a click is a hit depends on one-target mode.
    ''' </summary>
    Private Sub RoundButton1_Click(sender As Object, e As EventArgs) Handles RoundButton1.Click
        tmrMove.Enabled = False
        RoundButton1.Visible = False
        'see if we should be stopping when the correct color is clicked
        ' should we stop it?
        If blnOneColorOnly = True Then

            'check for what we have to look for
            If blnUsePictures(intOneColorToUse) = False And clrBackColor(intOneColorToUse) = RoundButton1.BackColor Then
                'increase counters OK
                intSuccessfulButtonClicks = intSuccessfulButtonClicks + 1

                'see if a question needs to be asked
                AskQuestions()

                'update score
                txtcurrentscore.Text = intCurrentScore.ToString
            ElseIf blnUsePictures(intOneColorToUse) = True And imgPicturesFileName(intOneColorToUse) = RoundButton1.Tag Then
                'increase counters OK
                intSuccessfulButtonClicks = intSuccessfulButtonClicks + 1
                'see if a question needs to be asked
                AskQuestions()
                'update score
                txtcurrentscore.Text = intCurrentScore.ToString
            Else
                'we have missed one

                Try
                    ' WaitToComplete blocks the form until the sound ends. A missing sound file is
                    ' ignored.
                    My.Computer.Audio.Play(glbStorageFolder & "\Sounds\WrongButton.wav", AudioPlayMode.WaitToComplete)
                Catch ex As Exception

                End Try

                ' Misses go into intNumberOfClicks, the same counter that clicks on the background
                ' increase.
                intNumberOfClicks = intNumberOfClicks + 1

            End If

        ElseIf blnOneColorOnly = False Then

            'check for what we have to look for
            'increase counters OK
            intSuccessfulButtonClicks = intSuccessfulButtonClicks + 1

            'see if a question needs to be asked
            AskQuestions()

            'update score
            txtcurrentscore.Text = intCurrentScore.ToString
        Else
            'we have missed one
            Try
                My.Computer.Audio.Play(glbStorageFolder & "\Sounds\WrongButton.wav", AudioPlayMode.WaitToComplete)
            Catch ex As Exception
            End Try
            intNumberOfClicks = intNumberOfClicks + 1

        End If
        ' A stop flagged by tmrMove_Tick ends the game as soon as the player clicks, without
        ' waiting for the next tick.
        If blnStop Then
            Stop_Game()
            Return
        End If
        ' When the questions run out, AskQuestions has already called Stop_Game, so the timer
        ' stays off here.
        If blnNoMoreQuestions Then
            tmrMove.Enabled = False
            Return
        End If

        tmrMove.Enabled = True
    End Sub
    ''' <summary>
    ''' Plays the hit sound. When a question group is set, it pauses the video and timer and shows
    ''' frmAskQuestions modally, then reads blnNoMoreQuestions to decide between finishing the game
    ''' and resuming.
    ''' </summary>
    Private Sub AskQuestions()
        'sound has hit correct button
        'ask question if group level requested
        Try
            My.Computer.Audio.Play(glbStorageFolder & "\Sounds\CorrectButton.wav", AudioPlayMode.WaitToComplete)
        Catch ex As Exception

        End Try
        If Len(Trim(strGroupLevel)) <> 0 Then
            'increase count and ask question
            mciSendString("pause movie", 0, 0, 0)
            tmrMove.Enabled = False
            RoundButton1.Visible = False
            Dim FormToCall As New frmAskQuestions
            FormToCall.ShowDialog()
            If blnNoMoreQuestions Then
                'have finished all the questions
                tmrElapsed.Enabled = False
                MsgBox("All questions have been answered")
                ' The winner sound plays only if the score has reached the group's maximum from
                ' SetupScreen; for example, with a maximum of 10, a score of 10 or more plays it.
                If intMaximumScore <= intCurrentScore Then
                    ' play it safe - may not be played from exe directory
                    Try
                        My.Computer.Audio.Play(glbStorageFolder & "\Sounds\Winner.wav", AudioPlayMode.WaitToComplete)
                    Catch ex As Exception

                    End Try
                End If
                ' Stop_Game shows or logs the results and closes the video, so the game cannot
                ' carry on after this point.
                Stop_Game()
                tmrMove.Enabled = False
                Return
            End If
            tmrMove.Enabled = True
            mciSendString("resume movie", 0, 0, 0)
        End If
    End Sub


    ''' <summary>
    ''' Adds one "~"-separated record to SAG3_Results.txt in this order: name, date and time,
    ''' elapsed count, score, group name, number of questions, maximum score, questions asked,
    ''' misses, hits, correct answers and incorrect answers. Each record ends with a trailing "~".
    ''' </summary>
    Private Sub Record_Results()

        'get results and store to 2 files and then erase former files (if wanted to)
        'ask for a name

        If blnLogResults Then
            Dim strname As String
            ' InputBox returns an empty string on Cancel, so both Cancel and a blank name skip
            ' logging.
            strname = InputBox("Enter your name to Log results. Leave blank to ignore", "Record results")


            ' A "~" in the name would add an extra field to the record, so it is replaced with a
            ' space.
            strname = strname.Replace("~", " ")
            If strname <> "" Then
                'store the results 
                'create a results file - store every game time
                Try
                    ' The True argument appends to the file, which is created on its first use.
                    Dim objWriter As New System.IO.StreamWriter(glbStorageFolder & "\SAG3_Results.txt", True)
                    ' Format with "G" writes the general date and time in the current culture's
                    ' format.
                    objWriter.Write(strname & "~" & Format(Now(), "G") & "~" & dblElapsed.ToString & "~" &
                                    intCurrentScore.ToString & "~" & strQuestionGroup & "~" & intNoOfQuestions & "~" & intMaximumScore.ToString & "~" &
                                    intQuestionsAsked.ToString & "~" & intNumberOfClicks.ToString & "~" & intSuccessfulButtonClicks.ToString & "~" & intCorrectlyAnswered & "~" & intIncorrectlyAnswered & "~" & vbNewLine)

                    objWriter.Flush()
                    objWriter.Close()
                    objWriter = Nothing
                Catch exp As Exception
                    MsgBox("Folder to store results does not have write permissions. " &
                           "ie you cannot write to it. Folder is " & glbStorageFolder & vbNewLine &
                           "Use Configuration menu to select another folder")
                End Try
            End If
        End If
    End Sub

    Private Sub QuestionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuestionsToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Clicks that land on the background instead of the button are counted as misses.
    ''' </summary>
    Private Sub pb1_Click(sender As Object, e As EventArgs) Handles pb1.Click
        intNumberOfClicks = intNumberOfClicks + 1
    End Sub

    Private Sub btnShowResults_Click(sender As Object, e As EventArgs) Handles btnShowResults.Click
        ShowResults()
    End Sub
    ''' <summary>
    ''' Closing the video here means play can only continue after Start_Game reopens a background.
    ''' </summary>
    Private Sub ShowResults()
        tmrMove.Enabled = False
        RoundButton1.Visible = False
        mciSendString("close movie", 0, 0, 0)
        Dim FormToCall As New frmCurrentResults
        FormToCall.ShowDialog()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        ' Stops the moving button and closes the video before showing the information box.
        tmrMove.Enabled = False
        mciSendString("close movie", 0, 0, 0)
        MsgBox("This application was written by Sam Taylor so you can have a bit of fun." & vbNewLine &
               "The results of each game can be stored or cleared" & vbNewLine &
               "Game configuration can be made at the bottom of the screen or in the configuration menu" & vbNewLine &
               "Additional pictures can be added/deleted to the default one supplied" & vbNewLine &
               "Created by Sam Taylor at www.gamemaker.example")
    End Sub

    Private Sub CreateShortcutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateShortcutToolStripMenuItem.Click
        'create a shortcut for this exe on the desktop
        CreateShortcutWithDefaultFolder()

    End Sub

    Private Sub ResultsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResultsToolStripMenuItem.Click
        'show results from prior games
        mciSendString("close movie", 0, 0, 0)
        Dim FormToCall As New frmResults
        FormToCall.ShowDialog()
    End Sub

    ''' <summary>
    ''' Asks MCI for the movie's mode and reports True only when the reply begins with "playing".
    ''' Any other mode, such as paused or stopped, gives False.
    ''' </summary>
    Function IsPlaying() As Boolean

        Dim Status As String
        Status = "status movie mode"
        Dim RetStr As String = Space(128)
        mciSendString(Status, RetStr, 128, 0)
        If RetStr.Length >= 7 Then
            If (RetStr.ToString.Substring(0, 7) = "playing") Then
                IsPlaying = True
            Else
                IsPlaying = False
            End If
        Else
            IsPlaying = False
        End If

    End Function

    ''' <summary>
    ''' Adds one per tick. Its unit is set by tmrElapsed's interval, and Start_Game resets it to 0.
    ''' </summary>
    Private Sub tmrElapsed_Tick(sender As Object, e As EventArgs) Handles tmrElapsed.Tick
        'increase the elapsed time 
        dblElapsed = dblElapsed + 1
    End Sub

    ''' <summary>
    ''' End stops the process at once, without raising the form's normal closing events.
    ''' </summary>
    Private Sub btnCloseProgram_Click(sender As Object, e As EventArgs) Handles btnCloseProgram.Click
        End
    End Sub

    ''' <summary>
    ''' Opens the compiled help file by its relative name, starting at its index.
    ''' </summary>
    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        'Show the help file
        Help.ShowHelp(Me, "SimpleGame3.chm", HelpNavigator.AssociateIndex)
    End Sub

    Private Sub ConfigurationChangesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConfigurationChangesToolStripMenuItem.Click
        'show configuration screen
        tmrMove.Enabled = False
        RoundButton1.Visible = False
        mciSendString("close movie", 0, 0, 0)
        Dim FormToCall As New frmConfiguration
        FormToCall.ShowDialog()

        ' Start_Game does not re-read SAG3_Setup.txt. It applies whatever values the configuration
        ' form left in the globals, through SetupScreen.
        If MsgBox("Do you want the game to start automatically with the new configuration", vbYesNo) = vbYes Then
            Start_Game()
        End If

    End Sub

    ''' <summary>
    ''' The settings already loaded stay in use; the defaults only apply after
    ''' Update_Default_Settings runs, which happens only at form load.
    ''' </summary>
    Private Sub DeleteConfigurationFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteConfigurationFileToolStripMenuItem.Click
        'history file - setup file 
        'ask for what setup file to be deleted
        If MsgBox("If you continue you will reset to the default game settings." & vbNewLine &
                  "Are you sure you want to delete the current configuration file", vbYesNo) = vbYes Then

            'delete setup file
            Try
                ' Any failure here, such as the file already being gone, is ignored.
                System.IO.File.Delete(glbStorageFolder & "\SAG3_Setup.txt")
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub AddModifyQuestionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddModifyQuestionsToolStripMenuItem.Click
        'show maintain questions screen
        tmrMove.Enabled = False
        mciSendString("close movie", 0, 0, 0)
        Dim FormToCall As New frmQuestions
        FormToCall.ShowDialog()

        If MsgBox("Do you want the game to automatically start with the new questions?", vbYesNo) = vbYes Then
            Start_Game()
        End If
    End Sub

    Private Sub DeleteQuestionsFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteQuestionsFileToolStripMenuItem.Click
        'delete the questions file 
        If MsgBox("If you continue you will remove all question groups and questions." & vbNewLine &
                  "Are you sure you want to delete the current question file", vbYesNo) = vbYes Then
            Try
                ' Only the file on disk is removed. Question tables already loaded into memory are
                ' not touched.
                System.IO.File.Delete(glbStorageFolder & "\Questions\SAG3_Questions.txt")
                MsgBox("File has been deleted")
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub RestoreFromOriginalQuestionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RestoreFromOriginalQuestionsToolStripMenuItem.Click
        'copy the questions file from original
        If MsgBox("If you continue you will restore all question groups and questions to the original that came with the game." & vbNewLine &
                  "Are you sure you want to restore question file", vbYesNo) = vbYes Then
            Try
                ' The current file is deleted first because File.Copy without an overwrite flag
                ' fails when the target already exists.
                System.IO.File.Delete(glbStorageFolder & "\Questions\SAG3_Questions.txt")
            Catch ex As Exception
            End Try

            Try
                System.IO.File.Copy(glbStorageFolder & "\Questions\SAG3_QuestionsOriginal.txt", glbStorageFolder & "\Questions\SAG3_Questions.txt")
                MsgBox("File has been restored")
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub BackupQuestionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BackupQuestionsToolStripMenuItem.Click

        'delete und backup filke if it exists
        Try
            ' The old backup is deleted first so the copy below can create the file again.
            System.IO.File.Delete(glbStorageFolder & "\Questions\SAG3_QuestionsBackup.txt")
        Catch ex As Exception
        End Try

        Try
            'copy configuration file from questiona to questions backup file
            System.IO.File.Copy(glbStorageFolder & "\Questions\SAG3_Questions.txt", glbStorageFolder & "\Questions\SAG3_QuestionsBackup.txt")
            MsgBox("File has been backed up")
        Catch ex As Exception
        End Try

    End Sub

    Private Sub RestoreFromLastBackupOfQuestionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RestoreFromLastBackupOfQuestionsToolStripMenuItem.Click
        'copy the ques file from backup
        If MsgBox("If you continue you will restore all question groups and questions to the last backup of the question file." & vbNewLine &
                  "Are you sure you want to restore question file", vbYesNo) = vbYes Then

            'delete questions file, if there is a backup to take its place
            Try
                ' The current file is deleted only if a backup exists, so without one the current
                ' questions stay and the copy error is shown.
                If System.IO.File.Exists(glbStorageFolder & "\Questions\SAG3_QuestionsBackup.txt") Then System.IO.File.Delete(glbStorageFolder & "\Questions\SAG3_Questions.txt")
            Catch ex As Exception
            End Try

            'copy backup file to questions file
            Try
                System.IO.File.Copy(glbStorageFolder & "\Questions\SAG3_QuestionsBackup.txt", glbStorageFolder & "\Questions\SAG3_Questions.txt")
                MsgBox("File has been restored")
            Catch ex As Exception
                MsgBox("File has not been restored. Error = " & ex.Message)
            End Try
        End If
    End Sub

    Private Sub RestoreFromOriginalConfigurationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RestoreFromOriginalConfigurationToolStripMenuItem.Click
        'copy the original configuraation file into the current one
        If MsgBox("If you continue you will restore the configuration to the original that came with the game." & vbNewLine &
                  "Are you sure you want to restore configuration file", vbYesNo) = vbYes Then

            'delete the remeber file
            Try
                ' Deleted first so the copy of the original setup file can take its name.
                System.IO.File.Delete(glbStorageFolder & "\SAG3_Setup.txt")
            Catch ex As Exception
            End Try

            'copy original remember file to remeber file
            Try
                System.IO.File.Copy(glbStorageFolder & "\SAG3_SetupOriginal.txt", glbStorageFolder & "\SAG3_Setup.txt")
                MsgBox("File has been restored")
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub BackupConfigurationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BackupConfigurationToolStripMenuItem.Click

        'delete backup configuration file
        Try
            ' The old backup is removed first so File.Copy can create it again.
            System.IO.File.Delete(glbStorageFolder & "\SAG3_SetupBackup.txt")
        Catch ex As Exception
        End Try

        Try
            'copy setup file to setup backup file
            System.IO.File.Copy(glbStorageFolder & "\SAG3_Setup.txt", glbStorageFolder & "\SAG3_SetupBackup.txt")
            MsgBox("File has been Backed up")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RestoreFromLastBakupOfConfigurationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RestoreFromLastBakupOfConfigurationToolStripMenuItem.Click
        'copy backup of the configuration file into the configuraation file
        If MsgBox("If you continue you will restore the configuration to the last backup of the configuration file." & vbNewLine &
                  "Are you sure you want to restore the configuration file", vbYesNo) = vbYes Then


            'delete the configuaration file, if there is a backup to take its place
            Try
                ' As with the questions restore, the setup file is deleted only when a backup
                ' exists to replace it.
                If System.IO.File.Exists(glbStorageFolder & "\SAG3_SetupBackup.txt") Then System.IO.File.Delete(glbStorageFolder & "\SAG3_Setup.txt")
            Catch ex As Exception
            End Try

            'copy last backup configuration file to setup file
            Try
                ' Like the other menu changes, a restored setup file is only read again on the
                ' next launch.
                System.IO.File.Copy(glbStorageFolder & "\SAG3_SetupBackup.txt", glbStorageFolder & "\SAG3_Setup.txt")
                MsgBox("File has been restored")
            Catch ex As Exception
                MsgBox("File has not been restored. Error = " & ex.Message)
            End Try
        End If
    End Sub

    Private Sub ChangeSoundsUsedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangeSoundsUsedToolStripMenuItem.Click
        'show configuration screen
        Dim FormToCall As New frmSounds
        ' The modal frmSounds is shown. This form plays the CorrectButton, WrongButton and Winner
        ' wav files by fixed name from the Sounds folder.
        FormToCall.ShowDialog()
    End Sub
End Class
