
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: a storage folder of each test's own, the main window opened the way the
''' program opens it, and answers for the modal windows that come up on the way. The tests run with
''' HOME set to a folder of their own (tests/run), so the settings store is never the user's.
''' </summary>
Friend Module Game

    ''' <summary>The output folder, where the program's shipped files lie beside the runner.</summary>
    Friend ReadOnly ProgramFolder As String = AppDomain.CurrentDomain.BaseDirectory

    ''' <summary>
    ''' A storage folder holding the shipped files, saved in the settings as the program's folder.
    ''' Each pair changes one field of the setup line: field number, then its value.
    ''' </summary>
    Function NewStorage(ParamArray setupFields() As Object) As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "sg3-" & Guid.NewGuid().ToString("N"))
        For Each part As String In {"Background", "Buttons", "Questions", "Sounds", "Data"}
            Directory.CreateDirectory(Path.Combine(folder, part))
            For Each f As String In Directory.GetFiles(Path.Combine(ProgramFolder, part))
                File.Copy(f, Path.Combine(folder, part, Path.GetFileName(f)))
            Next
        Next
        File.Copy(Path.Combine(ProgramFolder, "SAG3_SetupOriginal.txt"), Path.Combine(folder, "SAG3_SetupOriginal.txt"))
        Dim fields() As String = File.ReadAllText(Path.Combine(ProgramFolder, "SAG3_Setup.txt")).Split(","c)
        For i As Integer = 0 To setupFields.Length - 1 Step 2
            fields(CInt(setupFields(i))) = CStr(setupFields(i + 1))
        Next
        File.WriteAllText(Path.Combine(folder, "SAG3_Setup.txt"), String.Join(",", fields))
        SaveSetting("SimpleGame3", "Config", "Folder", folder)
        Return folder
    End Function

    ''' <summary>The main window, loaded; the look-for window of one-colour mode is acknowledged.</summary>
    Function OpenGame(Optional ByVal lookFor As Boolean = True) As Form1
        Dim main As New Form1
        If lookFor Then
            Answering(Sub() main.Show(), Press("Ok"))
        Else
            Answering(Sub() main.Show())
        End If
        Return main
    End Function

    ''' <summary>
    ''' Runs a step of the program; each modal window that comes up meanwhile gets the next answer,
    ''' in order. Fails when an answer fails, a window comes up that has no answer, or an answer is
    ''' left over.
    ''' </summary>
    Sub Answering(ByVal stepToRun As Action, ParamArray answers() As Action(Of Form))
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim seen As New List(Of Form)
        Dim shown As New HashSet(Of Form)
        Dim unexpected As New List(Of String)
        Dim failures As New List(Of String)
        Dim deadline As DateTime = Now.AddSeconds(60)
        Dim ticker As New Timer With {.Interval = 100}
        AddHandler ticker.Tick,
            Sub()
                If Now > deadline Then
                    failures.Add("timed out")
                    For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(w) w.Modal).ToList()
                        f.DialogResult = DialogResult.Cancel
                    Next
                End If
                Dim dialog As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(
                    Function(f) f.Modal AndAlso f.Visible AndAlso Not seen.Contains(f))
                If dialog Is Nothing Then Return
                seen.Add(dialog)
                shown.Add(dialog)
                AddHandler dialog.VisibleChanged, Sub() If Not dialog.Visible Then seen.Remove(dialog)
                If pending.Count = 0 Then
                    unexpected.Add(dialog.GetType().Name)
                    dialog.DialogResult = DialogResult.Cancel
                Else
                    Dim answer As Action(Of Form) = pending.Dequeue()
                    dialog.BeginInvoke(Sub()
                                           Try
                                               answer(dialog)
                                           Catch ex As Exception
                                               failures.Add(ex.ToString())
                                               dialog.DialogResult = DialogResult.Cancel
                                           End Try
                                       End Sub)
                End If
            End Sub
        ticker.Start()
        Try
            stepToRun()
        Finally
            ticker.Dispose()
            ' Disposed here, the windows leave nothing for Mono's finalizers to trip over at exit.
            For Each f As Form In shown
                f.Dispose()
            Next
        End Try
        Assert.True(failures.Count = 0, String.Join(vbLf, failures))
        Assert.True(unexpected.Count = 0, "no answer for " & String.Join(", ", unexpected))
        Assert.Empty(pending)
    End Sub

    ''' <summary>
    ''' Opens a window from a main-window menu item and works in it; the messages answer the boxes the
    ''' work brings up, and the last answer goes to the question the main window asks afterwards.
    ''' </summary>
    Sub FromMenu(Of T As Form)(ByVal item As ToolStripMenuItem, ByVal work As Action(Of T), ByVal afterwards As String, ParamArray messages() As Action(Of Form))
        Dim answers As New List(Of Action(Of Form)) From {Sub(f) work(DirectCast(f, T))}
        answers.AddRange(messages)
        answers.Add(Press(afterwards))
        Answering(Sub() item.PerformClick(), answers.ToArray())
    End Sub

    ''' <summary>Presses the window's button that has this text (its ampersand aside).</summary>
    Function Press(ByVal caption As String) As Action(Of Form)
        Return Sub(f) Controls(Of Button)(f).First(Function(b) String.Equals(b.Text.Replace("&", ""), caption, StringComparison.OrdinalIgnoreCase)).PerformClick()
    End Function

    ''' <summary>Types the text into the window's text box, then presses OK.</summary>
    Function Typing(ByVal text As String) As Action(Of Form)
        Return Sub(f)
                   Controls(Of TextBox)(f).First().Text = text
                   Press("OK")(f)
               End Sub
    End Function

    ''' <summary>Checks that the message box says this, then presses the button.</summary>
    Function Reading(ByVal expected As String, Optional ByVal caption As String = "OK") As Action(Of Form)
        Return Sub(f)
                   Dim said As String = String.Join(" ", f.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                       Where(Function(field) field.FieldType Is GetType(String)).Select(Function(field) CStr(field.GetValue(f))))
                   Assert.Contains(expected, said)
                   Press(caption)(f)
               End Sub
    End Function

    ''' <summary>Answers a file dialog with this file.</summary>
    Function Choosing(ByVal fileName As String) As Action(Of Form)
        Return Sub(f)
                   Controls(Of ComboBox)(f).First(Function(c) c.Visible AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                   Press("Open")(f)
               End Sub
    End Function

    ''' <summary>Clicks a control the way the mouse does, through its own Click event.</summary>
    Sub ClickOn(ByVal target As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
    End Sub

    ''' <summary>Lets a mouse button go over a control, through its own MouseUp event.</summary>
    Sub MouseUpOn(ByVal target As Control, ByVal button As MouseButtons)
        GetType(Control).GetMethod("OnMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {New MouseEventArgs(button, 1, 5, 5, 0)})
    End Sub

    ''' <summary>Clicks the moving button while it shows the key colour.</summary>
    Sub HitKey(ByVal main As Form1)
        main.RoundButton1.Visible = True
        main.RoundButton1.BackColor = clrBackColor(intOneColorToUse)
        main.RoundButton1.PerformClick()
    End Sub

    ''' <summary>Clicks a grid cell's content, as the grid raises it.</summary>
    Sub ClickCell(ByVal grid As DataGridView, ByVal column As Integer, ByVal row As Integer)
        GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(column, row)})
    End Sub

    ''' <summary>Leaves the window to close by itself.</summary>
    ReadOnly Waiting As Action(Of Form) = Sub(f)
                                          End Sub

    ''' <summary>The window's controls of one kind, at every depth.</summary>
    Function Controls(Of T As Control)(ByVal parent As Control) As List(Of T)
        Dim found As New List(Of T)
        For Each c As Control In parent.Controls
            If TypeOf c Is T Then found.Add(DirectCast(c, T))
            found.AddRange(Controls(Of T)(c))
        Next
        Return found
    End Function

    ''' <summary>Lets the program run until the condition holds, ten seconds at the most.</summary>
    Sub RunUntil(ByVal condition As Func(Of Boolean))
        Dim deadline As DateTime = Now.AddSeconds(10)
        Do Until condition() OrElse Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Assert.True(condition())
    End Sub
End Module
