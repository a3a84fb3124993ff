''' <summary>
''' Copies the quiz counters and question group into text boxes once when the form loads, and closes
''' on OK; those values must be set before the form is shown.
''' </summary>
Public Class frmCurrentResults
    'current results settings
    Private Sub frmCurrentResults_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Numbers convert implicitly to text, and later changes to the counters won't show while
        ' the form stays open.
        txtFinalScore.Text = intCurrentScore
        txtQuestionGroup.Text = strQuestionGroup
        txtQuestionsInGroup.Text = intNoOfQuestions
        txtGroupMaximumScore.Text = intMaximumScore
        txtQuestionsAsked.Text = intQuestionsAsked
        txtClicksMissingButtons.Text = intNumberOfClicks
        txtSuccessfullButtonClicks.Text = intSuccessfulButtonClicks
        txtcorrectlyansweredquestions.Text = intCorrectlyAnswered
        txtUnsuccessfullAnsweredQuestions.Text = intIncorrectlyAnswered
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' close the dialog box
        Me.Close()
    End Sub
End Class
