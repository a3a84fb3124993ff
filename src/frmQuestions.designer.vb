<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuestions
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
        Me.components = New System.ComponentModel.Container()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.txtQG = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtQGDescription = New System.Windows.Forms.TextBox()
        Me.lstQuestions = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtQN = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtQuestion = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAnswer = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtQGTopScore = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtQNScore = New System.Windows.Forms.TextBox()
        Me.cboQG = New System.Windows.Forms.ComboBox()
        Me.chkQMulti = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtQAnsNo = New System.Windows.Forms.TextBox()
        Me.btnDeleteGroup = New System.Windows.Forms.Button()
        Me.btnDeleteQuestion = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.pb1 = New System.Windows.Forms.PictureBox()
        Me.pb2 = New System.Windows.Forms.PictureBox()
        Me.pb3 = New System.Windows.Forms.PictureBox()
        Me.pb4 = New System.Windows.Forms.PictureBox()
        Me.pb5 = New System.Windows.Forms.PictureBox()
        Me.lb1 = New System.Windows.Forms.Label()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.lbl3 = New System.Windows.Forms.Label()
        Me.lbl4 = New System.Windows.Forms.Label()
        Me.lbl5 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ofd1 = New System.Windows.Forms.OpenFileDialog()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.pb1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(69, 477)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 11
        Me.btnOK.Text = "&Ok"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'txtQG
        '
        Me.txtQG.Location = New System.Drawing.Point(117, 68)
        Me.txtQG.MaxLength = 5
        Me.txtQG.Name = "txtQG"
        Me.txtQG.Size = New System.Drawing.Size(65, 20)
        Me.txtQG.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(22, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Question Group"
        '
        'txtQGDescription
        '
        Me.txtQGDescription.Location = New System.Drawing.Point(194, 68)
        Me.txtQGDescription.MaxLength = 50
        Me.txtQGDescription.Name = "txtQGDescription"
        Me.txtQGDescription.Size = New System.Drawing.Size(326, 20)
        Me.txtQGDescription.TabIndex = 3
        '
        'lstQuestions
        '
        Me.lstQuestions.FormattingEnabled = True
        Me.lstQuestions.Location = New System.Drawing.Point(152, 104)
        Me.lstQuestions.Name = "lstQuestions"
        Me.lstQuestions.Size = New System.Drawing.Size(511, 95)
        Me.lstQuestions.TabIndex = 30
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(45, 228)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Question Number"
        '
        'txtQN
        '
        Me.txtQN.Location = New System.Drawing.Point(143, 224)
        Me.txtQN.MaxLength = 2
        Me.txtQN.Name = "txtQN"
        Me.txtQN.Size = New System.Drawing.Size(43, 20)
        Me.txtQN.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(66, 262)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Question "
        '
        'txtQuestion
        '
        Me.txtQuestion.Location = New System.Drawing.Point(174, 258)
        Me.txtQuestion.MaxLength = 100
        Me.txtQuestion.Name = "txtQuestion"
        Me.txtQuestion.Size = New System.Drawing.Size(611, 20)
        Me.txtQuestion.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(66, 314)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Acceptable Answers"
        '
        'txtAnswer
        '
        Me.txtAnswer.Location = New System.Drawing.Point(174, 310)
        Me.txtAnswer.MaxLength = 255
        Me.txtAnswer.Name = "txtAnswer"
        Me.txtAnswer.Size = New System.Drawing.Size(611, 20)
        Me.txtAnswer.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(63, 294)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(727, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "If list of possible answers is to be displayed separate answers by a : eg Cat:Dog" & _
    ":Bird  Leave blank if picture selection required."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(22, 36)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Question Group"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(167, 477)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(797, 24)
        Me.MenuStrip1.TabIndex = 18
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(530, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(159, 13)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Question Group Maximum Score"
        '
        'txtQGTopScore
        '
        Me.txtQGTopScore.Location = New System.Drawing.Point(698, 68)
        Me.txtQGTopScore.MaxLength = 5
        Me.txtQGTopScore.Name = "txtQGTopScore"
        Me.txtQGTopScore.Size = New System.Drawing.Size(32, 20)
        Me.txtQGTopScore.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(222, 227)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 13)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Question Score"
        '
        'txtQNScore
        '
        Me.txtQNScore.Location = New System.Drawing.Point(316, 223)
        Me.txtQNScore.MaxLength = 5
        Me.txtQNScore.Name = "txtQNScore"
        Me.txtQNScore.Size = New System.Drawing.Size(65, 20)
        Me.txtQNScore.TabIndex = 6
        '
        'cboQG
        '
        Me.cboQG.FormattingEnabled = True
        Me.cboQG.Location = New System.Drawing.Point(117, 35)
        Me.cboQG.Name = "cboQG"
        Me.cboQG.Size = New System.Drawing.Size(388, 21)
        Me.cboQG.TabIndex = 1
        Me.cboQG.Tag = ""
        '
        'chkQMulti
        '
        Me.chkQMulti.AutoSize = True
        Me.chkQMulti.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkQMulti.Location = New System.Drawing.Point(419, 223)
        Me.chkQMulti.Name = "chkQMulti"
        Me.chkQMulti.Size = New System.Drawing.Size(120, 17)
        Me.chkQMulti.TabIndex = 7
        Me.chkQMulti.Text = "Multi choice answer"
        Me.chkQMulti.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(554, 224)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(79, 13)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "Correct Answer"
        '
        'txtQAnsNo
        '
        Me.txtQAnsNo.Location = New System.Drawing.Point(648, 220)
        Me.txtQAnsNo.MaxLength = 5
        Me.txtQAnsNo.Name = "txtQAnsNo"
        Me.txtQAnsNo.Size = New System.Drawing.Size(44, 20)
        Me.txtQAnsNo.TabIndex = 8
        '
        'btnDeleteGroup
        '
        Me.btnDeleteGroup.Location = New System.Drawing.Point(506, 477)
        Me.btnDeleteGroup.Name = "btnDeleteGroup"
        Me.btnDeleteGroup.Size = New System.Drawing.Size(106, 23)
        Me.btnDeleteGroup.TabIndex = 14
        Me.btnDeleteGroup.Text = "Delete &Group"
        Me.btnDeleteGroup.UseVisualStyleBackColor = True
        '
        'btnDeleteQuestion
        '
        Me.btnDeleteQuestion.Location = New System.Drawing.Point(631, 477)
        Me.btnDeleteQuestion.Name = "btnDeleteQuestion"
        Me.btnDeleteQuestion.Size = New System.Drawing.Size(106, 23)
        Me.btnDeleteQuestion.TabIndex = 15
        Me.btnDeleteQuestion.Text = "Delete &Question"
        Me.btnDeleteQuestion.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(317, 477)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(106, 23)
        Me.btnExit.TabIndex = 13
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'pb1
        '
        Me.pb1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pb1.Location = New System.Drawing.Point(56, 359)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(100, 100)
        Me.pb1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pb1.TabIndex = 31
        Me.pb1.TabStop = False
        '
        'pb2
        '
        Me.pb2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pb2.Location = New System.Drawing.Point(205, 359)
        Me.pb2.Name = "pb2"
        Me.pb2.Size = New System.Drawing.Size(100, 100)
        Me.pb2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pb2.TabIndex = 32
        Me.pb2.TabStop = False
        '
        'pb3
        '
        Me.pb3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pb3.Location = New System.Drawing.Point(354, 359)
        Me.pb3.Name = "pb3"
        Me.pb3.Size = New System.Drawing.Size(100, 100)
        Me.pb3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pb3.TabIndex = 33
        Me.pb3.TabStop = False
        '
        'pb4
        '
        Me.pb4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pb4.Location = New System.Drawing.Point(503, 359)
        Me.pb4.Name = "pb4"
        Me.pb4.Size = New System.Drawing.Size(100, 100)
        Me.pb4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pb4.TabIndex = 34
        Me.pb4.TabStop = False
        '
        'pb5
        '
        Me.pb5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pb5.Location = New System.Drawing.Point(652, 359)
        Me.pb5.Name = "pb5"
        Me.pb5.Size = New System.Drawing.Size(100, 100)
        Me.pb5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pb5.TabIndex = 35
        Me.pb5.TabStop = False
        '
        'lb1
        '
        Me.lb1.AutoSize = True
        Me.lb1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb1.Location = New System.Drawing.Point(97, 339)
        Me.lb1.Name = "lb1"
        Me.lb1.Size = New System.Drawing.Size(17, 17)
        Me.lb1.TabIndex = 36
        Me.lb1.Text = "1"
        '
        'lbl2
        '
        Me.lbl2.AutoSize = True
        Me.lbl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2.Location = New System.Drawing.Point(246, 339)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(17, 17)
        Me.lbl2.TabIndex = 37
        Me.lbl2.Text = "2"
        '
        'lbl3
        '
        Me.lbl3.AutoSize = True
        Me.lbl3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3.Location = New System.Drawing.Point(401, 339)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Size = New System.Drawing.Size(17, 17)
        Me.lbl3.TabIndex = 38
        Me.lbl3.Text = "3"
        '
        'lbl4
        '
        Me.lbl4.AutoSize = True
        Me.lbl4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl4.Location = New System.Drawing.Point(549, 339)
        Me.lbl4.Name = "lbl4"
        Me.lbl4.Size = New System.Drawing.Size(17, 17)
        Me.lbl4.TabIndex = 39
        Me.lbl4.Text = "4"
        '
        'lbl5
        '
        Me.lbl5.AutoSize = True
        Me.lbl5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl5.Location = New System.Drawing.Point(695, 339)
        Me.lbl5.Name = "lbl5"
        Me.lbl5.Size = New System.Drawing.Size(17, 17)
        Me.lbl5.TabIndex = 40
        Me.lbl5.Text = "5"
        '
        'ofd1
        '
        Me.ofd1.FileName = "OpenFileDialog1"
        '
        'frmQuestions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(797, 509)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbl5)
        Me.Controls.Add(Me.lbl4)
        Me.Controls.Add(Me.lbl3)
        Me.Controls.Add(Me.lbl2)
        Me.Controls.Add(Me.lb1)
        Me.Controls.Add(Me.pb5)
        Me.Controls.Add(Me.pb4)
        Me.Controls.Add(Me.pb3)
        Me.Controls.Add(Me.pb2)
        Me.Controls.Add(Me.pb1)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnDeleteQuestion)
        Me.Controls.Add(Me.btnDeleteGroup)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtQAnsNo)
        Me.Controls.Add(Me.chkQMulti)
        Me.Controls.Add(Me.cboQG)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtQNScore)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtQGTopScore)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtAnswer)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtQuestion)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtQN)
        Me.Controls.Add(Me.lstQuestions)
        Me.Controls.Add(Me.txtQGDescription)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtQG)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmQuestions"
        Me.Text = "frmQuestions"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.pb1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents txtQG As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtQGDescription As System.Windows.Forms.TextBox
    Friend WithEvents lstQuestions As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtQN As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtQuestion As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAnswer As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtQGTopScore As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtQNScore As System.Windows.Forms.TextBox
    Friend WithEvents cboQG As System.Windows.Forms.ComboBox
    Friend WithEvents chkQMulti As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtQAnsNo As System.Windows.Forms.TextBox
    Friend WithEvents btnDeleteGroup As System.Windows.Forms.Button
    Friend WithEvents btnDeleteQuestion As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents pb1 As System.Windows.Forms.PictureBox
    Friend WithEvents pb2 As System.Windows.Forms.PictureBox
    Friend WithEvents pb3 As System.Windows.Forms.PictureBox
    Friend WithEvents pb4 As System.Windows.Forms.PictureBox
    Friend WithEvents pb5 As System.Windows.Forms.PictureBox
    Friend WithEvents lb1 As System.Windows.Forms.Label
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents lbl3 As System.Windows.Forms.Label
    Friend WithEvents lbl4 As System.Windows.Forms.Label
    Friend WithEvents lbl5 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ofd1 As System.Windows.Forms.OpenFileDialog
End Class
