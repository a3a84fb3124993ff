''' <summary>
''' The game's round button: the one that jumps about in Form1 and shows the target in frmLookFor.
''' Its shape is the ellipse that fills its size, so it stays round whenever the game resizes it.
''' </summary>
Public Class RoundButton
    Inherits Button

    Protected Overrides Sub OnSizeChanged(e As EventArgs)
        MyBase.OnSizeChanged(e)
        Dim path As New Drawing2D.GraphicsPath()
        path.AddEllipse(0, 0, Width, Height)
        Region = New Region(path)
    End Sub
End Class
