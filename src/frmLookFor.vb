''' <summary>
''' A dialog that shows one round button, filled with the chosen color's back color or random
''' picture in one-color mode, and closes on OK.
''' </summary>
Public Class frmLookFor
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub frmLookFor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RoundButton1.Visible = False

        If blnOneColorOnly Then
            If Not blnUsePictures(intOneColorToUse) Then
                RoundButton1.BackColor = clrBackColor(intOneColorToUse)
            Else
                RoundButton1.Image = imgImageRandom(intOneColorToUse)
            End If
        End If

        ' The button is shown in every case and keeps its designer look when one-color mode is
        ' off.
        RoundButton1.Visible = True
    End Sub
End Class
