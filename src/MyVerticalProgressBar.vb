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

End Class
