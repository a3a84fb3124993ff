''' <summary>
''' Lets the user manage the five quiz sound files kept in the Sounds folder under glbStorageFolder.
''' Load builds one grid row per entry of strTable, colouring cells 1 to 4 as buttons and putting
''' the file name in column 5. Clicks on those coloured cells read the row's column-5 name and play,
''' replace, restore or delete that file.
''' </summary>
Public Class frmSounds
    ' table that links descriptions of sounds to file names
    Dim strTable(,) As String = {{"Question answered correctly", "correct.wav"}, _
                                {"Question answered incorrectly", "incorrect.wav"}, _
                                {"Correct button clicked", "CorrectButton.wav"}, _
                                {"Wrong button clicked", "WrongButton.wav"}, _
                                {"Winner Sound", "Winner.wav"}}
    Private Sub frmSounds_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' All rows are added before any cell is set, because row i must exist before its cells are
        ' filled; both loop bounds of 4 match the five table rows and must change together if a
        ' sound is added.
        dgv1.Rows.Clear()
        For i As Integer = 0 To 4
            dgv1.Rows.Add()
        Next
        For i As Integer = 0 To 4
            dgv1.Rows(i).Cells(0).Value = strTable(i, 0)
            dgv1.Rows(i).Cells(1).Style.BackColor = Color.Green
            dgv1.Rows(i).Cells(2).Style.BackColor = Color.Chocolate
            dgv1.Rows(i).Cells(3).Style.BackColor = Color.Cyan
            dgv1.Rows(i).Cells(4).Style.BackColor = Color.Maroon
            dgv1.Rows(i).Cells(5).Value = strTable(i, 1)
        Next
    End Sub

    Private Sub dgv1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv1.CellContentClick
        ' Only columns 1 to 4 act; clicks on the description in column 0 or the file name in
        ' column 5 do nothing.
        Select Case e.ColumnIndex
            Case 1 ' play button 
                Try
                    ' WaitToComplete blocks the form until the sound ends, and any failure, such
                    ' as a missing file, is ignored without a message.
                    My.Computer.Audio.Play(glbStorageFolder & "\Sounds\" & dgv1.Rows(e.RowIndex).Cells(5).Value, AudioPlayMode.WaitToComplete)
                Catch ex As Exception
                End Try
            Case 2
                Try
                    OFD1.Filter = "Sound (.wav)|*.wav"
                    OFD1.FileName = ""
                    OFD1.InitialDirectory = glbStorageFolder
                    ' user selects sound file
                    If OFD1.ShowDialog() = DialogResult.OK Then
                        ' Separators are normalised so that picking the current file itself is
                        ' caught here; otherwise the delete below would remove it before the copy
                        ' could read it.
                        If OFD1.FileName = (glbStorageFolder & "\Sounds\" & dgv1.Rows(e.RowIndex).Cells(5).Value).Replace("\", IO.Path.DirectorySeparatorChar) Then
                            MsgBox("File name has not been changed")
                            Exit Sub
                        End If
                        ' The old file is removed first because File.Copy without the overwrite
                        ' flag throws when the destination exists.
                        If System.IO.File.Exists(glbStorageFolder & "\Sounds\" & dgv1.Rows(e.RowIndex).Cells(5).Value) = True Then
                            System.IO.File.Delete(glbStorageFolder & "\Sounds\" & dgv1.Rows(e.RowIndex).Cells(5).Value)
                        End If
                        System.IO.File.Copy(OFD1.FileName, glbStorageFolder & "\Sounds\" & dgv1.Rows(e.RowIndex).Cells(5).Value)
                    End If
                Catch ex As Exception
                    MsgBox("Error detected with this file. It has not been added." & vbCrLf & _
                           "Error = " & ex.Message)
                End Try
            Case 3
                Try
                    Dim strFilename As String = dgv1.Rows(e.RowIndex).Cells(5).Value

                    ' The backup name puts "Original" before the extension, e.g. "correct.wav"
                    ' becomes "correctOriginal.wav". If no backup exists, the current file is kept
                    ' and the copy below throws, showing the message.
                    If System.IO.File.Exists(glbStorageFolder & "\Sounds\" & strFilename.Replace(".wav", "Original.wav")) = True Then
                        System.IO.File.Delete(glbStorageFolder & "\Sounds\" & strFilename)
                    End If
                    System.IO.File.Copy(glbStorageFolder & "\Sounds\" & strFilename.Replace(".wav", "Original.wav"), glbStorageFolder & "\Sounds\" & strFilename)
                Catch ex As Exception
                    MsgBox("Error detected with this file. It has not been added." & vbCrLf & _
                           "Error = " & ex.Message)
                End Try
            Case 4 ' delete sound
                Try
                    ' After this delete, a play click on the row stays silent, and a restore click
                    ' copies the backup back if one exists.
                    Dim strFilename As String = dgv1.Rows(e.RowIndex).Cells(5).Value

                    If System.IO.File.Exists(glbStorageFolder & "\Sounds\" & strFilename) = True Then
                        System.IO.File.Delete(glbStorageFolder & "\Sounds\" & strFilename)
                    End If
                Catch ex As Exception
                    MsgBox("Error detected with this file. It has not been added." & vbCrLf & _
                           "Error = " & ex.Message)
                End Try

        End Select

    End Sub

    ''' <summary>
    ''' Closing discards nothing, since every change has already been written to disk.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
