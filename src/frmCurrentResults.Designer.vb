<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCurrentResults
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFinalScore = New System.Windows.Forms.TextBox()
        Me.txtGroupMaximumScore = New System.Windows.Forms.TextBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.txtQuestionsInGroup = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtQuestionGroup = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtQuestionsAsked = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtClicksMissingButtons = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSuccessfullButtonClicks = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtcorrectlyansweredquestions = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtUnsuccessfullAnsweredQuestions = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(54, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Final score"
        '
        'txtFinalScore
        '
        Me.txtFinalScore.Location = New System.Drawing.Point(271, 40)
        Me.txtFinalScore.Name = "txtFinalScore"
        Me.txtFinalScore.Size = New System.Drawing.Size(48, 20)
        Me.txtFinalScore.TabIndex = 1
        '
        'txtGroupMaximumScore
        '
        Me.txtGroupMaximumScore.Location = New System.Drawing.Point(271, 152)
        Me.txtGroupMaximumScore.Name = "txtGroupMaximumScore"
        Me.txtGroupMaximumScore.Size = New System.Drawing.Size(48, 20)
        Me.txtGroupMaximumScore.TabIndex = 3
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(54, 158)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(111, 13)
        Me.label2.TabIndex = 2
        Me.label2.Text = "Group maximum score"
        '
        'txtQuestionsInGroup
        '
        Me.txtQuestionsInGroup.Location = New System.Drawing.Point(271, 117)
        Me.txtQuestionsInGroup.Name = "txtQuestionsInGroup"
        Me.txtQuestionsInGroup.Size = New System.Drawing.Size(48, 20)
        Me.txtQuestionsInGroup.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(54, 123)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Questions in group"
        '
        'txtQuestionGroup
        '
        Me.txtQuestionGroup.Location = New System.Drawing.Point(271, 80)
        Me.txtQuestionGroup.Name = "txtQuestionGroup"
        Me.txtQuestionGroup.Size = New System.Drawing.Size(263, 20)
        Me.txtQuestionGroup.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(54, 86)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Question Group"
        '
        'txtQuestionsAsked
        '
        Me.txtQuestionsAsked.Location = New System.Drawing.Point(271, 193)
        Me.txtQuestionsAsked.Name = "txtQuestionsAsked"
        Me.txtQuestionsAsked.Size = New System.Drawing.Size(48, 20)
        Me.txtQuestionsAsked.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(54, 199)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Questions asked"
        '
        'txtClicksMissingButtons
        '
        Me.txtClicksMissingButtons.Location = New System.Drawing.Point(271, 230)
        Me.txtClicksMissingButtons.Name = "txtClicksMissingButtons"
        Me.txtClicksMissingButtons.Size = New System.Drawing.Size(48, 20)
        Me.txtClicksMissingButtons.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(54, 236)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(157, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Number of Clicks missing button"
        '
        'txtSuccessfullButtonClicks
        '
        Me.txtSuccessfullButtonClicks.Location = New System.Drawing.Point(271, 265)
        Me.txtSuccessfullButtonClicks.Name = "txtSuccessfullButtonClicks"
        Me.txtSuccessfullButtonClicks.Size = New System.Drawing.Size(48, 20)
        Me.txtSuccessfullButtonClicks.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(54, 271)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(122, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Successful button clicks"
        '
        'txtcorrectlyansweredquestions
        '
        Me.txtcorrectlyansweredquestions.Location = New System.Drawing.Point(271, 302)
        Me.txtcorrectlyansweredquestions.Name = "txtcorrectlyansweredquestions"
        Me.txtcorrectlyansweredquestions.Size = New System.Drawing.Size(48, 20)
        Me.txtcorrectlyansweredquestions.TabIndex = 17
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(54, 308)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(145, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Correctly answered questions"
        '
        'txtUnsuccessfullAnsweredQuestions
        '
        Me.txtUnsuccessfullAnsweredQuestions.Location = New System.Drawing.Point(271, 337)
        Me.txtUnsuccessfullAnsweredQuestions.Name = "txtUnsuccessfullAnsweredQuestions"
        Me.txtUnsuccessfullAnsweredQuestions.Size = New System.Drawing.Size(48, 20)
        Me.txtUnsuccessfullAnsweredQuestions.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(54, 343)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(168, 13)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Unsuccessful answered questions"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(190, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(213, 24)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Results of Current run"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(250, 374)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(79, 24)
        Me.btnOK.TabIndex = 19
        Me.btnOK.Text = "&Ok"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmCurrentResults
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(578, 404)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtcorrectlyansweredquestions)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtUnsuccessfullAnsweredQuestions)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtQuestionsAsked)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtClicksMissingButtons)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtSuccessfullButtonClicks)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtQuestionGroup)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtQuestionsInGroup)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtGroupMaximumScore)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.txtFinalScore)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmCurrentResults"
        Me.Text = "frmCurrentResults"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFinalScore As System.Windows.Forms.TextBox
    Friend WithEvents txtGroupMaximumScore As System.Windows.Forms.TextBox
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents txtQuestionsInGroup As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtQuestionGroup As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtQuestionsAsked As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtClicksMissingButtons As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSuccessfullButtonClicks As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtcorrectlyansweredquestions As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtUnsuccessfullAnsweredQuestions As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
