' Edits the in-memory quiz tables behind a password prompt. QGT holds group records
' "code~description~topscore" and QQT holds question records
' "group~number~score~question~answer~multi~answerNo~pictures". Both tables use "ZZZZZ" records as
' empty slots, and Array.Sort after question saves and deletes keeps those slots behind the real
' records, so lookups can stop at the first one. Picking a group fills the question list, picking
' a question fills the editor, and OK validates the fields and writes them back. Exit rewrites the
' questions file only when blnChanged is set, writing one line per question prefixed by its group
' record.
Imports System.IO

Public Class frmQuestions
    Dim intQGT As Integer = 0
    Dim intQQT As Integer = 0
    ''' <summary>
    ''' Set by any edit to QGT or QQT and never reset here; btnExit writes the file only when it is
    ''' True.
    ''' </summary>
    Dim blnChanged As Boolean = False
    ''' <summary>
    ''' Description and top score as they were when a group was picked from the combo; btnOK
    ''' rewrites the group record only when either field differs. The asterisk start values make the
    ''' first save count as a change unless a group was picked.
    ''' </summary>
    Dim strOrigDescription As String = "********"
    Dim strOrigTopScore As String = "********"

    Private Sub frmQuestions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim blnOK As Boolean = False
        ' Loops until the typed password matches. A blank configured password skips the prompt.
        ' Answering No closes the form and returns before the tables are loaded.
        Do Until blnOK = True
            If Len(Trim(strConfigPassword)) <> 0 Then
                If InputBox$("Enter the configuration password", "Configuration Password", "") = Trim(strConfigPassword) Then
                    blnOK = True
                Else
                    If MsgBox("Configuration password is incorrect. " & vbCrLf & "If you cannot remember the password use the " & _
                              "option to delete the Configuration file from the main menu" & vbCrLf & "Do you want to try the password again?", vbYesNo) = MsgBoxResult.No Then
                        Me.Close()
                        Exit Sub
                    End If
                End If
            Else
                blnOK = True
            End If
        Loop
        If blnOK = True Then
            ' LoadQuestionsTables fills QGT and QQT, and the combo is built from QGT, so this
            ' order matters.
            LoadQuestionsTables()
            Call LoadGroupCombo()
        End If

    End Sub

    Private Sub LoadGroupCombo()
        Dim strChoice() As String
        cboQG.Items.Clear()
        ' Scans at most 101 slots and stops at the first "ZZZZZ" record, so it relies on QGT being
        ' sorted with empty slots last. Each item is "code description", which
        ' cboQG_SelectedIndexChanged splits again at the first space.
        For X As Integer = 0 To 100 Step 1
            strChoice = Split(QGT(X), "~")
            If strChoice(0) = "ZZZZZ" Then Exit For
            cboQG.Items.Add(strChoice(0) & " " & strChoice(1))
        Next
    End Sub
    Private Sub ClearScreen()
        cboQG.Text = ""
        txtQG.Text = ""
        txtQGDescription.Text = ""
        txtQGTopScore.Text = ""
        ClearQuestion()
    End Sub

    Private Sub ClearQuestion()
        lstQuestions.Items.Clear()
        txtQN.Text = ""
        txtQNScore.Text = ""
        txtQuestion.Text = ""
        txtAnswer.Text = ""
        chkQMulti.Checked = False
        ' Answer number "0" means a free-text answer; btnOK treats any other value as a choice or
        ' picture number.
        txtQAnsNo.Text = "0"
        pb1.Tag = ""
        pb2.Tag = ""
        pb3.Tag = ""
        pb4.Tag = ""
        pb5.Tag = ""
        pb1.Image = Nothing
        pb2.Image = Nothing
        pb3.Image = Nothing
        pb4.Image = Nothing
        pb5.Image = Nothing
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Validates the group and question fields into one error text, then updates or adds the
        ' group record and then the question record. No question record is stored while any error
        ' is listed.
        Dim strError As String = ""
        Dim X As Integer = 0
        Dim strChoice() As String

        If Len(Trim(txtQG.Text)) = 0 Then strError = strError & "Question Group has not been entered" & vbCrLf
        If Len(Trim(txtQGDescription.Text)) = 0 Then strError = strError & "Question Group description has not been entered" & vbCrLf
        If Len(Trim(txtQGTopScore.Text)) = 0 Then
            ' A blank top score becomes 0 rather than an error.
            txtQGTopScore.Text = 0
        ElseIf Not IsNumeric(Trim(txtQGTopScore.Text)) Then
            strError = strError & "Question Group score must be numeric" & vbCrLf
        End If

        'Update the Array if the data has changed
        If Len(strError) = 0 AndAlso _
            ((strOrigDescription <> txtQGDescription.Text) Or (strOrigTopScore <> txtQGTopScore.Text)) Then
            ' Matches the group by code, or takes the first "ZZZZZ" slot when no question number
            ' is entered. With a question number, a new group is added further down via
            ' DoesGroupExist instead. The description is stored untrimmed here.
            X = 0
            ' With no question number, a group that is not there yet takes the first empty slot.
            For X = 0 To 100
                strChoice = Split(QGT(X), "~")
                If strChoice(0) = Trim(txtQG.Text) Or (strChoice(0) = "ZZZZZ" And Len(Trim(txtQN.Text)) = 0) Then
                    QGT(X) = Trim(txtQG.Text) & "~" & txtQGDescription.Text & "~" & txtQGTopScore.Text
                    blnChanged = True
                    Exit For
                End If
            Next
            ' Saving a group alone does not re-sort QGT. The new record sits in the first empty
            ' slot, which in a sorted table already follows every real record.
            If Len(Trim(txtQN.Text)) = 0 Then
                'Then they are adding another Group only so no need to check the question
                Exit Sub
            End If
        End If

        'Check Question Number
        If Len(Trim(txtQN.Text)) = 0 Then
            strError = strError & "Question Number has not been entered" & vbCrLf
        Else
            ' Single-digit numbers are padded, e.g. "7" becomes "07", so question records sort in
            ' number order as strings up to 99.
            txtQN.Text = Trim(txtQN.Text)
            If IsNumeric(txtQN.Text) Then
                If Len(txtQN.Text) = 1 Then
                    txtQN.Text = "0" & txtQN.Text
                End If
            Else

                ' A non-numeric number is shown in upper case and reported, and the save stops
                ' further down.
                txtQN.Text = UCase(txtQN.Text)
                strError = strError & "Question number must be numeric" & vbCrLf
            End If

        End If
        If Len(Trim(txtQNScore.Text)) = 0 Then
            txtQNScore.Text = 0
        ElseIf Not IsNumeric(Trim(txtQNScore.Text)) Then
            strError = strError & "Question number score must be numeric" & vbCrLf
        End If
        If Len(Trim(txtQAnsNo.Text)) = 0 Then
            txtQAnsNo.Text = 0
        ElseIf Not IsNumeric(Trim(txtQAnsNo.Text)) Then
            strError = strError & "Answer number must be numeric" & vbCrLf
        End If
        ' A multi-choice question needs a non-zero answer number; a checked box with "0" is
        ' rejected.
        If chkQMulti.Checked = True And (txtQAnsNo.Text = "0" Or Not IsNumeric(txtQAnsNo.Text)) Then
            'Question is a multi choice question but no choice provided
            strError = strError & "Multi choice selected but no nominated answer" & vbCrLf
        End If
        If Len(Trim(txtQuestion.Text)) = 0 Then strError = strError & "Question has not been entered" & vbCrLf

        ' Answer number "0" requires a text answer. A non-zero number with text treats the text as
        ' a ':' list of choices and needs one digit no larger than the count, e.g.
        ' "red:blue:green" accepts 1 to 3 and rejects 4. A non-zero number without text names
        ' picture slots that must hold files.
        If IsNumeric(txtQAnsNo.Text) Then
            If txtQAnsNo.Text = "0" Then
                If Len(Trim(txtAnswer.Text)) = 0 Then
                    strError = strError & "Question answer has not been entered" & vbCrLf
                End If
            Else
                'Check all the answers have been entered
                txtQAnsNo.Text = Trim(txtQAnsNo.Text)
                Dim strAnswer() As String = Split(txtAnswer.Text, ":")
                If Trim(txtAnswer.Text).Length > 0 Then
                    'They have entered the acceptable answer. Therefore check the answer is below the 
                    'Nominated answer number
                    If txtQAnsNo.Text.Length > 1 Then
                        strError = strError & "Answer cannot be more than 1 character if text answer is given" & vbCrLf
                    ElseIf CInt(txtQAnsNo.Text) > strAnswer.Length Then
                        strError = strError & "Correct Answer does not match with answer given " & vbCrLf
                    End If
                Else
                    'They have not put answers in so they should have 2 or more pictures
                    Dim strFinal(4) As String
                    ' Index 0 is unused so slot numbers 1 to 5 index strLoad directly.
                    Dim strLoad(5) As String
                    Dim strA As String
                    strLoad(1) = pb1.Tag
                    strLoad(2) = pb2.Tag
                    strLoad(3) = pb3.Tag
                    strLoad(4) = pb4.Tag
                    strLoad(5) = pb5.Tag
                    ' Only the first five characters are checked. For example, "31" becomes
                    ' "31XXX", is split into single characters and sorted to 1,3,X,X,X, and the
                    ' "X" entries are skipped.
                    strA = txtQAnsNo.Text.PadRight(5, "X")

                    For X = 0 To 4
                        strFinal(X) = Mid(strA, X + 1, 1)
                    Next
                    System.Array.Sort(strFinal)
                    'Now check that the selection is valid
                    For X = 0 To 4
                        If strFinal(X) <> "X" Then
                            ' The Val range test runs first, and AndAlso then lets the digit
                            ' string be converted to an index into strLoad. In VB an empty string
                            ' equals Nothing, so an empty Tag fails this test and is reported by
                            ' the Else branch.
                            If Val(strFinal(X)) >= 1 AndAlso Val(strFinal(X)) <= 5 AndAlso strLoad(strFinal(X)) <> Nothing Then
                                If Trim(strLoad(strFinal(X))).Length = 0 Then
                                    strError = strError & "Picture file " & strFinal(X) & " matching Correct Answer has not been entered " & vbCrLf
                                ElseIf Not File.Exists(glbStorageFolder & "\Questions\" & strLoad(strFinal(X))) Then
                                    strError = strError & "Picture file " & strFinal(X) & " does not exist " & vbCrLf
                                End If
                            Else
                                strError = strError & "Picture file " & strFinal(X) & " does not exist " & vbCrLf
                            End If
                        End If

                    Next
                End If
            End If
        End If

        ' Any listed error stops the save here, although a group record already updated above
        ' stays updated.
        If Len(strError) > 0 Then
            MsgBox("Error Detected" & vbCrLf & strError)
            Exit Sub
        End If
        Dim intG As Integer = 0
        Dim intQ As Integer = 0
        ' 9999 is treated as not found. Looking up "ZZZZZ" instead gives the first empty slot, and
        ' 9999 there means the table is full.
        intG = DoesGroupExist(txtQG.Text)
        If intG = 9999 Then
            If MsgBox("Group does not exist. Do you want to add it?", vbYesNo) = MsgBoxResult.No Then
                ClearScreen()
                txtQG.Focus()
                Exit Sub
            Else
                intG = DoesGroupExist("ZZZZZ")
                If intG = 9999 Then
                    MsgBox("Too many groups. Cannot be added")
                    Exit Sub
                End If
            End If

        End If
        QGT(intG) = Trim(txtQG.Text) & "~" & Trim(txtQGDescription.Text) & "~" & Trim(txtQGTopScore.Text)
        ' Sorting moves the empty "ZZZZZ" slots back behind the real groups, which the sentinel
        ' scans rely on.
        System.Array.Sort(QGT)
        'Check the Question exists before attempting to update the Questions array
        intQ = DoesQuestionExist(txtQG.Text, txtQN.Text)
        If intQ = 9999 Then
            If MsgBox("Question does not exist. Do you want to add it?", vbYesNo) = MsgBoxResult.No Then
                ClearScreen()
                txtQG.Focus()
                Exit Sub
            Else
                ' Passing "ZZZZZ" makes DoesQuestionExist return the first empty slot instead of a
                ' match.
                intQ = DoesQuestionExist("ZZZZZ", 0)
                If intQ = 9999 Then
                    MsgBox("Too many Questions. Cannot be added")
                    Exit Sub
                End If
            End If
        End If
        Dim strPicture As String = ""
        ' Picture names are kept by slot position; for example, only slots 1 and 3 filled gives
        ' "a.jpg::c.jpg::". This lets lstQuestions_SelectedIndexChanged put each name back in its
        ' own box.
        strPicture = pb1.Tag & ":" & pb2.Tag & ":" & pb3.Tag & ":" & pb4.Tag & ":" & pb5.Tag
        ' This field order is the record layout that LoadQuestions, DoesQuestionExist and btnExit
        ' read by index. The checkbox is stored as "True" or "False".
        QQT(intQ) = Trim(txtQG.Text) & "~" & Trim(txtQN.Text) & "~" & Trim(txtQNScore.Text) & "~" & _
            Trim(txtQuestion.Text) & "~" & Trim(txtAnswer.Text) & "~" & Trim(chkQMulti.Checked.ToString) & _
            "~" & Trim(txtQAnsNo.Text) & "~" & strPicture
        System.Array.Sort(QQT)
        ClearQuestion()
        Call LoadQuestions(txtQG.Text)
        blnChanged = True


    End Sub

    Private Sub cboQG_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboQG.SelectedIndexChanged
        Dim strStuff() As String
        Dim X As Integer = 0
        X = cboQG.SelectedIndex
        ' The item text is "code description". The code is the part before the first space, and
        ' the description is everything after the code, trimmed.
        If X >= 0 And X < cboQG.Items.Count Then
            strStuff = Split(cboQG.Items(X), " ")
            txtQG.Text = strStuff(0)
            If strStuff.Length > 1 Then
                txtQGDescription.Text = Trim(Mid(cboQG.Items(X), Len(txtQG.Text) + 1))
                strOrigDescription = txtQGDescription.Text
            Else
                txtQGDescription.Text = "No description nominated"
            End If
            Dim intG As Integer = 0
            ' The top score comes from field 2 of the group record. The strOrig snapshots let
            ' btnOK detect edits to the group.
            intG = DoesGroupExist(txtQG.Text)
            strStuff = Split(QGT(intG), "~")
            txtQGTopScore.Text = strStuff(2)
            strOrigTopScore = txtQGTopScore.Text
            LoadQuestions(txtQG.Text)
        End If
    End Sub

    Private Sub cboQG_Enter(sender As Object, e As EventArgs) Handles cboQG.Enter
        ' Rebuilding on entry picks up groups added by btnOK since the last load.
        LoadGroupCombo()
    End Sub

    Private Sub LoadQuestions(ByVal passGroup As String)
        Dim strStuff() As String
        Dim X As Integer = 0

        lstQuestions.Items.Clear()

        ' Scans at most 1001 slots and stops at the first empty record. List items are "number
        ' question", matching what the selection handler splits.
        For X = 0 To 1000
            strStuff = Split(QQT(X), "~")
            If strStuff(0) = "ZZZZZ" Then Exit For
            If strStuff(0) = Trim(passGroup) Then lstQuestions.Items.Add(strStuff(1) & " " & strStuff(3))
        Next
    End Sub

    Private Sub lstQuestions_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstQuestions.SelectedIndexChanged
        Dim strStuff() As String
        Dim strA1() As String
        Dim X As Integer = 0
        Dim strWork As String
        ' List items are "number question", so the first space-separated token is the question
        ' number. Clearing the list leaves no selection.
        If lstQuestions.SelectedIndex < 0 Then Exit Sub
        strStuff = Split(lstQuestions.Items(lstQuestions.SelectedIndex), " ")
        txtQN.Text = Trim(strStuff(0))
        'Get the rest of the details from the question in the correct group
        Dim intQ As Integer = DoesQuestionExist(txtQG.Text, txtQN.Text)
        If intQ = 9999 Then
            MsgBox("Question could not be found")
            Exit Sub
        End If
        strStuff = Split(QQT(intQ), "~")
        txtQN.Text = Trim(strStuff(1))
        txtQNScore.Text = Trim(strStuff(2))
        ' Converts the stored "True"/"False" text back to Boolean.
        chkQMulti.Checked = strStuff(5)
        txtQAnsNo.Text = Trim(strStuff(6))
        txtQuestion.Text = Trim(strStuff(3))
        txtAnswer.Text = Trim(strStuff(4))
        'Deal with pictures
        strA1 = Split(strStuff(7), ":")
        ' All five boxes are cleared first so that slots empty in this record do not keep the
        ' previous question's pictures.
        pb1.Tag = "" : pb1.Image = Nothing : ToolTip1.SetToolTip(pb1, "")
        pb2.Tag = "" : pb2.Image = Nothing : ToolTip1.SetToolTip(pb2, "")
        pb3.Tag = "" : pb3.Image = Nothing : ToolTip1.SetToolTip(pb3, "")
        pb4.Tag = "" : pb4.Image = Nothing : ToolTip1.SetToolTip(pb4, "")
        pb5.Tag = "" : pb5.Image = Nothing : ToolTip1.SetToolTip(pb5, "")
        ' Position X in the ':' list maps to box X+1. A name whose file is not in the Questions
        ' folder leaves its box and Tag blank, so saving the question again drops that name.
        For X = 0 To strA1.Length - 1
            If Trim(strA1(X)).Length > 0 AndAlso File.Exists(glbStorageFolder & "\Questions\" & Trim(strA1(X))) Then
                strWork = Trim(strA1(X))
                ' The backslash path is converted to the platform separator before loading, and
                ' the box shows the 100 by 100 result of ResizeImage.
                Dim imgOri As System.Drawing.Image = System.Drawing.Image.FromFile((glbStorageFolder & "\Questions\" & strWork).Replace("\", IO.Path.DirectorySeparatorChar))
                Select Case X
                    Case 0
                        pb1.Image = ResizeImage(imgOri, 100, 100)
                        pb1.Tag = strWork : ToolTip1.SetToolTip(pb1, strWork)
                    Case 1
                        pb2.Image = ResizeImage(imgOri, 100, 100)
                        pb2.Tag = strWork : ToolTip1.SetToolTip(pb2, strWork)
                    Case 2
                        pb3.Image = ResizeImage(imgOri, 100, 100)
                        pb3.Tag = strWork : ToolTip1.SetToolTip(pb3, strWork)
                    Case 3
                        pb4.Image = ResizeImage(imgOri, 100, 100)
                        pb4.Tag = strWork : ToolTip1.SetToolTip(pb4, strWork)
                    Case 4
                        pb5.Image = ResizeImage(imgOri, 100, 100)
                        pb5.Tag = strWork : ToolTip1.SetToolTip(pb5, strWork)
                End Select
            End If
        Next

    End Sub


    Private Sub txtQNLookup_TextChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Returns the QQT index of the record with this group and number, comparing numbers as
    ''' integers so "07" matches 7. With group "ZZZZZ" it returns the first empty slot instead. It
    ''' returns 9999 when an empty slot comes first or slot 1000 is passed. Example: with "GEO~01",
    ''' "GEO~02" and then "ZZZZZ", ("GEO", 2) gives 1, ("ZZZZZ", 0) gives 2 and ("GEO", 3) gives
    ''' 9999.
    ''' </summary>
    Public Function DoesQuestionExist(ByVal passgroup As String, ByVal passQuestion As Integer) As Integer
        Dim strStuff() As String
        Dim X As Integer = 0
        DoesQuestionExist = 9999
        For X = 0 To 1000
            strStuff = Split(QQT(X), "~")
            If strStuff(0) = "ZZZZZ" Then
                'reached the end
                'if looking for the end position retun that as the location else question is not found
                If passgroup = "ZZZZZ" Then DoesQuestionExist = X
                Exit For
            End If
            ' Only real records reach this test, and their number field must convert with CInt.
            If strStuff(0) = Trim(passgroup) And CInt(strStuff(1)) = passQuestion Then
                'found it
                DoesQuestionExist = X
                Exit For
            End If
        Next
    End Function

    Private Sub btnDeleteGroup_Click(sender As Object, e As EventArgs) Handles btnDeleteGroup.Click
        'This deletes a group and all related questions
        Dim X As Integer = 0
        Dim strStuff() As String
        ' Scans all 101 slots without asking for confirmation. The blank record keeps three fields
        ' so field 2 still exists for later splits such as the top score lookup.
        For X = 0 To 100
            strStuff = Split(QGT(X), "~")
            If Trim(strStuff(0)) = Trim(txtQG.Text) Then
                'then delete it
                QGT(X) = "ZZZZZ~~0"
            End If
        Next
        'Resort the table
        System.Array.Sort(QGT)
        ' Every question of the group is blanked with an eight-field empty record matching the
        ' question layout, and sorting then moves these behind the remaining questions.
        For X = 0 To 1000
            strStuff = Split(QQT(X), "~")
            If Trim(strStuff(0)) = Trim(txtQG.Text) Then
                'then delete it
                QQT(X) = "ZZZZZ~~~~~~~"
            End If
        Next
        'Resort the table
        System.Array.Sort(QQT)
        'reload everything
        ClearQuestion()
        txtQG.Text = ""
        txtQGDescription.Text = ""
        Call LoadGroupCombo()
        cboQG.Text = ""
        lstQuestions.Items.Clear()
        blnChanged = True
    End Sub

    Private Sub btnDeleteQuestion_Click(sender As Object, e As EventArgs) Handles btnDeleteQuestion.Click
        If IsNumeric(txtQN.Text) Then
            Dim X As Integer = 0
            Dim strStuff() As String
            For X = 0 To 1000
                strStuff = Split(QQT(X), "~")
                ' AndAlso skips the number test for empty records, whose blank number field would
                ' not convert to a number. The String-to-Integer comparison converts the string,
                ' so "07" matches 7.
                If Trim(strStuff(0)) = Trim(txtQG.Text) AndAlso Trim(strStuff(1)) = CInt(Trim(txtQN.Text)) Then
                    'Found it. Delete the question
                    QQT(X) = "ZZZZZ~~~~~~~"
                End If
            Next
            'Resort the table
            System.Array.Sort(QQT)
            'clear the screen and reload all the questions
            ClearQuestion()
            Call LoadQuestions(txtQG.Text)
            blnChanged = True
        Else
            MsgBox("Question number must be numeric")
            Exit Sub
        End If
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        'Save the file and exit
        Dim intQ As Integer = 0
        Dim intG As Integer = 0
        Dim strA() As String
        Dim strB() As String
        ' Nothing is written when no edit was made since the form opened.
        If blnChanged = True Then
            'Backup the current quesions file if it exists
            Try
                ' The old file is copied to .bak, overwriting any older backup, and then deleted.
                ' A failure is reported, but the write below is still tried.
                If File.Exists(glbStorageFolder & "\Questions\SAG3_Questions.txt") Then
                    File.Copy(glbStorageFolder & "\Questions\SAG3_Questions.txt", glbStorageFolder & "\Questions\SAG3_Questions.bak", True)
                    File.Delete(glbStorageFolder & "\Questions\SAG3_Questions.txt")
                End If
            Catch ex As Exception
                MsgBox("Question file cannot be backed up in the defaults folder. Error detected = " & ex.Message & vbCrLf & _
                       "You may need to use the Configuration to alter the Folder files are kept in")
            End Try
            Try

                Dim fs As New StreamWriter(glbStorageFolder & "\Questions\SAG3_Questions.txt", False)
                Dim strLine As String = Nothing
                ' Groups are written in QGT order and each group's questions in QQT order, so a
                ' question whose group has no record in QGT is not written. Each line is the whole
                ' group record, then question fields 1 to 7 and a trailing "~", e.g.
                ' "GEO~Geography~10~01~5~...~".
                For intG = 0 To 100
                    strB = Split(QGT(intG), "~")
                    If strB(0) = "ZZZZZ" Then Exit For
                    For intQ = 0 To 1000
                        strA = Split(QQT(intQ), "~")
                        If strA(0) = "ZZZZZ" Then Exit For
                        If strA(0) <> "ZZZZZ" And strA(0) = strB(0) Then
                            strLine = QGT(intG) & "~" & strA(1) & "~" & strA(2) & "~" & strA(3) & "~" & strA(4) & "~" & strA(5) & "~" & strA(6) & "~" & strA(7) & "~" & vbCrLf
                            fs.Write(strLine)
                        End If
                    Next
                Next
                fs.Flush()
                fs.Close()
                fs = Nothing
                strLine = Nothing
            Catch ex As Exception
                MsgBox("Question file cannot be saved in the default folder. Error detected = " & ex.Message & vbCrLf & _
                       "You may need to use the Configuration to alter the Folder files are kept in")
            End Try
            strA = Nothing
        End If
        ' The form closes even when saving failed.
        Me.Close()

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        'Don't save any changes
        If MsgBox("Last changes will not be saved. Is it OK to continue without saving the changes to the last changed question/group", vbYesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub

    Private Sub txtQG_TextChanged(sender As Object, e As EventArgs) Handles txtQG.TextChanged

    End Sub

    Private Sub txtQN_TextChanged(sender As Object, e As EventArgs) Handles txtQN.TextChanged

    End Sub

    Private Sub txtQN_Leave(sender As Object, e As EventArgs) Handles txtQN.Leave
        txtQN.Text = UCase(txtQN.Text)
    End Sub

    ''' <summary>
    ''' Copies the picked file into the Questions folder unless a file of that name is already
    ''' there, in which case the existing file is kept and used. Only the file name goes into the
    ''' box's Tag, which btnOK and the save read. Cancelling the dialog or any error clears the box.
    ''' </summary>
    Public Sub PictureLookup(ByRef PassPictureBox As PictureBox)
        Try

        Dim strFilePath As String = ""
        ofd1.Filter = "Pictures (.jpg)|*.*"
        ofd1.FileName = ""
        ofd1.InitialDirectory = glbStorageFolder & "\Questions"
        If ofd1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim strA() As String = Split(ofd1.FileName, IO.Path.DirectorySeparatorChar)
            ' Only the last path part is kept, so a file picked from another folder is stored by
            ' its bare name.
            strFilePath = strA(strA.Length - 1)
            'Check to see if it is already on the questions folder
            If Not File.Exists(glbStorageFolder & "\Questions\" & strFilePath) Then File.Copy(ofd1.FileName, glbStorageFolder & "\Questions\" & strFilePath)
            PassPictureBox.Tag = strFilePath
            Dim imgOri As System.Drawing.Image = System.Drawing.Image.FromFile((glbStorageFolder & "\Questions\" & strFilePath).Replace("\", IO.Path.DirectorySeparatorChar))
            PassPictureBox.Image = ResizeImage(imgOri, 100, 100)

            PassPictureBox.Tag = strFilePath
            ToolTip1.SetToolTip(PassPictureBox, strFilePath)

        Else
            PassPictureBox.Image = Nothing
            PassPictureBox.Tag = ""
            ToolTip1.SetToolTip(PassPictureBox, "")
        End If

        Catch ex As Exception
            MsgBox("Error detected with this file. It has not been added." & vbCrLf & "Error = " & ex.Message)
            PassPictureBox.Image = Nothing
            PassPictureBox.Tag = ""
            ToolTip1.SetToolTip(PassPictureBox, "")
        End Try
    End Sub

    ''' <summary>
    ''' A left click picks a picture for slot 1. A right click empties the slot, which also removes
    ''' the name from the record on the next save.
    ''' </summary>
    Private Sub pb1_MouseUp(sender As Object, e As MouseEventArgs) Handles pb1.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call PictureLookup(pb1)
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            pb1.Image = Nothing
            pb1.Tag = ""
            ToolTip1.SetToolTip(pb1, "")
        End If
    End Sub

    ''' <summary>
    ''' Slot 2 is answer digit 2 and the second position of the ':' picture list; the mouse handling
    ''' is the same as slot 1.
    ''' </summary>
    Private Sub pb2_MouseUp(sender As Object, e As MouseEventArgs) Handles pb2.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call PictureLookup(pb2)
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            pb2.Image = Nothing
            pb2.Tag = ""
            ToolTip1.SetToolTip(pb2, "")
        End If
    End Sub

    ''' <summary>
    ''' Slot 3 is answer digit 3 and the third picture list position.
    ''' </summary>
    Private Sub pb3_MouseUp(sender As Object, e As MouseEventArgs) Handles pb3.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call PictureLookup(pb3)
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            pb3.Image = Nothing
            pb3.Tag = ""
            ToolTip1.SetToolTip(pb3, "")
        End If
    End Sub

    ''' <summary>
    ''' Slot 4 is answer digit 4 and the fourth picture list position.
    ''' </summary>
    Private Sub pb4_MouseUp(sender As Object, e As MouseEventArgs) Handles pb4.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call PictureLookup(pb4)
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            pb4.Image = Nothing
            pb4.Tag = ""
            ToolTip1.SetToolTip(pb4, "")
        End If
    End Sub

    ''' <summary>
    ''' Slot 5 is answer digit 5 and the last picture list position.
    ''' </summary>
    Private Sub pb5_MouseUp(sender As Object, e As MouseEventArgs) Handles pb5.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call PictureLookup(pb5)
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            pb5.Image = Nothing
            pb5.Tag = ""
            ToolTip1.SetToolTip(pb5, "")
        End If
    End Sub

    Private Sub pb3_Click(sender As Object, e As EventArgs) Handles pb3.Click

    End Sub

    Private Sub pb1_Click(sender As Object, e As EventArgs) Handles pb1.Click

    End Sub
End Class
