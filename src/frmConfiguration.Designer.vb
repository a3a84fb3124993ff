<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfiguration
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
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.nudSeconds = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dgv1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.ofd1 = New System.Windows.Forms.OpenFileDialog()
        Me.chkLogResults = New System.Windows.Forms.CheckBox()
        Me.nudColorsToUse = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtStorageFolder = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.FBD1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnLookup = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkCurrentScore = New System.Windows.Forms.CheckBox()
        Me.chkEndScore = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkShowAnswers = New System.Windows.Forms.CheckBox()
        Me.chkOneColorOnly = New System.Windows.Forms.CheckBox()
        Me.txtOneColorToUse = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtButtonSize = New System.Windows.Forms.TextBox()
        Me.cboQuestionGroup = New System.Windows.Forms.ComboBox()
        Me.txtQuestionSequence = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtColorSequence = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.dgv2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewButtonColumn1 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lstImages = New System.Windows.Forms.ListBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.btnDelete1A = New System.Windows.Forms.Button()
        Me.btnAdd1A = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.dgv1A = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtIterations = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        CType(Me.nudSeconds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudColorsToUse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv1A, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(402, 558)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(495, 558)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'nudSeconds
        '
        Me.nudSeconds.DecimalPlaces = 1
        Me.nudSeconds.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudSeconds.Location = New System.Drawing.Point(163, 133)
        Me.nudSeconds.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.nudSeconds.Minimum = New Decimal(New Integer() {2, 0, 0, 65536})
        Me.nudSeconds.Name = "nudSeconds"
        Me.nudSeconds.Size = New System.Drawing.Size(50, 20)
        Me.nudSeconds.TabIndex = 9
        Me.nudSeconds.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(32, 135)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(123, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Seconds to move button"
        '
        'dgv1
        '
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1})
        Me.dgv1.Location = New System.Drawing.Point(130, 363)
        Me.dgv1.Name = "dgv1"
        Me.dgv1.RowHeadersVisible = False
        Me.dgv1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv1.Size = New System.Drawing.Size(313, 177)
        Me.dgv1.TabIndex = 12
        '
        'Column1
        '
        Me.Column1.HeaderText = "File Name"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 300
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(255, 347)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(102, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Background files"
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(22, 393)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(93, 23)
        Me.btnAdd.TabIndex = 14
        Me.btnAdd.Text = "Add Picture"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(22, 422)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(93, 23)
        Me.btnDelete.TabIndex = 15
        Me.btnDelete.Text = "Delete Picture"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'ofd1
        '
        Me.ofd1.FileName = "OpenFileDialog1"
        '
        'chkLogResults
        '
        Me.chkLogResults.AutoSize = True
        Me.chkLogResults.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLogResults.Location = New System.Drawing.Point(32, 260)
        Me.chkLogResults.Name = "chkLogResults"
        Me.chkLogResults.Size = New System.Drawing.Size(135, 17)
        Me.chkLogResults.TabIndex = 16
        Me.chkLogResults.Text = "Record results of game"
        Me.chkLogResults.UseVisualStyleBackColor = True
        '
        'nudColorsToUse
        '
        Me.nudColorsToUse.Location = New System.Drawing.Point(283, 52)
        Me.nudColorsToUse.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.nudColorsToUse.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudColorsToUse.Name = "nudColorsToUse"
        Me.nudColorsToUse.Size = New System.Drawing.Size(50, 20)
        Me.nudColorsToUse.TabIndex = 18
        Me.nudColorsToUse.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(32, 54)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(242, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Number of colors/images to use for floating button"
        '
        'txtStorageFolder
        '
        Me.txtStorageFolder.Location = New System.Drawing.Point(212, 316)
        Me.txtStorageFolder.Name = "txtStorageFolder"
        Me.txtStorageFolder.Size = New System.Drawing.Size(521, 20)
        Me.txtStorageFolder.TabIndex = 25
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(32, 319)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(159, 13)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Folder to store configuration files"
        '
        'btnLookup
        '
        Me.btnLookup.Location = New System.Drawing.Point(781, 313)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Size = New System.Drawing.Size(86, 19)
        Me.btnLookup.TabIndex = 27
        Me.btnLookup.Text = "Select Folder"
        Me.btnLookup.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(287, 300)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(214, 13)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "This folder must have read write permissions"
        '
        'chkCurrentScore
        '
        Me.chkCurrentScore.AutoSize = True
        Me.chkCurrentScore.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCurrentScore.Location = New System.Drawing.Point(32, 160)
        Me.chkCurrentScore.Name = "chkCurrentScore"
        Me.chkCurrentScore.Size = New System.Drawing.Size(118, 17)
        Me.chkCurrentScore.TabIndex = 29
        Me.chkCurrentScore.Text = "Show current score"
        Me.chkCurrentScore.UseVisualStyleBackColor = True
        '
        'chkEndScore
        '
        Me.chkEndScore.AutoSize = True
        Me.chkEndScore.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEndScore.Location = New System.Drawing.Point(170, 160)
        Me.chkEndScore.Name = "chkEndScore"
        Me.chkEndScore.Size = New System.Drawing.Size(103, 17)
        Me.chkEndScore.TabIndex = 30
        Me.chkEndScore.Text = "Show end score"
        Me.chkEndScore.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(32, 210)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 13)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Question group to use"
        '
        'chkShowAnswers
        '
        Me.chkShowAnswers.AutoSize = True
        Me.chkShowAnswers.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkShowAnswers.Location = New System.Drawing.Point(290, 160)
        Me.chkShowAnswers.Name = "chkShowAnswers"
        Me.chkShowAnswers.Size = New System.Drawing.Size(96, 17)
        Me.chkShowAnswers.TabIndex = 33
        Me.chkShowAnswers.Text = "Show Answers"
        Me.chkShowAnswers.UseVisualStyleBackColor = True
        '
        'chkOneColorOnly
        '
        Me.chkOneColorOnly.AutoSize = True
        Me.chkOneColorOnly.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkOneColorOnly.Checked = True
        Me.chkOneColorOnly.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOneColorOnly.Location = New System.Drawing.Point(32, 79)
        Me.chkOneColorOnly.Name = "chkOneColorOnly"
        Me.chkOneColorOnly.Size = New System.Drawing.Size(160, 17)
        Me.chkOneColorOnly.TabIndex = 34
        Me.chkOneColorOnly.Text = "Select One color/image only"
        Me.chkOneColorOnly.UseVisualStyleBackColor = True
        '
        'txtOneColorToUse
        '
        Me.txtOneColorToUse.Location = New System.Drawing.Point(391, 77)
        Me.txtOneColorToUse.Name = "txtOneColorToUse"
        Me.txtOneColorToUse.Size = New System.Drawing.Size(21, 20)
        Me.txtOneColorToUse.TabIndex = 35
        Me.txtOneColorToUse.Text = "1"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(217, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(165, 13)
        Me.Label4.TabIndex = 36
        Me.Label4.Text = "Select color/Image number 1 to 6"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(32, 284)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(93, 13)
        Me.Label9.TabIndex = 37
        Me.Label9.Text = "Round button size"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(194, 285)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(154, 13)
        Me.Label10.TabIndex = 38
        Me.Label10.Text = "S=Small, M=Medium, L = Large"
        '
        'txtButtonSize
        '
        Me.txtButtonSize.Location = New System.Drawing.Point(145, 282)
        Me.txtButtonSize.Name = "txtButtonSize"
        Me.txtButtonSize.Size = New System.Drawing.Size(21, 20)
        Me.txtButtonSize.TabIndex = 39
        Me.txtButtonSize.Text = "S"
        '
        'cboQuestionGroup
        '
        Me.cboQuestionGroup.FormattingEnabled = True
        Me.cboQuestionGroup.Location = New System.Drawing.Point(149, 204)
        Me.cboQuestionGroup.Name = "cboQuestionGroup"
        Me.cboQuestionGroup.Size = New System.Drawing.Size(342, 21)
        Me.cboQuestionGroup.TabIndex = 40
        Me.cboQuestionGroup.Tag = ","
        '
        'txtQuestionSequence
        '
        Me.txtQuestionSequence.Location = New System.Drawing.Point(264, 234)
        Me.txtQuestionSequence.Name = "txtQuestionSequence"
        Me.txtQuestionSequence.Size = New System.Drawing.Size(21, 20)
        Me.txtQuestionSequence.TabIndex = 43
        Me.txtQuestionSequence.Text = "R"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(313, 238)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(156, 13)
        Me.Label11.TabIndex = 42
        Me.Label11.Text = "R = Randomly  S = Sequentially"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(34, 236)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(216, 13)
        Me.Label12.TabIndex = 41
        Me.Label12.Text = "Questions prompted randomly or sequentially"
        '
        'txtColorSequence
        '
        Me.txtColorSequence.Location = New System.Drawing.Point(279, 103)
        Me.txtColorSequence.Name = "txtColorSequence"
        Me.txtColorSequence.Size = New System.Drawing.Size(21, 20)
        Me.txtColorSequence.TabIndex = 46
        Me.txtColorSequence.Text = "R"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(306, 107)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(156, 13)
        Me.Label13.TabIndex = 45
        Me.Label13.Text = "R = Randomly  S = Sequentially"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(34, 107)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(236, 13)
        Me.Label14.TabIndex = 44
        Me.Label14.Text = "Colors/images displayed randomly or sequentially"
        '
        'dgv2
        '
        Me.dgv2.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgv2.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgv2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewCheckBoxColumn2, Me.DataGridViewButtonColumn1, Me.DataGridViewImageColumn1, Me.Column2})
        Me.dgv2.Location = New System.Drawing.Point(582, 53)
        Me.dgv2.Name = "dgv2"
        Me.dgv2.RowHeadersVisible = False
        Me.dgv2.Size = New System.Drawing.Size(357, 238)
        Me.dgv2.TabIndex = 50
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Number"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 69
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.HeaderText = "Use Picture"
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.Width = 68
        '
        'DataGridViewButtonColumn1
        '
        Me.DataGridViewButtonColumn1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.DataGridViewButtonColumn1.HeaderText = "Button View"
        Me.DataGridViewButtonColumn1.Name = "DataGridViewButtonColumn1"
        Me.DataGridViewButtonColumn1.Width = 80
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.HeaderText = "Image"
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.Width = 80
        '
        'Column2
        '
        Me.Column2.HeaderText = "ImageFileName"
        Me.Column2.Name = "Column2"
        Me.Column2.Visible = False
        '
        'lstImages
        '
        Me.lstImages.FormattingEnabled = True
        Me.lstImages.Location = New System.Drawing.Point(569, 204)
        Me.lstImages.Name = "lstImages"
        Me.lstImages.Size = New System.Drawing.Size(386, 95)
        Me.lstImages.TabIndex = 51
        Me.lstImages.Visible = False
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(302, 26)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(80, 20)
        Me.txtPassword.TabIndex = 53
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(35, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(246, 13)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "Enter password to be used to access configuration"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(397, 29)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(178, 13)
        Me.Label15.TabIndex = 54
        Me.Label15.Text = "Leave blank if no password required"
        '
        'btnDelete1A
        '
        Me.btnDelete1A.Location = New System.Drawing.Point(557, 422)
        Me.btnDelete1A.Name = "btnDelete1A"
        Me.btnDelete1A.Size = New System.Drawing.Size(93, 23)
        Me.btnDelete1A.TabIndex = 58
        Me.btnDelete1A.Text = "Delete Picture"
        Me.btnDelete1A.UseVisualStyleBackColor = True
        '
        'btnAdd1A
        '
        Me.btnAdd1A.Location = New System.Drawing.Point(557, 393)
        Me.btnAdd1A.Name = "btnAdd1A"
        Me.btnAdd1A.Size = New System.Drawing.Size(93, 23)
        Me.btnAdd1A.TabIndex = 57
        Me.btnAdd1A.Text = "Add Picture"
        Me.btnAdd1A.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(755, 347)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(93, 13)
        Me.Label16.TabIndex = 56
        Me.Label16.Text = "Button pictures"
        '
        'dgv1A
        '
        Me.dgv1A.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1A.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2})
        Me.dgv1A.Location = New System.Drawing.Point(656, 363)
        Me.dgv1A.Name = "dgv1A"
        Me.dgv1A.RowHeadersVisible = False
        Me.dgv1A.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv1A.Size = New System.Drawing.Size(305, 177)
        Me.dgv1A.TabIndex = 55
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "File Name"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 300
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(666, 37)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(93, 13)
        Me.Label17.TabIndex = 59
        Me.Label17.Text = "Button Information"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(34, 181)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(429, 13)
        Me.Label18.TabIndex = 61
        Me.Label18.Text = "If no questions this is the number of times the Key button is displayed before ga" & _
    "me finishes"
        '
        'txtIterations
        '
        Me.txtIterations.Location = New System.Drawing.Point(495, 178)
        Me.txtIterations.MaxLength = 3
        Me.txtIterations.Name = "txtIterations"
        Me.txtIterations.Size = New System.Drawing.Size(26, 20)
        Me.txtIterations.TabIndex = 60
        Me.txtIterations.Text = "10"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(418, 80)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(109, 13)
        Me.Label19.TabIndex = 62
        Me.Label19.Text = "This is the Key button"
        '
        'frmConfiguration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(973, 593)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtIterations)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.btnDelete1A)
        Me.Controls.Add(Me.btnAdd1A)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.dgv1A)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lstImages)
        Me.Controls.Add(Me.dgv2)
        Me.Controls.Add(Me.txtColorSequence)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtQuestionSequence)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cboQuestionGroup)
        Me.Controls.Add(Me.txtButtonSize)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtOneColorToUse)
        Me.Controls.Add(Me.chkOneColorOnly)
        Me.Controls.Add(Me.chkShowAnswers)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkEndScore)
        Me.Controls.Add(Me.chkCurrentScore)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.btnLookup)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtStorageFolder)
        Me.Controls.Add(Me.nudColorsToUse)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.chkLogResults)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dgv1)
        Me.Controls.Add(Me.nudSeconds)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Name = "frmConfiguration"
        Me.Text = "frmConfiguration"
        CType(Me.nudSeconds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudColorsToUse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv1A, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents nudSeconds As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents ofd1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents chkLogResults As System.Windows.Forms.CheckBox
    Friend WithEvents nudColorsToUse As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtStorageFolder As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents FBD1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnLookup As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkCurrentScore As System.Windows.Forms.CheckBox
    Friend WithEvents chkEndScore As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkShowAnswers As System.Windows.Forms.CheckBox
    Friend WithEvents chkOneColorOnly As System.Windows.Forms.CheckBox
    Friend WithEvents txtOneColorToUse As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtButtonSize As System.Windows.Forms.TextBox
    Friend WithEvents cboQuestionGroup As System.Windows.Forms.ComboBox
    Friend WithEvents txtQuestionSequence As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtColorSequence As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents dgv2 As System.Windows.Forms.DataGridView
    Friend WithEvents lstImages As System.Windows.Forms.ListBox
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewButtonColumn1 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents btnDelete1A As System.Windows.Forms.Button
    Friend WithEvents btnAdd1A As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents dgv1A As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtIterations As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
End Class
