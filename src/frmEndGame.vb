Public Class frmEndGame

    ' declare public var
    Public strText As String = ""

    ''' <summary>
    ''' The text is only stored here and is shown at Load.
    ''' </summary>
    Sub New(ByVal passText As String)
        MyBase.New()

        ' set the passed text to the module level storage to be placed
        ' in the end game message at load
        strText = passText

        InitializeComponent()
    End Sub

    Private Sub frmEndGame_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The interval is 3000 ms, so the form closes itself about three seconds after loading.
        tmrElapsed.Enabled = True
        txtMessage.Text = strText
    End Sub

    Private Sub tmrElapsed_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrElapsed.Tick
        'disable timer
        tmrElapsed.Enabled = False

        ' close the form
        Me.Close()
    End Sub
End Class
