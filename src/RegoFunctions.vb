''' <summary>
''' Product registration in the settings store and the desktop shortcut.
''' </summary>
Module RegoFunctions

    ' Product codes and the product names the settings store keeps their settings under.
    Private ReadOnly ProductNames As New Dictionary(Of String, String) From {{"S3", "SimpleGame3"}}

    ''' <summary>
    ''' Turns a product code into the product's name; a code not in the table comes back as it is.
    ''' </summary>
    Public Function DecodeProductCode(ByVal passCode As String) As String
        If ProductNames.ContainsKey(passCode) Then
            Return ProductNames(passCode)
        End If
        Return passCode
    End Function

    ''' <summary>
    ''' Registers the product in the settings store under its name, with its product code.
    ''' </summary>
    Public Sub RegistrationRoutines()
        SaveSetting(DecodeProductCode(glbProductCode), "Registration", "ProductCode", glbProductCode)
    End Sub

    ''' <summary>
    ''' Puts a shortcut to the program on the desktop, working in the program's own folder. The
    ''' program is found from this assembly, so the shortcut is right when an installer runs this.
    ''' </summary>
    Public Sub CreateShortcutWithDefaultFolder()
        Dim strExe As String = Reflection.Assembly.GetExecutingAssembly().Location
        Dim objShell As Object = CreateObject("WScript.Shell")
        Dim objShortcut As Object = objShell.CreateShortcut(IO.Path.Combine(objShell.SpecialFolders("Desktop"), "Simple Game 3.lnk"))
        objShortcut.TargetPath = strExe
        objShortcut.WorkingDirectory = IO.Path.GetDirectoryName(strExe)
        objShortcut.Save()
    End Sub
End Module
