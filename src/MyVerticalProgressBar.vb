Imports System.Windows.Forms

Public Class MyVerticalProgressBar
    Inherits ProgressBar

    '_____________________________________________________________________________________________
    ' Cet attribut défini le constructeur de la progress bar
    '_____________________________________________________________________________________________
    Public Sub New()

    End Sub

    '_____________________________________________________________________________________________
    ' Cet attribut défini l'orientation de la progress bar
    ' Le code à l'intérieur de la surcharge "Paramètres que nous souhaitons modifier"
    '_____________________________________________________________________________________________
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.Style = cp.Style Or &H4
            Return cp
        End Get
    End Property

    '_____________________________________________________________________________________________
    ' Cet attribut dessine la valeur en barre qui monte du bas, là où le style vertical n'est pas
    ' appliqué (Windows peint sa barre native sans appeler OnPaint ; Value la fait redessiner)
    '_____________________________________________________________________________________________
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim hauteur As Integer = CInt(Height * (Value - Minimum) / Math.Max(1, Maximum - Minimum))
        e.Graphics.Clear(BackColor)
        Using pinceau As New SolidBrush(ForeColor)
            e.Graphics.FillRectangle(pinceau, 0, Height - hauteur, Width, hauteur)
        End Using
    End Sub

End Class
