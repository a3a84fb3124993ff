Module GeneralModules

    Structure stQuestion
        Dim Group As String
        Dim QuestionNumber As Integer
        Dim Score As Integer
        Dim Question As String
        Dim Answer As String
        Dim Multi As Boolean
        Dim AnswerNo As Integer
        Dim Bypassed As Boolean
        Dim Pictures As String
    End Structure

    Public QGT(100) As String   'Question Groups Table
    Public QQT(1000) As String  'Question table with all questions for all groups
    Public QOneGrp(500) As stQuestion 'Questions for group being used
    '
    Public clrBackColor(6) As Color
    Public clrDefaults(6) As Color
    Public imgPictures(6) As Image
    Public imgPicturesFileName(6) As String
    Public blnUsePictures(6) As Boolean
    '
    ' background image arrays to contain random backgrounds
    '
    Public clrColorRandom(120) As Color
    Public imgImageRandom(120) As Image
    Public imgImageFilenameRandom(120) As String
    Public blnPictureRandom(120) As Boolean
    '
    ' General variables
    '
    Public blnBypassQuestionUsed As Boolean = False
    '
    ' Choices
    '
    Public intListImage As Integer = 0
    Public intColorsToUse As Integer = 1
    Public blnFinished As Boolean = False
    '
    ' Time delays
    '
    Public dblSeconds As Double = 3.0
    Public strButtonSize As String = "S"
    Public strGroupLevel As String = "1"
    '
    '
    ' Tables modified routines
    '
    Public strPictures(100) As String   'Holds picture names
    Public strButtonPictures(100) As String   'Holds button picture names

    Public intCurrentPicture As Integer = 0 'Current picture being used
    Public intOneColorToUse As Integer = 0
    Public intIterations As Integer = 10
    Public intCountIterations As Integer = 0
    Public blnLogResults As Boolean = False
    Public blnStop As Boolean = False
    Public strQuestionSequence As String = "R"
    Public strColorSequence As String = "R"
    Public intNextQuestion As Integer = 0 'Next sequential question
    Public strConfigPassword As String = ""
    Public blnNoMoreQuestions As Boolean = False
    '
    ' Current group tables
    '
    '
    Public blnShowCurrentScore As Boolean = True
    Public blnShowEndScore As Boolean = True
    Public strQuestionGroup As String = "Unknown"
    Public intNoOfQuestions As Integer = 0
    Public intCurrentScore As Integer = 0
    Public intMaximumScore As Integer = 0
    Public intQuestionsAsked As Integer = 0
    Public intNumberOfClicks As Integer = 0
    Public intSuccessfulButtonClicks As Integer = 0
    Public intCorrectlyAnswered As Integer = 0
    Public intIncorrectlyAnswered As Integer = 0
    Public tmeStart As DateTime
    Public tmeStop As DateTime
    Public dblElapsed As Double = 0
    Public intQuestionsInGroup As Integer
    Public blnShowAnswers As Boolean = True
    Public blnOneColorOnly As Boolean = True
    Public intClrCount As Integer = 0
    '
    '
    '
    Public glbProductCode As String = "S3" 'Simple Game3
    Public glbStorageFolder As String = My.Application.Info.DirectoryPath 'Folder where program loaded from
    Public glbProgramDataFolder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)

    Sub Load_Variables()
    End Sub

    Sub Get_Pictures()
        '
        ' Apart from obtaining a list of pictures to use it also initialises the 
        ' table to null to avoid problems 
        '
        ' 28 dec 12
        '
        Try
            Dim intPicCount As Integer = 0
            Dim Dir As New System.IO.DirectoryInfo(glbStorageFolder & "\Background")
            Dim Finfo() As System.IO.FileInfo = Dir.GetFiles("*.*", System.IO.SearchOption.TopDirectoryOnly)

            intPicCount = 0
            '
            ' Initialise background picture table
            '
            For intStartIndex As Integer = 0 To 100
                strPictures(intStartIndex) = ""
            Next
            intPicCount = 0
            ' 
            ' Read new information
            '
            For Each FInfonew In Finfo
                If LCase(Microsoft.VisualBasic.Right(FInfonew.Name, 3)) = "jpg" Or LCase(Microsoft.VisualBasic.Right(FInfonew.Name, 3)) = "avi" Or LCase(Microsoft.VisualBasic.Right(FInfonew.Name, 3)) = "wmv" Then
                    If intPicCount > 99 Then
                        'table is full
                        MsgBox("Only allows for 100 pictures")
                        Exit For
                    End If
                    strPictures(intPicCount) = FInfonew.Name
                    intPicCount = intPicCount + 1
                End If
            Next
            intPicCount = 0
            ' 
            ' End of background pictures
            '
            Finfo = Nothing
            '
            ' Start buttons
            '
            intPicCount = 0
            Dim DirButtons As New System.IO.DirectoryInfo(glbStorageFolder & "\Buttons")
            Finfo = DirButtons.GetFiles("*.*", System.IO.SearchOption.TopDirectoryOnly)
            '
            ' Initialise button picture table
            '
            For intStartIndex As Integer = 0 To 100
                strButtonPictures(intStartIndex) = ""
            Next
            ' 
            ' Read new information
            '
            intPicCount = 0
            For Each FInfonew In Finfo
                If LCase(Microsoft.VisualBasic.Right(FInfonew.Name, 3)) = "jpg" Then
                    If intPicCount > 99 Then
                        'table is full
                        MsgBox("Only allows for 100 pictures")
                        Exit For
                    End If
                    strButtonPictures(intPicCount) = FInfonew.Name
                    intPicCount = intPicCount + 1
                End If
            Next

            intPicCount = 0
            '
            ' End of buttons
            '
            Finfo = Nothing
            '
        Catch ex As Exception
            MsgBox("Problem detected loading pictures. Error is " & ex.Message)
        End Try
    End Sub

    Public Sub ChangeColor(ByRef PassObject As Object, ByVal passGround As String)
        '
        ' Purpose to change default colour to something else
        '
        Dim DG As New ColorDialog
        Dim passColor As Color
        '
        'BackColor
        '
        If passGround = "F" Then
            passColor = PassObject.ForeColor
        Else
            passColor = PassObject.BackColor
        End If
        '
        If DG.ShowDialog = DialogResult.OK Then
            passColor = DG.Color
            If passGround = "F" Then
                PassObject.ForeColor = passColor
            Else
                PassObject.BackColor = passColor
            End If
        Else
            If passGround = "F" Then
                PassObject.ForeColor = passColor
            Else
                PassObject.BackColor = passColor
            End If
        End If
    End Sub

    Public Function DoesGroupExist(passgroup As String) As Integer
        ''
        ''' Purpose: Check if the group table holds a specific group
        ''
        Dim intEmptyCheck As Integer = 9999 'dummy impossible value
        Dim intLoopOS As Integer = 0
        Dim strQGT() As String
        '
        ' Loop until:
        '   empty
        '   or group found
        '
        For intLoopOS = 0 To 100
            strQGT = Split(QGT(intLoopOS), "~")
            If strQGT(0) = "ZZZZZ" Then
                If passgroup <> "ZZZZZ" Then
                    Exit For
                Else
                    intEmptyCheck = intLoopOS
                    Exit For
                End If
            End If
            If strQGT(0) = Trim(passgroup) Then
                intEmptyCheck = intLoopOS
                Exit For
            End If
        Next
        Return intEmptyCheck
    End Function

    Public Sub LoadQuestionsTables()
        '
        ' Purpose - loads the two full question tables together from the questions file. 
        '   The tables will be subsequently subsetted to the relevant group
        '
        Dim intLoopOS As Integer = 0
        Dim strRecord As String = ""
        Dim qct() As String ' Question tables array
        Dim intGroupTableLoc As Integer = 0
        Dim intQuestionTableLoc As Integer = 0
        '
        ' Initialise tables
        '
        For intLoopOS = 0 To 100
            QGT(intLoopOS) = "ZZZZZ" & "~" & "" & "~" & "0" & "~"
        Next
        For intLoopOS = 0 To 1000
            QQT(intLoopOS) = "ZZZZZ~0~0~~False~0~"
        Next

        If System.IO.File.Exists(glbStorageFolder & "\Questions\SAG3_Questions.txt") Then
            '
            ' Read existing file
            '
            Dim objReader As New System.IO.StreamReader(glbStorageFolder & "\Questions\SAG3_Questions.txt")
            Dim strLine As String = Nothing
            strLine = objReader.ReadLine()
            Do Until strLine = Nothing
                qct = Split(strLine, "~")
                If qct.Length <> 11 Then
                    MsgBox("Question file is not in a valid format. File not fully loaded. Record = " & strLine)
                    Exit Do
                End If
                If Trim(qct(0)) <> strRecord Then
                    '
                    ' Group has changed, load new details in group table
                    '
                    strRecord = Trim(qct(0))
                    QGT(intGroupTableLoc) = Trim(qct(0)) & "~" & Trim(qct(1)) & "~" & CInt(Trim(qct(2)))
                    intGroupTableLoc = intGroupTableLoc + 1
                    If intGroupTableLoc = 100 Then
                        MsgBox("Maximum of 100 questions has been reached. No more loaded")
                        Exit Do
                    End If
                End If
                '
                ' Always load question record
                '
                QQT(intQuestionTableLoc) = Trim(qct(0)) & "~" & Trim(qct(3)) & "~" & CInt(Trim(qct(4))) & "~" & Trim(qct(5)) & "~" & Trim(qct(6)) & "~" & Trim(qct(7)) & "~" & CInt(Trim(qct(8))) & "~" & Trim(qct(9))
                intQuestionTableLoc = intQuestionTableLoc + 1
                If intQuestionTableLoc = 1000 Then
                    MsgBox("Maximum of 1000 answers has been reached. No more loaded")
                    Exit Do
                End If
                strLine = objReader.ReadLine()
            Loop
            ' Sort the tables
            Array.Sort(QGT)
            Array.Sort(QQT)
            Try
                objReader.Close()
            Catch ex As Exception
                'do nothing
            End Try
            objReader = Nothing
        Else
            'missing file, educate user
            ' do nothing for now
        End If
    End Sub

    Public Sub LoadQuestionsForOneGroup(ByVal PassGroup As String)
        '
        ' Purpose: Loads the table with the questions for one group
        '
        ' 08 jan 13
        '
        Dim intLoopOS As Integer
        Dim qct() As String ' Question tables array
        '
        ' Clear out question table before loading fresh information 
        '
        For intLoopOS = 0 To 500
            QOneGrp(intLoopOS).Group = "ZZZZZ"
            QOneGrp(intLoopOS).QuestionNumber = 0
            QOneGrp(intLoopOS).Score = 0
            QOneGrp(intLoopOS).Question = ""
            QOneGrp(intLoopOS).Answer = ""
            QOneGrp(intLoopOS).Multi = False
            QOneGrp(intLoopOS).AnswerNo = 0
            QOneGrp(intLoopOS).Bypassed = False
            QOneGrp(intLoopOS).Pictures = ""
        Next
        '
        ' Clear out maximum number of questions 
        '
        intNoOfQuestions = 0
        '
        ' Scan question master table (QQT) and locate any matching questions
        ' Load into one group table (QOneGrp)
        '
        For intLoopOS = 0 To 1000
            qct = Split(QQT(intLoopOS), "~")
            If qct(0) <> "ZZZZZ" And Trim(qct(0)) = Trim(PassGroup) Then
                QOneGrp(intNoOfQuestions).Group = qct(0)
                QOneGrp(intNoOfQuestions).QuestionNumber = CInt(qct(1))
                QOneGrp(intNoOfQuestions).Score = CInt(qct(2))
                QOneGrp(intNoOfQuestions).Question = qct(3)
                QOneGrp(intNoOfQuestions).Answer = qct(4)
                QOneGrp(intNoOfQuestions).Multi = CBool(qct(5))
                QOneGrp(intNoOfQuestions).AnswerNo = CInt(qct(6))
                QOneGrp(intNoOfQuestions).Bypassed = False
                QOneGrp(intNoOfQuestions).Pictures = qct(7)
                intNoOfQuestions = intNoOfQuestions + 1
            End If
        Next
    End Sub
    Public Function LocateNextQuestion(ByVal passQueryOnly As Boolean) As Integer
        '
        ' Purpose: locate next question to be asked
        ' The function returns an impossible 9999 if no more questions are available 
        '
        ' Either randomly or sequentially though as per the option selected
        ' Also ignores bypassed and questions already answered - unless reset for the game
        '
        Dim intNextQuestionLoc As Integer = 9999
        Dim intSearchCounter As Integer = 0
        Dim blnLocated As Boolean = False
        Dim intSaveNextQuestionNo As Integer = 0
        Dim blnStartedOver As Boolean = False
        '
        ' This routine reads a function that determines the question location
        '
        ' Option "R" random - new coding generating table once and YES to ignore answered Q
        ' Option "I' Sequentially according to the table but YES to ignore answered Q
        '
        '
        ' Determine new question number
        '
        ' Process non-sequential questions
        '
        If strQuestionSequence = "R" Then
            Dim intBalance As Integer = 0
            Dim rnd As New Random
            Dim intQuestionNo As Integer = rnd.Next(0, intNoOfQuestions)
            If QOneGrp(intQuestionNo).Group = "ZZZZZ" Then
                '
                ' Locate first available question
                '
                For intBalance = 0 To intNoOfQuestions
                    If QOneGrp(intBalance).Group <> "ZZZZZ" Then
                        intNextQuestionLoc = intBalance
                        blnLocated = True
                        Exit For
                    End If
                Next
                If Not blnLocated Then
                    intNextQuestionLoc = 9999
                End If
            Else
                ' 
                ' Found a question - ignore any bypass or blank
                '
                intNextQuestionLoc = intQuestionNo
            End If
        Else
            ' For key point see intNextQuestion = 0.
            ' This determines where we start from. The issue is
            ' that if the max question is at a particular number
            ' and we return to that point in the array as the highest
            ' group number then when we reset it to zero (say) to 
            ' recommence at the start of the loop we still will not
            ' have a match. Hence fix the bug by incrementing the 
            ' question number.
            '
            intSaveNextQuestionNo = intNextQuestion
            If intNextQuestion > 500 Then intNextQuestion = 0
            intSearchCounter = 0
            blnLocated = False
            If QOneGrp(intNextQuestion).Group = "ZZZZZ" Or QOneGrp(intNextQuestion).Bypassed Then
                '
                ' Find next available question or bypass
                '
                Do Until blnLocated
                    intSearchCounter = intSearchCounter + 1
                    If intSearchCounter >= 500 Then
                        If blnBypassQuestionUsed And Not blnStartedOver Then
                            blnStartedOver = True
                            intSearchCounter = 0
                            intNextQuestion = -1
                            If passQueryOnly = False Then
                                blnBypassQuestionUsed = False
                            End If
                        Else
                            Exit Do
                        End If
                    End If
                    intNextQuestion = intNextQuestion + 1
                    If intNextQuestion > 500 Then intNextQuestion = 0
                    If QOneGrp(intNextQuestion).Group <> "ZZZZZ" Then
                        blnLocated = True
                    End If
                Loop
            Else
                '
                ' Found a question - ignore any bypass or blank
                '
                blnLocated = True
            End If
            If blnLocated Then
                intNextQuestionLoc = intNextQuestion
            Else
                intNextQuestionLoc = 9999
            End If
            If passQueryOnly Then
                intNextQuestion = intSaveNextQuestionNo
            End If
        End If

        Return intNextQuestionLoc
    End Function
    Public Sub BuildRandomColors()
        '
        ' Purpose: Fills the random background color tables based on the number of iterations 
        '
        ' On a rotating basis pick out colours from the list that the user selected
        '
        ' 28 Dec 12
        '
        Dim intColorLoop As Integer = 0 'create color
        '
        intClrCount = 0
        ' 
        For intColorLoop = 0 To 120
            clrColorRandom(intColorLoop) = clrBackColor(intClrCount)
            imgImageRandom(intColorLoop) = imgPictures(intClrCount)
            imgImageFilenameRandom(intColorLoop) = imgPicturesFileName(intClrCount)
            blnPictureRandom(intColorLoop) = blnUsePictures(intClrCount)
            intClrCount = intClrCount + 1
            If intClrCount > intColorsToUse - 1 Then
                intClrCount = 0
            End If
        Next
    End Sub
    Public Function ResizeImage(ByVal passInputImage As Image, ByVal passwidth As Integer, passHeight As Integer) As Image
        ' 
        '' Purpose to resize image
        '
        Dim final As New Bitmap(passInputImage, New System.Drawing.Size(passwidth, passHeight))
        Return final
        '
    End Function
    '
    ' Encryption logic
    '
    Public Function Encrypt(ByVal passInputFileName As String, ByVal passOutputFileName As String) As Boolean
        '
        ' Purpose is to encrypt a file - could be a variables file
        '
        ' INPUTS - passInputFileName = name of the file to be encrypted
        ' OUTPUTS - passOutputFileName = the name of the file holding the output encypted data
        '
        ' Return True if OK or False if a problem arises
        '
        Try
            Dim DES As New System.Security.Cryptography.DESCryptoServiceProvider()
            '
            ' A 64 bit key and IV is required for encryption/decryption
            '
            DES.Key = System.Text.ASCIIEncoding.ASCII.GetBytes("12345678")
            DES.IV = System.Text.ASCIIEncoding.ASCII.GetBytes("12345678")
            '
            ' Create variables to help with read and write
            '
            Dim desencrypt As System.Security.Cryptography.ICryptoTransform = DES.CreateEncryptor(DES.Key, DES.IV)
            '
            ' Create the file streams to handle the input and output
            ' files for the encrypt/decrypt functions
            '
            Dim fsread As New System.IO.FileStream(passInputFileName, IO.FileMode.Open, IO.FileAccess.Read)
            Dim fswrite As New System.IO.FileStream(passOutputFileName, IO.FileMode.Create, IO.FileAccess.Write)
            Dim cryptostreamEncr As New System.Security.Cryptography.CryptoStream(fswrite, desencrypt, System.Security.Cryptography.CryptoStreamMode.Write)
            '
            ' Read in the clear text
            '
            Dim bytearrayinput(fsread.Length - 1) As Byte
            fsread.Read(bytearrayinput, 0, bytearrayinput.Length)
            '
            ' Time to encrypt
            '
            cryptostreamEncr.Write(bytearrayinput, 0, bytearrayinput.Length)
            ' 
            ' Now release our resources...
            '
            cryptostreamEncr.Close()
            fsread.Close()
            fswrite.Close()
            Return True
        Catch ex As Exception
            MsgBox("File encryption failure. Error = " & ex.Message)
            Return False
        End Try
    End Function

    Public Function Decrypt(ByVal passInputFileName As String, ByVal passOutputFileName As String) As Boolean
        '
        ' Purpose is to Decrypt a file - could be a variables file
        '
        ' INPUTS - passInputFileName = name of the file to be decrypted
        ' OUTPUTS - passOutputFileName = the name of the file holding the output decrypted data
        '
        ' Return True if OK or False if a problem arises
        '
        ' Need more than one stream, so we'll need to dispose
        ' them on our own.
        '
        Try
            Dim DES As New System.Security.Cryptography.DESCryptoServiceProvider()
            DES.Key = System.Text.ASCIIEncoding.ASCII.GetBytes("12345678")
            DES.IV = System.Text.ASCIIEncoding.ASCII.GetBytes("12345678")
            Dim fsread As New System.IO.FileStream(passInputFileName, IO.FileMode.Open, IO.FileAccess.Read)
            Dim desdecrypt As System.Security.Cryptography.ICryptoTransform = DES.CreateDecryptor(DES.Key, DES.IV)
            Dim cryptostreamDecr As New System.Security.Cryptography.CryptoStream(fsread, desdecrypt, System.Security.Cryptography.CryptoStreamMode.Read)
            '
            ' the key to decrypting text The StreamReader, make it
            ' read the decrypted stream that originates with the
            ' encrypted FileSteam.
            '
            Dim streamreadertextDecr As New System.IO.StreamReader(cryptostreamDecr)
            '
            ' Having converted the encrypted text to plain text, we
            ' write it all out to a file and then dispose of our
            ' resources
            '
            Dim strmResultsFile As New System.IO.StreamWriter(passOutputFileName)
            strmResultsFile.Write(streamreadertextDecr.ReadToEnd)
            cryptostreamDecr.Close()
            streamreadertextDecr.Close()
            strmResultsFile.Close()
        Catch ex As Exception
            MsgBox("File decryption failure. Error = " & ex.Message)
            Return False
        End Try
        Return True
    End Function

    Sub CopyFilesOnlyWithWildCard(ByVal passFolderSource As String, ByVal passWildCards As String, ByVal passFolderDest As String)
        '
        ' Purpose: Copies a list of files with a specific extension to a defined directory
        ' Apply wildcard based on predefined extension
        '
        ' 28 Dec 12
        '
        Try
            Dim filesNames() As String = System.IO.Directory.GetFiles(passFolderSource, passWildCards, IO.SearchOption.AllDirectories)
            For Each filePath As String In filesNames
                If (System.IO.File.Exists(filePath)) Then
                    System.IO.File.Copy(filePath, System.IO.Path.Combine(passFolderDest, System.IO.Path.GetFileName(filePath)), True)
                End If
            Next
        Catch ex As Exception
            MsgBox("Copying files from " & passFolderSource & "with wildcard = " & passWildCards & " To " & passFolderDest & vbCrLf & "error = " & ex.Message)
        End Try

    End Sub

End Module
