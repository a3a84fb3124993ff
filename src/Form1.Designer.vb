<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.tmrMove = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigurationChangesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeSoundsUsedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteConfigurationFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RestoreFromOriginalConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackupConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RestoreFromLastBakupOfConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuestionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddModifyQuestionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteQuestionsFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RestoreFromOriginalQuestionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackupQuestionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RestoreFromLastBackupOfQuestionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResultsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateShortcutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.btnSuspend = New System.Windows.Forms.Button()
        Me.btnresume = New System.Windows.Forms.Button()
        Me.btnStop = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblQuestionGroup = New System.Windows.Forms.Label()
        Me.btnShowResults = New System.Windows.Forms.Button()
        Me.lblCurrentScore = New System.Windows.Forms.Label()
        Me.txtcurrentscore = New System.Windows.Forms.TextBox()
        Me.pb1 = New System.Windows.Forms.PictureBox()
        Me.tmrElapsed = New System.Windows.Forms.Timer(Me.components)
        Me.btnCloseProgram = New System.Windows.Forms.Button()
        Me.RoundButton1 = New SimpleGame3.RoundButton()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.pb1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmrMove
        '
        Me.tmrMove.Interval = 3000
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConfigurationToolStripMenuItem, Me.QuestionsToolStripMenuItem, Me.ResultsToolStripMenuItem, Me.AboutToolStripMenuItem, Me.CreateShortcutToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1006, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ConfigurationToolStripMenuItem
        '
        Me.ConfigurationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConfigurationChangesToolStripMenuItem, Me.ChangeSoundsUsedToolStripMenuItem, Me.DeleteConfigurationFileToolStripMenuItem, Me.RestoreFromOriginalConfigurationToolStripMenuItem, Me.BackupConfigurationToolStripMenuItem, Me.RestoreFromLastBakupOfConfigurationToolStripMenuItem})
        Me.ConfigurationToolStripMenuItem.Name = "ConfigurationToolStripMenuItem"
        Me.ConfigurationToolStripMenuItem.Size = New System.Drawing.Size(93, 20)
        Me.ConfigurationToolStripMenuItem.Text = "Configuration"
        '
        'ConfigurationChangesToolStripMenuItem
        '
        Me.ConfigurationChangesToolStripMenuItem.Name = "ConfigurationChangesToolStripMenuItem"
        Me.ConfigurationChangesToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.ConfigurationChangesToolStripMenuItem.Text = "Configuration changes"
        '
        'ChangeSoundsUsedToolStripMenuItem
        '
        Me.ChangeSoundsUsedToolStripMenuItem.Name = "ChangeSoundsUsedToolStripMenuItem"
        Me.ChangeSoundsUsedToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.ChangeSoundsUsedToolStripMenuItem.Text = "Change sounds used"
        '
        'DeleteConfigurationFileToolStripMenuItem
        '
        Me.DeleteConfigurationFileToolStripMenuItem.Name = "DeleteConfigurationFileToolStripMenuItem"
        Me.DeleteConfigurationFileToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.DeleteConfigurationFileToolStripMenuItem.Text = "Delete Configuration file"
        '
        'RestoreFromOriginalConfigurationToolStripMenuItem
        '
        Me.RestoreFromOriginalConfigurationToolStripMenuItem.Name = "RestoreFromOriginalConfigurationToolStripMenuItem"
        Me.RestoreFromOriginalConfigurationToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.RestoreFromOriginalConfigurationToolStripMenuItem.Text = "Restore from Original Configuration"
        '
        'BackupConfigurationToolStripMenuItem
        '
        Me.BackupConfigurationToolStripMenuItem.Name = "BackupConfigurationToolStripMenuItem"
        Me.BackupConfigurationToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.BackupConfigurationToolStripMenuItem.Text = "Backup Configuration"
        '
        'RestoreFromLastBakupOfConfigurationToolStripMenuItem
        '
        Me.RestoreFromLastBakupOfConfigurationToolStripMenuItem.Name = "RestoreFromLastBakupOfConfigurationToolStripMenuItem"
        Me.RestoreFromLastBakupOfConfigurationToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.RestoreFromLastBakupOfConfigurationToolStripMenuItem.Text = "Restore from last bakup of Configuration"
        '
        'QuestionsToolStripMenuItem
        '
        Me.QuestionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddModifyQuestionsToolStripMenuItem, Me.DeleteQuestionsFileToolStripMenuItem, Me.RestoreFromOriginalQuestionsToolStripMenuItem, Me.BackupQuestionsToolStripMenuItem, Me.RestoreFromLastBackupOfQuestionsToolStripMenuItem})
        Me.QuestionsToolStripMenuItem.Name = "QuestionsToolStripMenuItem"
        Me.QuestionsToolStripMenuItem.Size = New System.Drawing.Size(122, 20)
        Me.QuestionsToolStripMenuItem.Text = "Maintain Questions"
        '
        'AddModifyQuestionsToolStripMenuItem
        '
        Me.AddModifyQuestionsToolStripMenuItem.Name = "AddModifyQuestionsToolStripMenuItem"
        Me.AddModifyQuestionsToolStripMenuItem.Size = New System.Drawing.Size(275, 22)
        Me.AddModifyQuestionsToolStripMenuItem.Text = "Add/Modify Questions"
        '
        'DeleteQuestionsFileToolStripMenuItem
        '
        Me.DeleteQuestionsFileToolStripMenuItem.Name = "DeleteQuestionsFileToolStripMenuItem"
        Me.DeleteQuestionsFileToolStripMenuItem.Size = New System.Drawing.Size(275, 22)
        Me.DeleteQuestionsFileToolStripMenuItem.Text = "Delete Questions file"
        '
        'RestoreFromOriginalQuestionsToolStripMenuItem
        '
        Me.RestoreFromOriginalQuestionsToolStripMenuItem.Name = "RestoreFromOriginalQuestionsToolStripMenuItem"
        Me.RestoreFromOriginalQuestionsToolStripMenuItem.Size = New System.Drawing.Size(275, 22)
        Me.RestoreFromOriginalQuestionsToolStripMenuItem.Text = "Restore from Original Questions"
        '
        'BackupQuestionsToolStripMenuItem
        '
        Me.BackupQuestionsToolStripMenuItem.Name = "BackupQuestionsToolStripMenuItem"
        Me.BackupQuestionsToolStripMenuItem.Size = New System.Drawing.Size(275, 22)
        Me.BackupQuestionsToolStripMenuItem.Text = "Backup Questions"
        '
        'RestoreFromLastBackupOfQuestionsToolStripMenuItem
        '
        Me.RestoreFromLastBackupOfQuestionsToolStripMenuItem.Name = "RestoreFromLastBackupOfQuestionsToolStripMenuItem"
        Me.RestoreFromLastBackupOfQuestionsToolStripMenuItem.Size = New System.Drawing.Size(275, 22)
        Me.RestoreFromLastBackupOfQuestionsToolStripMenuItem.Text = "Restore from last backup of Questions"
        '
        'ResultsToolStripMenuItem
        '
        Me.ResultsToolStripMenuItem.Name = "ResultsToolStripMenuItem"
        Me.ResultsToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.ResultsToolStripMenuItem.Text = "Results"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'CreateShortcutToolStripMenuItem
        '
        Me.CreateShortcutToolStripMenuItem.Name = "CreateShortcutToolStripMenuItem"
        Me.CreateShortcutToolStripMenuItem.Size = New System.Drawing.Size(101, 20)
        Me.CreateShortcutToolStripMenuItem.Text = "Create Shortcut"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'btnStart
        '
        Me.btnStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnStart.BackColor = System.Drawing.Color.Lime
        Me.btnStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStart.Location = New System.Drawing.Point(12, 638)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(125, 32)
        Me.btnStart.TabIndex = 3
        Me.btnStart.Text = "&Start"
        Me.btnStart.UseVisualStyleBackColor = False
        '
        'btnSuspend
        '
        Me.btnSuspend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSuspend.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnSuspend.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSuspend.Location = New System.Drawing.Point(144, 638)
        Me.btnSuspend.Name = "btnSuspend"
        Me.btnSuspend.Size = New System.Drawing.Size(125, 32)
        Me.btnSuspend.TabIndex = 4
        Me.btnSuspend.Text = "&Pause"
        Me.btnSuspend.UseVisualStyleBackColor = False
        '
        'btnresume
        '
        Me.btnresume.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnresume.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnresume.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnresume.Location = New System.Drawing.Point(277, 638)
        Me.btnresume.Name = "btnresume"
        Me.btnresume.Size = New System.Drawing.Size(125, 32)
        Me.btnresume.TabIndex = 5
        Me.btnresume.Text = "&Resume"
        Me.btnresume.UseVisualStyleBackColor = False
        '
        'btnStop
        '
        Me.btnStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnStop.BackColor = System.Drawing.Color.Red
        Me.btnStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStop.Location = New System.Drawing.Point(408, 638)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(125, 32)
        Me.btnStop.TabIndex = 6
        Me.btnStop.Text = "S&top"
        Me.btnStop.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(180, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(123, 17)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Question Group"
        '
        'lblQuestionGroup
        '
        Me.lblQuestionGroup.AutoSize = True
        Me.lblQuestionGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuestionGroup.Location = New System.Drawing.Point(329, 26)
        Me.lblQuestionGroup.Name = "lblQuestionGroup"
        Me.lblQuestionGroup.Size = New System.Drawing.Size(153, 20)
        Me.lblQuestionGroup.TabIndex = 10
        Me.lblQuestionGroup.Text = "Does not yet exist"
        '
        'btnShowResults
        '
        Me.btnShowResults.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnShowResults.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnShowResults.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowResults.Location = New System.Drawing.Point(706, 636)
        Me.btnShowResults.Name = "btnShowResults"
        Me.btnShowResults.Size = New System.Drawing.Size(125, 32)
        Me.btnShowResults.TabIndex = 11
        Me.btnShowResults.Text = "Show &Results"
        Me.btnShowResults.UseVisualStyleBackColor = False
        Me.btnShowResults.Visible = False
        '
        'lblCurrentScore
        '
        Me.lblCurrentScore.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCurrentScore.AutoSize = True
        Me.lblCurrentScore.Location = New System.Drawing.Point(551, 649)
        Me.lblCurrentScore.Name = "lblCurrentScore"
        Me.lblCurrentScore.Size = New System.Drawing.Size(72, 13)
        Me.lblCurrentScore.TabIndex = 12
        Me.lblCurrentScore.Text = "Current Score"
        '
        'txtcurrentscore
        '
        Me.txtcurrentscore.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtcurrentscore.Location = New System.Drawing.Point(630, 645)
        Me.txtcurrentscore.Name = "txtcurrentscore"
        Me.txtcurrentscore.Size = New System.Drawing.Size(62, 20)
        Me.txtcurrentscore.TabIndex = 13
        Me.txtcurrentscore.Text = "0"
        '
        'pb1
        '
        Me.pb1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb1.BackColor = System.Drawing.Color.Black
        Me.pb1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pb1.Location = New System.Drawing.Point(12, 53)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(978, 575)
        Me.pb1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pb1.TabIndex = 14
        Me.pb1.TabStop = False
        '
        'tmrElapsed
        '
        Me.tmrElapsed.Interval = 1000
        '
        'btnCloseProgram
        '
        Me.btnCloseProgram.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCloseProgram.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCloseProgram.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseProgram.Location = New System.Drawing.Point(865, 636)
        Me.btnCloseProgram.Name = "btnCloseProgram"
        Me.btnCloseProgram.Size = New System.Drawing.Size(125, 32)
        Me.btnCloseProgram.TabIndex = 15
        Me.btnCloseProgram.Text = "&Close Program"
        Me.btnCloseProgram.UseVisualStyleBackColor = False
        '
        'RoundButton1
        '
        Me.RoundButton1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.RoundButton1.Location = New System.Drawing.Point(205, 344)
        Me.RoundButton1.Name = "RoundButton1"
        Me.RoundButton1.Size = New System.Drawing.Size(180, 180)
        Me.RoundButton1.TabIndex = 0
        Me.RoundButton1.UseVisualStyleBackColor = False
        Me.RoundButton1.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1006, 676)
        Me.Controls.Add(Me.btnCloseProgram)
        Me.Controls.Add(Me.RoundButton1)
        Me.Controls.Add(Me.pb1)
        Me.Controls.Add(Me.txtcurrentscore)
        Me.Controls.Add(Me.lblCurrentScore)
        Me.Controls.Add(Me.btnShowResults)
        Me.Controls.Add(Me.lblQuestionGroup)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnStop)
        Me.Controls.Add(Me.btnresume)
        Me.Controls.Add(Me.btnSuspend)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "Simple Game 3"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.pb1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tmrMove As System.Windows.Forms.Timer
    Friend WithEvents RoundButton1 As SimpleGame3.RoundButton
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ConfigurationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResultsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents btnSuspend As System.Windows.Forms.Button
    Friend WithEvents btnresume As System.Windows.Forms.Button
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents QuestionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblQuestionGroup As System.Windows.Forms.Label
    Friend WithEvents btnShowResults As System.Windows.Forms.Button
    Friend WithEvents lblCurrentScore As System.Windows.Forms.Label
    Friend WithEvents txtcurrentscore As System.Windows.Forms.TextBox
    Friend WithEvents pb1 As System.Windows.Forms.PictureBox
    Friend WithEvents CreateShortcutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrElapsed As System.Windows.Forms.Timer
    Friend WithEvents btnCloseProgram As System.Windows.Forms.Button
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigurationChangesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteConfigurationFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddModifyQuestionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteQuestionsFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RestoreFromOriginalQuestionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupQuestionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RestoreFromLastBackupOfQuestionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RestoreFromOriginalConfigurationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupConfigurationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RestoreFromLastBakupOfConfigurationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeSoundsUsedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
