' Lets a user change the game's settings, behind an optional password, and saves them as one
' comma-separated line of 32 fields in a setup file in the storage folder. On load it fills grids
' for the six colour slots, the background pictures and the button pictures with defaults, then
' overlays any values read from that file. Pressing OK checks that the storage folder is writable
' and, if the folder has changed, copies the old folder's media into it. It then writes the setup
' file and re-parses the same line into the shared global settings. The field blnPassword records
' a refused password, which makes Setup_Initial_State and the Closed handler do nothing.
Imports System.IO

Public Class frmConfiguration

    ''' <summary>
    ''' Starts True and becomes False only when the user gives up on the password prompt;
    ''' Setup_Initial_State and the Closed handler test it.
    ''' </summary>
    Dim blnPassword As Boolean = True

    Private Sub frmConfiguration_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim blnValid As Boolean = False
        ' The password prompt repeats until the right password is entered or the user declines to
        ' retry. An empty or all-blank stored password skips the prompt entirely.
        Do Until blnValid
            If Len(Trim(strConfigPassword)) <> 0 Then
                ' The stored password is trimmed but the typed answer is not, so surrounding
                ' spaces in the answer make it fail. Cancelling the InputBox returns an empty
                ' string, which counts as a wrong answer.
                If InputBox("Enter the configuration password", "Configuration Password") = Trim(strConfigPassword) Then
                    blnValid = True
                Else
                    If MsgBox("Configuration password is incorrect. " & vbCrLf & _
                              "If you cannot remember the password use the option to delete the Configuration file from the main menu" & vbCrLf & _
                              "Do you want to try the password again?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        ' Clearing the flag before Close lets the Closed handler skip its folder
                        ' checks. Exit Sub keeps Setup_Initial_State from running on a form that
                        ' is closing.
                        blnPassword = False
                        Me.Close()
                        Exit Sub
                    End If
                End If
            Else
                blnValid = True
            End If
        Loop
        ' Runs only after a valid password, or when none is set.
        Setup_Initial_State()
    End Sub

    ''' <summary>
    ''' Builds the form's state in two passes: fixed defaults first, then values from the setup file
    ''' when it exists and has exactly 32 fields. btnCancel_Click calls it again to discard unsaved
    ''' edits, which also resets the global colour, picture and flag arrays to the file's values.
    ''' </summary>
    Private Sub Setup_Initial_State()
        If blnPassword = False Then
            Me.Close()
            Exit Sub
        End If
        Dim strSetupValues() As String
        Dim strFields() As String
        Dim i As Integer = 0
        ' Default colours for slots 0 to 5, used both for the grid cells and for the global
        ' clrBackColor array.
        clrDefaults(0) = Color.Aqua
        clrDefaults(1) = Color.Pink
        clrDefaults(2) = Color.Yellow
        clrDefaults(3) = Color.Purple
        clrDefaults(4) = Color.Gray
        clrDefaults(5) = Color.Orange
        ''setup colors
        dgv2.Rows.Clear()
        For i = 0 To 5
            dgv2.Rows.Add()
        Next
        ''Set up the default values for the colors table i.e. button dgv2
        ''only blnUsePictures is set as true, all other fields are set according to implied values
        For i = 0 To 5
            ' Rows past the chosen colour count are hidden, not removed; with a count of 4, rows 0
            ' to 3 stay visible and rows 4 and 5 are hidden. Errors from setting visibility are
            ' ignored.
            If i > nudColorsToUse.Value - 1 Then
                Try
                    dgv2.Rows.Item(i).Visible = False
                Catch ex As Exception
                End Try
            End If
            dgv2.Rows(i).Cells(0).Value = (i + 1).ToString
            dgv2.Rows(i).Cells(1).Value = False
            dgv2.Rows(i).Cells(2).Style.BackColor = clrDefaults(i)
            dgv2.Rows(i).Cells(3).Value = Nothing
            dgv2.Rows(i).Cells(4).Value = ""
            ' The globals are reset here as well as the grid, so that without a setup file the
            ' game uses these defaults.
            clrBackColor(i) = clrDefaults(i)
            blnUsePictures(i) = True
            imgPictures(i) = Nothing
        Next
        ' The grids list only file names. Each full path from Get_Pictures is split on backslashes
        ' and its last piece kept, so "...\Background\sky.jpg" shows as "sky.jpg".
        txtStorageFolder.Text = glbStorageFolder
        ''Load the data grid with the background pictures from the selected storage folder
        ''this must be done here as you may be deleting pictures in the configuration
        Get_Pictures()
        dgv1.Rows.Clear()
        ' Reads at most 101 entries and stops at the first empty one, so entries after a gap are
        ' never shown.
        For i = 0 To 100
            If strPictures(i) = "" Then
                Exit For
            End If
            strFields = Split(strPictures(i), "\")
            dgv1.Rows.Add(strFields(strFields.Length - 1))
        Next
        ''Load the folder with the button pictures
        dgv1A.Rows.Clear()
        For i = 0 To 100
            If strButtonPictures(i) = "" Then
                Exit For
            End If
            strFields = Split(strButtonPictures(i), "\")
            dgv1A.Rows.Add(strFields(strFields.Length - 1))
        Next

        ''Read in the question groups and set up in the combo
        ''this must be done here in case they have deleted their last group
        LoadGroupCombo()
        ' Only the first line of the file is read; an empty file leaves the defaults in place.
        If File.Exists(glbStorageFolder & "\SAG3_Setup.txt") Then
            Dim fread As New StreamReader(glbStorageFolder & "\SAG3_Setup.txt")
            Dim strLine As String = fread.ReadLine
            fread.Close()
            If strLine IsNot Nothing Then
                strSetupValues = Split(strLine, ",")
                ' A line that does not split into exactly 32 fields is treated as corrupt. The
                ' file is deleted, so the next save writes a fresh one.
                If strSetupValues.Length <> 32 Then
                    MsgBox("Setup Screen File invalid format - file deleted")
                    File.Delete(glbStorageFolder & "\SAG3_Setup.txt")
                Else
                    ''Run through again as they could have deleted some data
                    Get_Pictures()
                    ' Both picture grids are rebuilt from the freshly fetched lists in the same
                    ' way as above.
                    dgv1.Rows.Clear()
                    For i = 0 To 100
                        If strPictures(i) = "" Then
                            Exit For
                        End If
                        strFields = Split(strPictures(i), "\")
                        dgv1.Rows.Add(strFields(strFields.Length - 1))
                    Next
                    dgv1A.Rows.Clear()
                    For i = 0 To 100
                        If strButtonPictures(i) = "" Then
                            Exit For
                        End If
                        strFields = Split(strButtonPictures(i), "\")
                        dgv1A.Rows.Add(strFields(strFields.Length - 1))
                    Next
                    ' Assigning the count also raises nudColorsToUse_ValueChanged, which sets row
                    ' visibility; the loop below then sets it again explicitly.
                    nudColorsToUse.Value = strSetupValues(0)
                    For i = 0 To 5
                        If i > nudColorsToUse.Value - 1 Then
                            Try
                                dgv2.Rows.Item(i).Visible = False
                            Catch ex As Exception
                            End Try
                        Else
                            Try
                                dgv2.Rows.Item(i).Visible = True
                            Catch ex As Exception
                            End Try

                        End If
                        ' Field 15 is the button size letter; it is assigned once per pass of the
                        ' loop, with the same value each time.
                        txtButtonSize.Text = strSetupValues(15)
                        dgv2.Rows(i).Cells(0).Value = (i + 1).ToString
                        ' Fields 18 to 23 are the per-slot use-picture flags, so slot i reads
                        ' field i + 18.
                        dgv2.Rows(i).Cells(1).Value = CBool(strSetupValues(i + 18))
                        ' Fields 1 to 6 hold each colour as its ARGB integer, written by ToArgb in
                        ' btnOK_Click and turned back into a Color here.
                        dgv2.Rows(i).Cells(2).Style.BackColor = Color.FromArgb(strSetupValues(i + 1))
                        ' Fields 24 to 29 hold each slot's button picture file name, relative to
                        ' the Buttons subfolder.
                        If Len(strSetupValues(i + 24)) = 0 Then ''check to see if a picture has been assigned
                            dgv2.Rows(i).Cells(3).Value = Nothing
                            dgv2.Rows(i).Cells(4).Value = ""
                            imgPictures(i) = Nothing
                        Else
                            ''if there is a picture assigned show it and the filename
                            ''the image will be resized according to the choice of button size
                            If File.Exists(glbStorageFolder & "\Buttons\" & strSetupValues(i + 24)) Then
                                ' The grid gets a 40 by 40 thumbnail, while the global image is
                                ' sized by strButtonSize: S to 80, M to 180 and L to 280 pixels.
                                ' Any other letter leaves imgPictures(i) as set by the defaults
                                ' loop, which is Nothing. Each loaded image is disposed once it
                                ' has been resized.
                                Dim img As Image
                                img = Image.FromFile((glbStorageFolder & "\Buttons\" & strSetupValues(i + 24)).Replace("\", IO.Path.DirectorySeparatorChar))
                                dgv2.Rows(i).Cells(3).Value = ResizeImage(img, 40, 40)
                                dgv2.Rows(i).Cells(4).Value = strSetupValues(i + 24)
                                img.Dispose()
                                img = Nothing
                                ''superfluous code for completeness. This is normally done after game returns, but can't be done for first time
                                imgPicturesFileName(i) = strSetupValues(i + 24)
                                img = Image.FromFile((glbStorageFolder & "\Buttons\" & imgPicturesFileName(i)).Replace("\", IO.Path.DirectorySeparatorChar))
                                Select Case strButtonSize
                                    Case "S"
                                        imgPictures(i) = ResizeImage(img, 80, 80)
                                    Case "M"
                                        imgPictures(i) = ResizeImage(img, 180, 180)
                                    Case "L"
                                        imgPictures(i) = ResizeImage(img, 280, 280)
                                End Select
                                img.Dispose()
                            Else    ''the picture has been deleted while doing a config review
                                dgv2.Rows(i).Cells(3).Value = Nothing
                                dgv2.Rows(i).Cells(4).Value = ""
                                imgPictures(i) = Nothing
                            End If
                        End If
                        ' The globals are copied back from the grid cells just filled, so they
                        ' match what the user sees.
                        clrBackColor(i) = dgv2.Rows(i).Cells(2).Style.BackColor
                        blnUsePictures(i) = dgv2.Rows(i).Cells(1).Value
                    Next
                    ' Field 7 is a Boolean written as text; assigning it to Checked relies on
                    ' Visual Basic's string-to-Boolean conversion.
                    chkOneColorOnly.Checked = strSetupValues(7)
                    txtOneColorToUse.Text = strSetupValues(8)
                    nudSeconds.Value = strSetupValues(9)
                    ' The writer puts a space before fields 9 to 12, so those fields are trimmed
                    ' before conversion.
                    chkCurrentScore.Checked = Trim(strSetupValues(10))
                    chkEndScore.Checked = Trim(strSetupValues(11))
                    chkShowAnswers.Checked = Trim(strSetupValues(12))
                    ' Field 13 is the question group code. It is held in the combo's Tag because
                    ' the combo items show the code followed by a name.
                    cboQuestionGroup.Tag = Trim(strSetupValues(13))
                    LoadGroupCombo()
                    cboQuestionGroup.Text = cboQuestionGroup.Tag
                    chkLogResults.Checked = Trim(strSetupValues(14))
                    txtQuestionSequence.Text = strSetupValues(16)
                    txtColorSequence.Text = strSetupValues(17)
                    ''30 and 31 are the password and click counter fields
                    txtPassword.Text = strSetupValues(30)
                    ' Field 31, the click counter, may be blank; btnOK_Click turns blank into
                    ' zero.
                    txtIterations.Text = strSetupValues(31)
                End If
                strSetupValues = Nothing
            End If
        End If
    End Sub

    ''Read in the question groups and set up in the combo
    ''This routine is called more than once so must make sure it is 
    ''not reading from the question file more than once
    Private Sub LoadGroupCombo()
        ' Each QGT entry is split on "~". Part 0 is the group code and part 1 its description, and
        ' the item text joins them with a space. For example, an entry of "A1~Basics" shows as "A1
        ' Basics".
        cboQuestionGroup.Items.Clear()
        Dim strQuestionGroupType() As String
        For i = 0 To 100
            strQuestionGroupType = Split(QGT(i), "~")
            ' An entry whose code is "ZZZZZ" marks the end of the list; at most 101 entries are
            ' read.
            If strQuestionGroupType(0) = "ZZZZZ" Then
                Exit For
            End If
            cboQuestionGroup.Items.Add(strQuestionGroupType(0) & " " & strQuestionGroupType(1))
        Next
    End Sub
    
    ''' <summary>
    ''' Cancel keeps no edits. It rebuilds the form from the setup file through Setup_Initial_State
    ''' and then closes. The write test runs only when the folder does not exist, and a failed write
    ''' keeps the form open.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        If Directory.Exists(txtStorageFolder.Text) = False Then
            MsgBox("File storage folder must exist. Folder " & txtStorageFolder.Text & " does not exist")
            Try
                Dim f1 As New StreamWriter(txtStorageFolder.Text & "\test.txt", False)
                f1.Close()
            Catch ex As Exception
                MsgBox("Nominated storage folder does not have write permissions." & vbCrLf & _
                       "Select another folder or correct by changing the permissions")
                Exit Sub
            End Try
        End If
        Setup_Initial_State()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Save path: validate the storage folder, move media if the folder changed, normalise the
    ''' one-colour number, write the setup line, then re-parse that line into the globals. Each
    ''' early Exit Sub leaves the form open with nothing saved.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim strSetupValues() As String
        If Directory.Exists(txtStorageFolder.Text) = False Then
            MsgBox("File storage folder must exist. Folder " & txtStorageFolder.Text & " does not exist")
            Exit Sub
        End If
        ''Make sure the permissions are valid for this folder
        Try
            ' Creating and closing an empty test.txt is how writability is checked; any exception
            ' means the folder cannot be written.
            Dim f1 As New StreamWriter(txtStorageFolder.Text & "\test.txt", False)
            f1.Close()
        Catch ex As Exception
            MsgBox("Nominated storage folder does not have write permissions." & vbCrLf & _
                   "Select another folder or correct by changing the permissions")
            Exit Sub
        End Try
        ''This has to be done first as there is a lot of existing logic that determines 
        ''that processes relate to the storage folder
        If LCase(glbStorageFolder) <> LCase(txtStorageFolder.Text.Trim) Then
            ''storage folder has changed. See if the new storage folder exists, if not create it, 
            ''and then copy all files from the old (original) storage folder to the new storage folder
            Try
                ' The block runs only when the folder differs, ignoring case. It ensures the five
                ' subfolders exist in the new folder and copies files across. Any failure outside
                ' the individual copies clears the text box and leaves glbStorageFolder unchanged.
                Dim f1 As New StreamWriter(txtStorageFolder.Text & "\test.txt", False)
                f1.Close()
                If Directory.Exists(txtStorageFolder.Text & "\Background") = False Then
                    Directory.CreateDirectory(txtStorageFolder.Text & "\Background")
                End If
                If Directory.Exists(txtStorageFolder.Text & "\Buttons") = False Then
                    Directory.CreateDirectory(txtStorageFolder.Text & "\Buttons")
                End If
                If Directory.Exists(txtStorageFolder.Text & "\Questions") = False Then
                    Directory.CreateDirectory(txtStorageFolder.Text & "\Questions")
                End If
                If Directory.Exists(txtStorageFolder.Text & "\Sounds") = False Then
                    Directory.CreateDirectory(txtStorageFolder.Text & "\Sounds")
                End If
                If Directory.Exists(txtStorageFolder.Text & "\Data") = False Then
                    Directory.CreateDirectory(txtStorageFolder.Text & "\Data")
                End If
                Dim di As New IO.DirectoryInfo(glbStorageFolder)
                ' Only files directly inside each folder are copied, and each folder has its own
                ' list of accepted extensions.
                Dim diar1 As IO.FileInfo() = di.GetFiles("*.*", SearchOption.TopDirectoryOnly)
                Dim dra As IO.FileInfo
                For Each dra In diar1
                    If LCase(dra.Extension) = ".jpg" Or _
                           LCase(dra.Extension) = ".wav" Or _
                           LCase(dra.Extension) = ".wmi" Or _
                           LCase(dra.Extension) = ".avi" Or _
                           LCase(dra.Extension) = ".rtf" Or _
                           LCase(dra.Extension) = ".txt" Then
                        Try
                            ' File.Copy is called without overwrite, so a file that already exists
                            ' in the new folder makes it throw. The exception is swallowed, which
                            ' keeps the existing copy and lets the loop go on.
                            File.Copy(dra.FullName, txtStorageFolder.Text & "\" & dra.Name)
                        Catch ex As Exception
                        End Try
                    End If
                Next
                Dim di1 As New IO.DirectoryInfo(glbStorageFolder & "\Background")
                Dim diar2 As IO.FileInfo() = di1.GetFiles("*.*", SearchOption.TopDirectoryOnly)
                Dim dra1 As IO.FileInfo
                For Each dra1 In diar2
                    If LCase(dra1.Extension) = ".jpg" Or _
                           LCase(dra1.Extension) = ".wav" Or _
                           LCase(dra1.Extension) = ".wmv" Or _
                           LCase(dra1.Extension) = ".avi" Then
                        Try
                            File.Copy(dra1.FullName, txtStorageFolder.Text & "\Background\" & dra1.Name)
                        Catch ex As Exception
                        End Try
                    End If
                Next
                Dim di2 As New IO.DirectoryInfo(glbStorageFolder & "\Buttons")
                Dim diar3 As IO.FileInfo() = di2.GetFiles("*.*", SearchOption.TopDirectoryOnly)
                Dim dra2 As IO.FileInfo
                For Each dra2 In diar3
                    If LCase(dra2.Extension) = ".jpg" Or _
                           LCase(dra2.Extension) = ".txt" Then
                        Try
                            File.Copy(dra2.FullName, txtStorageFolder.Text & "\Buttons\" & dra2.Name)
                        Catch ex As Exception
                        End Try
                    End If
                Next
                Dim di3 As New IO.DirectoryInfo(glbStorageFolder & "\Questions")
                Dim diar4 As IO.FileInfo() = di3.GetFiles("*.*", SearchOption.TopDirectoryOnly)
                Dim dra3 As IO.FileInfo
                For Each dra3 In diar4
                    If LCase(dra3.Extension) = ".jpg" Or _
                           LCase(dra3.Extension) = ".txt" Then
                        Try
                            File.Copy(dra3.FullName, txtStorageFolder.Text & "\Questions\" & dra3.Name)
                        Catch ex As Exception
                        End Try
                    End If
                Next
                Dim di4 As New IO.DirectoryInfo(glbStorageFolder & "\Sounds")
                Dim diar5 As IO.FileInfo() = di4.GetFiles("*.*", SearchOption.TopDirectoryOnly)
                Dim dra4 As IO.FileInfo
                For Each dra4 In diar5
                    If LCase(dra4.Extension) = ".wav" Then
                        Try
                            File.Copy(dra4.FullName, txtStorageFolder.Text & "\Sounds\" & dra4.Name)
                        Catch ex As Exception
                        End Try
                    End If
                Next
                ' Every file in Data is copied whatever its extension.
                Dim di5 As New IO.DirectoryInfo(glbStorageFolder & "\Data")
                Dim diar6 As IO.FileInfo() = di5.GetFiles("*.*", SearchOption.TopDirectoryOnly)
                Dim dra5 As IO.FileInfo
                For Each dra5 In diar6
                    Try
                        File.Copy(dra5.FullName, txtStorageFolder.Text & "\Data\" & dra5.Name)
                    Catch ex As Exception
                    End Try
                Next

                ' The global switches to the new folder only after all the copies, so everything
                ' below, including the setup file, uses the new folder.
                glbStorageFolder = txtStorageFolder.Text
            Catch ex As Exception
                MsgBox("This folder does not have write permissions. Select another")
                txtStorageFolder.Text = ""
            End Try
        End If

        ''There are far more possible button/pictures and timer combinations
        ''than can be represented in the small DataGridView. Instead there is 
        ''a single button only that moves around the screen
        ''This button can be proceeded by a single picture or a single color
        ''There is NO last button for this version
        ''only a single button, either colour or picture, is available for clicking
        If chkOneColorOnly.Checked = True Or Not IsNumeric(txtOneColorToUse.Text) Then
            ' The one-colour number is 1-based. Non-numeric text, even with one-colour mode off, or
            ' a number outside 1 to the colour count, falls back to "1".
            If IsNumeric(txtOneColorToUse.Text) Then
                ' Example: with 4 colours in use, an entry of "6" or "0" becomes "1".
                If CInt(txtOneColorToUse.Text) > nudColorsToUse.Value Or CInt(txtOneColorToUse.Text) < 1 Then
                    txtOneColorToUse.Text = "1"
                End If
            Else
                txtOneColorToUse.Text = "1"
            End If
        End If

        ' Any failure while writing or applying the settings shows one message; the form still
        ' closes below.
        Try
            Dim sw As New StreamWriter(glbStorageFolder & "\SAG3_Setup.txt", False)
            Dim strString As String = ""
            ' The values are written in a fixed order that defines the field indexes used by
            ' Setup_Initial_State and by the re-parse below. Field 0 is the colour count, 1 to 6
            ' the ARGB colours, then 7 and 8 for one-colour mode.
            strString = nudColorsToUse.Value & ","
            ''The following represents the entries for the colors to be used
            ''and the default sequence they will be displayed
            strString = strString & dgv2.Rows(0).Cells(2).Style.BackColor.ToArgb.ToString & ","
            strString = strString & dgv2.Rows(1).Cells(2).Style.BackColor.ToArgb.ToString & ","
            strString = strString & dgv2.Rows(2).Cells(2).Style.BackColor.ToArgb.ToString & ","
            strString = strString & dgv2.Rows(3).Cells(2).Style.BackColor.ToArgb.ToString & ","
            strString = strString & dgv2.Rows(4).Cells(2).Style.BackColor.ToArgb.ToString & ","
            strString = strString & dgv2.Rows(5).Cells(2).Style.BackColor.ToArgb.ToString & ","
            strString = strString & chkOneColorOnly.Checked & ","
            ' Separators of ", " after fields 8 to 11 give fields 9 to 12 a leading space, which
            ' the readers trim.
            strString = strString & txtOneColorToUse.Text & ", "
            ''The remainder of the settings
            strString = strString & nudSeconds.Value.ToString & ", "
            strString = strString & chkCurrentScore.Checked & ", "
            strString = strString & chkEndScore.Checked & ", "
            strString = strString & chkShowAnswers.Checked & ","
            ' Commas are removed from the group code so that it cannot add fields to the line. The
            ' line continues with fields 13 to 17, the six use-picture flags (18 to 23), the six
            ' picture names (24 to 29), the password (30) and the counter (31).
            strString = strString & _
                                     cboQuestionGroup.Tag.replace(",", "") & "," & _
                                     chkLogResults.Checked & "," & _
                                     txtButtonSize.Text & "," & _
                                     txtQuestionSequence.Text & "," & _
                                     txtColorSequence.Text & "," & _
                                     dgv2.Rows(0).Cells(1).Value.ToString & "," & _
                                     dgv2.Rows(1).Cells(1).Value.ToString & "," & _
                                     dgv2.Rows(2).Cells(1).Value.ToString & "," & _
                                     dgv2.Rows(3).Cells(1).Value.ToString & "," & _
                                     dgv2.Rows(4).Cells(1).Value.ToString & "," & _
                                     dgv2.Rows(5).Cells(1).Value.ToString & "," & _
                                     dgv2.Rows(0).Cells(4).Value & "," & _
                                     dgv2.Rows(1).Cells(4).Value & "," & _
                                     dgv2.Rows(2).Cells(4).Value & "," & _
                                     dgv2.Rows(3).Cells(4).Value & "," & _
                                     dgv2.Rows(4).Cells(4).Value & "," & _
                                     dgv2.Rows(5).Cells(4).Value & "," & _
                                     txtPassword.Text & "," & _
                                     Trim(txtIterations.Text)
            sw.Write(strString)
            sw.Flush()
            sw.Close()
            sw = Nothing
            ''Now need to update all global variables
            strSetupValues = Split(strString, ",")
            ' The globals are filled from the same string that was just written, so memory and
            ' file agree without reading the file back.
            intColorsToUse = strSetupValues(0)
            blnOneColorOnly = strSetupValues(7)
            ' The file keeps the one-colour number 1-based, but the global is 0-based; an entry of
            ' "3" becomes 2.
            intOneColorToUse = CInt(strSetupValues(8)) - 1
            dblSeconds = strSetupValues(9)
            blnShowCurrentScore = Trim(strSetupValues(10))
            blnShowEndScore = Trim(strSetupValues(11))
            blnShowAnswers = Trim(strSetupValues(12))
            strGroupLevel = Trim(strSetupValues(13))
            blnLogResults = Trim(strSetupValues(14))
            strButtonSize = strSetupValues(15)
            strQuestionSequence = strSetupValues(16)
            strColorSequence = strSetupValues(17)
            strConfigPassword = strSetupValues(30)
            ' A blank counter is stored as 0 rather than converted.
            If strSetupValues(31) = "" Then
                intIterations = 0
            Else
                intIterations = strSetupValues(31)
            End If
            Dim img As Image
            ' A slot with no picture name, or whose file no longer exists in Buttons, has its
            ' use-picture flag forced to False, whatever was ticked in the grid.
            For i = 0 To 5
                clrBackColor(i) = Color.FromArgb(strSetupValues(i + 1))
                blnUsePictures(i) = Trim(strSetupValues(i + 18))
                If Len(strSetupValues(i + 24)) = 0 Then ''if no button picture
                    imgPictures(i) = Nothing
                    imgPicturesFileName(i) = ""
                    blnUsePictures(i) = False
                Else
                    If File.Exists(glbStorageFolder & "\Buttons\" & strSetupValues(i + 24)) Then
                        imgPicturesFileName(i) = strSetupValues(i + 24)
                        img = Image.FromFile((glbStorageFolder & "\Buttons\" & imgPicturesFileName(i)).Replace("\", IO.Path.DirectorySeparatorChar))
                        ' Images are sized with the button size just saved, using the same S, M
                        ' and L sizes as in Setup_Initial_State.
                        Select Case strButtonSize
                            Case "S"
                                imgPictures(i) = ResizeImage(img, 80, 80)
                            Case "M"
                                imgPictures(i) = ResizeImage(img, 180, 180)
                            Case "L"
                                imgPictures(i) = ResizeImage(img, 280, 280)
                        End Select
                        img.Dispose()
                    Else
                        imgPictures(i) = Nothing
                        imgPicturesFileName(i) = ""
                        blnUsePictures(i) = False
                    End If

                End If

            Next
            img = Nothing
            ' Runs after the colour and picture globals are updated, so the random colours and the
            ' picture lists use the new settings and folder.
            BuildRandomColors()
            Get_Pictures()
            ''Keep a setting  Therefore even if setup file deleted
            SaveSetting(DecodeProductCode(glbProductCode), "Config", "Folder", glbStorageFolder)
        Catch ex As Exception
            MsgBox("Cannot create Setup file. Check permissions of nominated folder using the Configuration")
        End Try
        Application.DoEvents()
        ' Closing raises frmConfiguration_Closed, which checks the storage folder once more.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Copies a chosen file into the Background subfolder and adds its name to the grid. A name
    ''' already present in that folder is refused, not overwritten.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Try
            Dim strFile As String = ""
            ' The first filter entry matches all files, so any type can be picked despite its
            ' label.
            ofd1.Filter = "Pictures (.jpg)|*.*|AVI files (*.avi)|*.avi|WMV files (*.wmv)|*.wmv"
            ofd1.FileName = ""
            ofd1.InitialDirectory = glbStorageFolder
            If ofd1.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim strfields() As String
                ' The file name is the last piece of the chosen path, split on the platform's
                ' directory separator.
                strfields = Split(ofd1.FileName, IO.Path.DirectorySeparatorChar)
                strFile = strfields(strfields.Length - 1)
                If File.Exists(glbStorageFolder & "\Background\" & strFile) Then
                    MsgBox("File already exists in table")
                Else
                    File.Copy(ofd1.FileName, glbStorageFolder & "\Background\" & strFile)
                    dgv1.Rows.Add(strFile)
                End If
            End If
        Catch ex As Exception
            MsgBox("Error detected with this file. It has not been added." & vbCrLf & "Error = " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the file behind each selected row from the Background subfolder and removes the row.
    ''' An exception stops the loop and shows the message, so earlier deletions stay done.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            If dgv1.SelectedRows.Count = 0 Then
                MsgBox("No files have been selected for deletion")
                Exit Sub
            End If
            Dim dgvr1 As DataGridViewRow
            For Each dgvr1 In dgv1.SelectedRows
                File.Delete(glbStorageFolder & "\Background\" & dgvr1.Cells(0).Value)
                dgv1.Rows.Remove(dgvr1)
            Next
        Catch ex As Exception
            MsgBox("Error detected with this file. It has not been deleted." & vbCrLf & "Error = " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows rows 0 to count minus 1 and hides the rest. Errors from rows that do not exist yet, or
    ''' that cannot be hidden, are ignored.
    ''' </summary>
    Private Sub nudColorsToUse_ValueChanged(sender As Object, e As EventArgs) Handles nudColorsToUse.ValueChanged
        For i = 0 To 5
            If i <= nudColorsToUse.Value - 1 Then
                Try
                    dgv2.Rows.Item(i).Visible = True
                Catch ex As Exception
                End Try
            Else
                Try
                    dgv2.Rows.Item(i).Visible = False
                Catch ex As Exception
                End Try
            End If
        Next
    End Sub

    ''' <summary>
    ''' A newly picked folder is accepted only if test.txt can be written there. The five subfolders
    ''' are then created as needed, and on failure the text box is cleared.
    ''' </summary>
    Private Sub btnLookup_Click(sender As Object, e As EventArgs) Handles btnLookup.Click
        Dim strFolder As String
        If FBD1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            txtStorageFolder.Text = FBD1.SelectedPath
            Try
                Dim f1 As New StreamWriter(txtStorageFolder.Text & "\test.txt", False)
                f1.Close()
                strFolder = txtStorageFolder.Text & "\Background"
                If Directory.Exists(strFolder) = False Then
                    Directory.CreateDirectory(strFolder)
                End If
                strFolder = txtStorageFolder.Text & "\Buttons"
                If Directory.Exists(strFolder) = False Then
                    Directory.CreateDirectory(strFolder)
                End If
                strFolder = txtStorageFolder.Text & "\Questions"
                If Directory.Exists(strFolder) = False Then
                    Directory.CreateDirectory(strFolder)
                End If
                strFolder = txtStorageFolder.Text & "\Sounds"
                If Directory.Exists(strFolder) = False Then
                    Directory.CreateDirectory(strFolder)
                End If
                strFolder = txtStorageFolder.Text & "\Data"
                If Directory.Exists(strFolder) = False Then
                    Directory.CreateDirectory(strFolder)
                End If
            Catch ex As Exception
                MsgBox("This folder does not have write permissions. Select another")
                txtStorageFolder.Text = ""
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Runs on every close except after a refused password. If the folder is missing it only warns;
    ''' if it exists but cannot be written, End terminates the whole program.
    ''' </summary>
    Private Sub frmConfiguration_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        If blnPassword = False Then
            Exit Sub
        End If
        ''Make sure the permissions are valid for this folder
        ''write permissions are necessary to run the game
        If Directory.Exists(txtStorageFolder.Text) = False Then
            MsgBox("File storage folder must exist. Folder " & txtStorageFolder.Text & " does not exist")
            Exit Sub
        End If
        Try
            Dim f1 As New StreamWriter(txtStorageFolder.Text & "\test.txt", False)
            f1.Close()
        Catch ex As Exception
            MsgBox("Nominated storage folder does not have write permissions." & vbCrLf & _
                   "Select another folder or correct by changing the permissions")
            MsgBox("Program is closing")
            End
        End Try

    End Sub

    Private Sub Label8_Click(sender As Object, e As EventArgs) Handles Label8.Click

    End Sub

    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click

    End Sub

    Private Sub txtStorageFolder_TextChanged(sender As Object, e As EventArgs) Handles txtStorageFolder.TextChanged

    End Sub

    ''' <summary>
    ''' The one-colour number can be edited only while one-colour mode is ticked.
    ''' </summary>
    Private Sub chkOneColorOnly_CheckedChanged(sender As Object, e As EventArgs) Handles chkOneColorOnly.CheckedChanged
        If chkOneColorOnly.Checked Then
            txtOneColorToUse.Enabled = True
        Else
            txtOneColorToUse.Enabled = False
        End If
    End Sub

    Private Sub txtButtonSize_TextChanged(sender As Object, e As EventArgs) Handles txtButtonSize.TextChanged

    End Sub

    ''' <summary>
    ''' Upper-cases the entry. Anything other than S, M or L is replaced with "S" and focus returns
    ''' to the box.
    ''' </summary>
    Private Sub txtButtonSize_Leave(sender As Object, e As EventArgs) Handles txtButtonSize.Leave
        txtButtonSize.Text = UCase(txtButtonSize.Text)
        Select Case txtButtonSize.Text
            Case "S", "M", "L"
            Case Else
                MsgBox("Button size must be 'S', 'M' or 'L'")
                txtButtonSize.Text = "S"
                txtButtonSize.Focus()
        End Select

    End Sub

    ''' <summary>
    ''' Stores in Tag the text before the first space of the selected item, which is the group code
    ''' given by LoadGroupCombo. If that fails, for example with no item selected, Tag becomes "?".
    ''' </summary>
    Private Sub cboQuestionGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboQuestionGroup.SelectedIndexChanged
        Try
            Dim strFields() As String = Split(cboQuestionGroup.Items(cboQuestionGroup.SelectedIndex), " ")
            cboQuestionGroup.Tag = strFields(0)
        Catch ex As Exception
            cboQuestionGroup.Tag = "?"
        End Try
    End Sub

    Private Sub txtSequence_TextChanged(sender As Object, e As EventArgs) Handles txtQuestionSequence.TextChanged

    End Sub

    ''' <summary>
    ''' Upper-cases the entry and returns focus when it is neither S nor R. Unlike the button size,
    ''' the bad text is kept.
    ''' </summary>
    Private Sub txtSequence_Leave(sender As Object, e As EventArgs) Handles txtQuestionSequence.Leave
        txtQuestionSequence.Text = UCase(txtQuestionSequence.Text)
        If txtQuestionSequence.Text <> "S" And txtQuestionSequence.Text <> "R" Then
            MsgBox("Sequence must be S or R")
            txtQuestionSequence.Focus()
        End If
    End Sub

    Private Sub txtColorSequence_TextChanged(sender As Object, e As EventArgs) Handles txtColorSequence.TextChanged

    End Sub

    Private Sub txtColorSequence_Leave(sender As Object, e As EventArgs) Handles txtColorSequence.Leave
        txtColorSequence.Text = UCase(txtColorSequence.Text)
        If txtColorSequence.Text <> "S" And txtColorSequence.Text <> "R" Then
            MsgBox("Sequence must be S or R")
            txtColorSequence.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Handles clicks in the six colour rows: column 2 changes the slot's colour and column 3 picks
    ''' or removes a button picture. Clicks on headers or other rows are ignored.
    ''' </summary>
    Private Sub dgv2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv2.CellContentClick
        Dim intCount As Integer = 0
        Dim strImageFile As String
        If e.RowIndex < 0 Or e.RowIndex > 5 Then
            Exit Sub
        End If
        ''Must be one of the table values
        Select Case e.ColumnIndex
            Case 2                                      ''for the change of color cell
                ' The cell's style object is passed to ChangeColor, which can change its colour
                ' directly; moving the current cell afterwards keeps the colour cell from staying
                ' selected.
                ChangeColor(dgv2.Rows(e.RowIndex).Cells(2).Style, "B")
                dgv2.CurrentCell = dgv2.Rows(e.RowIndex).Cells(0)
                Application.DoEvents()

            Case 3                                      ''for the pictures
                ' An empty file name means the slot has no picture, so the picker list is offered;
                ' otherwise the click asks whether to remove the current picture.
                If Len(dgv2.Rows(e.RowIndex).Cells(4).Value) = 0 Then
                    lstImages.Items.Clear()
                    strImageFile = ""
                    For intCount = 0 To dgv1A.Rows.Count - 1
                        strImageFile = dgv1A.Rows(intCount).Cells(0).Value
                        ' Only names whose last three characters are "jpg", in any case, are
                        ' offered.
                        If strImageFile IsNot Nothing AndAlso LCase(strImageFile.Substring(strImageFile.Length - 3, 3)) = "jpg" Then ''last 3 x's of filename
                            lstImages.Items.Add(dgv1A.Rows(intCount).Cells(0).Value)
                        End If
                    Next
                    ''There should be some pictures to select
                    lstImages.Visible = True
                    ' The row is remembered in intListImage so that lstImages_SelectedIndexChanged
                    ' knows which slot to update.
                    intListImage = e.RowIndex
                Else
                    If MsgBox("Remove the current image", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        dgv2.Rows(e.RowIndex).Cells(3).Value = Nothing
                        dgv2.Rows(e.RowIndex).Cells(4).Value = ""
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Loads the chosen file from Buttons, puts a 40 by 40 thumbnail and the file name into the
    ''' remembered row, and hides the list. Only the name is kept; the full-size image is built when
    ''' the settings are saved.
    ''' </summary>
    Private Sub lstImages_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstImages.SelectedIndexChanged
        If Len(Trim(lstImages.SelectedItem)) > 0 Then
            Dim img As Image
            img = Image.FromFile((glbStorageFolder & "\Buttons\" & lstImages.SelectedItem).Replace("\", IO.Path.DirectorySeparatorChar))
            dgv2.Rows(intListImage).Cells(3).Value = ResizeImage(img, 40, 40)
            dgv2.Rows(intListImage).Cells(4).Value = lstImages.SelectedItem
            img.Dispose()
            img = Nothing
            dgv2.CurrentCell = dgv2.Rows(0).Cells(0)       ''stops warning message about object reference
            dgv2.BeginEdit(True)
        End If
        lstImages.Visible = False
    End Sub

    ''' <summary>
    ''' Strips every "~" from the password. Setting Text raises this event again, but the second
    ''' pass changes nothing, so it stops there.
    ''' </summary>
    Private Sub txtPassword_TextChanged(sender As Object, e As EventArgs) Handles txtPassword.TextChanged
        txtPassword.Text = txtPassword.Text.Replace("~", "")
    End Sub

    ''' <summary>
    ''' Same as btnAdd_Click but for button pictures: JPG files only, copied into the Buttons
    ''' subfolder.
    ''' </summary>
    Private Sub btnAdd1A_Click(sender As Object, e As EventArgs) Handles btnAdd1A.Click
        Try
            Dim strFile As String = ""
            ofd1.Filter = "Pictures (.jpg)|*.jpg"
            ofd1.FileName = ""
            ofd1.InitialDirectory = glbStorageFolder
            If ofd1.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim strfields() As String
                strfields = Split(ofd1.FileName, IO.Path.DirectorySeparatorChar)
                strFile = strfields(strfields.Length - 1)
                If File.Exists(glbStorageFolder & "\Buttons\" & strFile) Then
                    MsgBox("File already exists in table")
                Else
                    File.Copy(ofd1.FileName, glbStorageFolder & "\Buttons\" & strFile)
                    dgv1A.Rows.Add(strFile)
                End If
            End If
        Catch ex As Exception
            MsgBox("Error detected with this file. It has not been added." & vbCrLf & "Error = " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same as btnDelete_Click but for the Buttons subfolder and the button picture grid.
    ''' </summary>
    Private Sub btnDelete1A_Click(sender As Object, e As EventArgs) Handles btnDelete1A.Click
        Try
            If dgv1A.SelectedRows.Count = 0 Then
                MsgBox("No files have been selected for deletion")
                Exit Sub
            End If
            Dim dgvr1 As DataGridViewRow
            For Each dgvr1 In dgv1A.SelectedRows
                File.Delete(glbStorageFolder & "\Buttons\" & dgvr1.Cells(0).Value)
                dgv1A.Rows.Remove(dgvr1)
            Next
        Catch ex As Exception
            MsgBox("Error detected with this file. It has not been deleted." & vbCrLf & "Error = " & ex.Message)
        End Try
    End Sub

    Private Sub txtIterations_TextChanged(sender As Object, e As EventArgs) Handles txtIterations.TextChanged

    End Sub

    ''' <summary>
    ''' A blank counter is allowed and saved as 0; non-numeric text is cleared after a warning.
    ''' </summary>
    Private Sub txtIterations_Leave(sender As Object, e As EventArgs) Handles txtIterations.Leave
        If Trim(txtIterations.Text) <> "" Then
            If Not IsNumeric(txtIterations.Text) Then
                MsgBox("Counter field must be numeric if entered")
                txtIterations.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clearing the combo's text also clears Tag, so no question group is saved.
    ''' </summary>
    Private Sub cboQuestionGroup_Leave(sender As Object, e As EventArgs) Handles cboQuestionGroup.Leave
        If Trim(cboQuestionGroup.Text) = "" Then
            cboQuestionGroup.Tag = ""
        End If
    End Sub

    Private Sub dgv1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv1.CellContentClick

    End Sub

    Private Sub chkEndScore_CheckedChanged(sender As Object, e As EventArgs) Handles chkEndScore.CheckedChanged

    End Sub
End Class
