''' <summary>
''' Fills the results grid from the tilde-separated file in the storage folder when the form opens,
''' with one row per line, and closes the form on OK.
''' </summary>
Public Class frmResults
    Private Sub frmResults_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Ar() As String
        Dim mTimeTaken As Double = 0.0
        Dim mStringOut As String = ""
        Try
            If IO.File.Exists(glbStorageFolder & "\SAG3_Results.txt") = True Then
                Dim objReader1 As New System.IO.StreamReader(glbStorageFolder & "\SAG3_Results.txt")
                Dim strTemp1 As String = "X"
                strTemp1 = objReader1.ReadLine()
                Do While Not strTemp1 Is Nothing
                    Ar = Split(strTemp1, "~")
                    ' Every line must split into exactly 13 fields; a bad line deletes the file,
                    ' and setting strTemp1 to Nothing ends the loop, keeping rows already added.
                    If Ar.Length <> 13 Then
                        MsgBox("Results File invalid format - file deleted")
                        objReader1.Close()
                        System.IO.File.Delete(glbStorageFolder & "\SAG3_Results.txt")
                        strTemp1 = Nothing
                    Else
                        Try
                            ' Implicit conversion to Double; non-numeric text falls back to 0, and
                            ' the format shows one decimal, so "12.345" displays as "12.3".
                            mTimeTaken = Ar(2)
                        Catch ex As Exception
                            mTimeTaken = 0
                        End Try
                        mStringOut = Format(mTimeTaken, "####0.0")
                        ' Only fields 0 to 11 are shown; the thirteenth field is read but never
                        ' displayed.
                        dgv1.Rows.Add(New Object() {Ar(0), Ar(1), mStringOut, Ar(3), Ar(4), Ar(5), Ar(6), Ar(7), Ar(8), Ar(9), Ar(10), Ar(11)})
                        strTemp1 = objReader1.ReadLine()
                    End If
                Loop
                'Close the text file.
                objReader1.Close()
                objReader1 = Nothing
            End If
        Catch ex As Exception
            ' Other read failures land here, and rows added before the failure stay in the grid.
            MsgBox("Cannot decode results file")
        End Try
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
