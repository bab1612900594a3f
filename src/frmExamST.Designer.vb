<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExamST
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExamST))
        Me.txbFirstName = New System.Windows.Forms.TextBox()
        Me.lblFirstName = New System.Windows.Forms.Label()
        Me.lblLastName = New System.Windows.Forms.Label()
        Me.txbLastName = New System.Windows.Forms.TextBox()
        Me.txbClass = New System.Windows.Forms.TextBox()
        Me.lblClass = New System.Windows.Forms.Label()
        Me.txbMaxDur = New System.Windows.Forms.TextBox()
        Me.lblMaxDur = New System.Windows.Forms.Label()
        Me.lblMinutes = New System.Windows.Forms.Label()
        Me.btnLoadExamFile = New System.Windows.Forms.Button()
        Me.btnStartExam = New System.Windows.Forms.Button()
        Me.txbAnswer = New System.Windows.Forms.RichTextBox()
        Me.lblGiveWordTxt = New System.Windows.Forms.Label()
        Me.lblTimeRemain = New System.Windows.Forms.Label()
        Me.lblItemsSelected = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblItemsSelectedText = New System.Windows.Forms.Label()
        Me.rbtnExplanation = New System.Windows.Forms.RadioButton()
        Me.rbtnDescription = New System.Windows.Forms.RadioButton()
        Me.lblSelectedRange = New System.Windows.Forms.Label()
        Me.numUpDownFrom = New System.Windows.Forms.NumericUpDown()
        Me.numUpDownTo = New System.Windows.Forms.NumericUpDown()
        Me.lblToText = New System.Windows.Forms.Label()
        Me.lblFromText = New System.Windows.Forms.Label()
        Me.lblExamFile = New System.Windows.Forms.Label()
        Me.btnShowResults = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Nr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.woord = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Translation = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Date_Time = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Group = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnSaveResults = New System.Windows.Forms.Button()
        Me.lblScore = New System.Windows.Forms.Label()
        Me.lblScoreText = New System.Windows.Forms.Label()
        Me.txbGiveWordValue = New System.Windows.Forms.TextBox()
        Me.txbFilename = New System.Windows.Forms.TextBox()
        Me.lblTimeRemainText = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2.SuspendLayout()
        CType(Me.numUpDownFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUpDownTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txbFirstName
        '
        Me.txbFirstName.Location = New System.Drawing.Point(12, 29)
        Me.txbFirstName.Name = "txbFirstName"
        Me.txbFirstName.Size = New System.Drawing.Size(178, 20)
        Me.txbFirstName.TabIndex = 1
        '
        'lblFirstName
        '
        Me.lblFirstName.AutoSize = True
        Me.lblFirstName.Location = New System.Drawing.Point(13, 10)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(60, 13)
        Me.lblFirstName.TabIndex = 1
        Me.lblFirstName.Text = "First Name:"
        '
        'lblLastName
        '
        Me.lblLastName.AutoSize = True
        Me.lblLastName.Location = New System.Drawing.Point(197, 12)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(61, 13)
        Me.lblLastName.TabIndex = 1
        Me.lblLastName.Text = "Last Name:"
        '
        'txbLastName
        '
        Me.txbLastName.Location = New System.Drawing.Point(196, 29)
        Me.txbLastName.Name = "txbLastName"
        Me.txbLastName.Size = New System.Drawing.Size(283, 20)
        Me.txbLastName.TabIndex = 2
        '
        'txbClass
        '
        Me.txbClass.Location = New System.Drawing.Point(487, 29)
        Me.txbClass.Name = "txbClass"
        Me.txbClass.Size = New System.Drawing.Size(77, 20)
        Me.txbClass.TabIndex = 3
        '
        'lblClass
        '
        Me.lblClass.AutoSize = True
        Me.lblClass.Location = New System.Drawing.Point(484, 12)
        Me.lblClass.Name = "lblClass"
        Me.lblClass.Size = New System.Drawing.Size(35, 13)
        Me.lblClass.TabIndex = 1
        Me.lblClass.Text = "Class:"
        '
        'txbMaxDur
        '
        Me.txbMaxDur.Location = New System.Drawing.Point(676, 29)
        Me.txbMaxDur.Name = "txbMaxDur"
        Me.txbMaxDur.Size = New System.Drawing.Size(58, 20)
        Me.txbMaxDur.TabIndex = 4
        Me.txbMaxDur.Text = "30"
        '
        'lblMaxDur
        '
        Me.lblMaxDur.AutoSize = True
        Me.lblMaxDur.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxDur.Location = New System.Drawing.Point(583, 32)
        Me.lblMaxDur.Name = "lblMaxDur"
        Me.lblMaxDur.Size = New System.Drawing.Size(87, 16)
        Me.lblMaxDur.TabIndex = 1
        Me.lblMaxDur.Text = "Max duration:"
        '
        'lblMinutes
        '
        Me.lblMinutes.AutoSize = True
        Me.lblMinutes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinutes.Location = New System.Drawing.Point(735, 32)
        Me.lblMinutes.Name = "lblMinutes"
        Me.lblMinutes.Size = New System.Drawing.Size(62, 16)
        Me.lblMinutes.TabIndex = 1
        Me.lblMinutes.Text = "Seconds"
        '
        'btnLoadExamFile
        '
        Me.btnLoadExamFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLoadExamFile.Location = New System.Drawing.Point(12, 66)
        Me.btnLoadExamFile.Name = "btnLoadExamFile"
        Me.btnLoadExamFile.Size = New System.Drawing.Size(175, 29)
        Me.btnLoadExamFile.TabIndex = 5
        Me.btnLoadExamFile.Text = "Load Exam File"
        Me.btnLoadExamFile.UseVisualStyleBackColor = True
        '
        'btnStartExam
        '
        Me.btnStartExam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStartExam.Location = New System.Drawing.Point(843, 29)
        Me.btnStartExam.Name = "btnStartExam"
        Me.btnStartExam.Size = New System.Drawing.Size(191, 29)
        Me.btnStartExam.TabIndex = 8
        Me.btnStartExam.Text = "Start Exam"
        Me.btnStartExam.UseVisualStyleBackColor = True
        '
        'txbAnswer
        '
        Me.txbAnswer.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbAnswer.Location = New System.Drawing.Point(12, 307)
        Me.txbAnswer.Name = "txbAnswer"
        Me.txbAnswer.Size = New System.Drawing.Size(828, 60)
        Me.txbAnswer.TabIndex = 64
        Me.txbAnswer.Text = ""
        Me.txbAnswer.Visible = False
        '
        'lblGiveWordTxt
        '
        Me.lblGiveWordTxt.AutoSize = True
        Me.lblGiveWordTxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGiveWordTxt.Location = New System.Drawing.Point(9, 180)
        Me.lblGiveWordTxt.Name = "lblGiveWordTxt"
        Me.lblGiveWordTxt.Size = New System.Drawing.Size(313, 17)
        Me.lblGiveWordTxt.TabIndex = 62
        Me.lblGiveWordTxt.Text = "Give the description for the following explanation"
        Me.lblGiveWordTxt.Visible = False
        '
        'lblTimeRemain
        '
        Me.lblTimeRemain.AutoSize = True
        Me.lblTimeRemain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeRemain.Location = New System.Drawing.Point(841, 181)
        Me.lblTimeRemain.Name = "lblTimeRemain"
        Me.lblTimeRemain.Size = New System.Drawing.Size(128, 16)
        Me.lblTimeRemain.TabIndex = 1
        Me.lblTimeRemain.Text = "Time Remaining (s):"
        Me.lblTimeRemain.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblItemsSelected
        '
        Me.lblItemsSelected.AutoSize = True
        Me.lblItemsSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemsSelected.Location = New System.Drawing.Point(854, 218)
        Me.lblItemsSelected.Name = "lblItemsSelected"
        Me.lblItemsSelected.Size = New System.Drawing.Size(116, 17)
        Me.lblItemsSelected.TabIndex = 59
        Me.lblItemsSelected.Text = "Items Remaining:"
        Me.lblItemsSelected.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Window
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.lblItemsSelectedText)
        Me.Panel2.Location = New System.Drawing.Point(973, 216)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(57, 24)
        Me.Panel2.TabIndex = 66
        '
        'lblItemsSelectedText
        '
        Me.lblItemsSelectedText.AutoSize = True
        Me.lblItemsSelectedText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemsSelectedText.Location = New System.Drawing.Point(1, 4)
        Me.lblItemsSelectedText.Name = "lblItemsSelectedText"
        Me.lblItemsSelectedText.Size = New System.Drawing.Size(15, 16)
        Me.lblItemsSelectedText.TabIndex = 65
        Me.lblItemsSelectedText.Text = "0"
        '
        'rbtnExplanation
        '
        Me.rbtnExplanation.AutoSize = True
        Me.rbtnExplanation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnExplanation.Location = New System.Drawing.Point(131, 114)
        Me.rbtnExplanation.Name = "rbtnExplanation"
        Me.rbtnExplanation.Size = New System.Drawing.Size(95, 20)
        Me.rbtnExplanation.TabIndex = 68
        Me.rbtnExplanation.Text = "explanation"
        Me.rbtnExplanation.UseVisualStyleBackColor = True
        '
        'rbtnDescription
        '
        Me.rbtnDescription.AutoSize = True
        Me.rbtnDescription.Checked = True
        Me.rbtnDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnDescription.Location = New System.Drawing.Point(12, 114)
        Me.rbtnDescription.Name = "rbtnDescription"
        Me.rbtnDescription.Size = New System.Drawing.Size(92, 20)
        Me.rbtnDescription.TabIndex = 67
        Me.rbtnDescription.TabStop = True
        Me.rbtnDescription.Text = "description"
        Me.rbtnDescription.UseVisualStyleBackColor = True
        '
        'lblSelectedRange
        '
        Me.lblSelectedRange.AutoSize = True
        Me.lblSelectedRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectedRange.Location = New System.Drawing.Point(241, 113)
        Me.lblSelectedRange.MaximumSize = New System.Drawing.Size(300, 0)
        Me.lblSelectedRange.MinimumSize = New System.Drawing.Size(300, 0)
        Me.lblSelectedRange.Name = "lblSelectedRange"
        Me.lblSelectedRange.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSelectedRange.Size = New System.Drawing.Size(300, 16)
        Me.lblSelectedRange.TabIndex = 73
        Me.lblSelectedRange.Text = "Select range:"
        Me.lblSelectedRange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numUpDownFrom
        '
        Me.numUpDownFrom.Location = New System.Drawing.Point(597, 111)
        Me.numUpDownFrom.Name = "numUpDownFrom"
        Me.numUpDownFrom.Size = New System.Drawing.Size(67, 20)
        Me.numUpDownFrom.TabIndex = 6
        '
        'numUpDownTo
        '
        Me.numUpDownTo.Location = New System.Drawing.Point(718, 111)
        Me.numUpDownTo.Name = "numUpDownTo"
        Me.numUpDownTo.Size = New System.Drawing.Size(70, 20)
        Me.numUpDownTo.TabIndex = 7
        '
        'lblToText
        '
        Me.lblToText.AutoSize = True
        Me.lblToText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToText.Location = New System.Drawing.Point(686, 114)
        Me.lblToText.Name = "lblToText"
        Me.lblToText.Size = New System.Drawing.Size(28, 16)
        Me.lblToText.TabIndex = 70
        Me.lblToText.Text = "To:"
        Me.lblToText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFromText
        '
        Me.lblFromText.AutoSize = True
        Me.lblFromText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromText.Location = New System.Drawing.Point(547, 114)
        Me.lblFromText.MaximumSize = New System.Drawing.Size(52, 0)
        Me.lblFromText.Name = "lblFromText"
        Me.lblFromText.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFromText.Size = New System.Drawing.Size(45, 16)
        Me.lblFromText.TabIndex = 69
        Me.lblFromText.Text = "From :"
        Me.lblFromText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblExamFile
        '
        Me.lblExamFile.AutoSize = True
        Me.lblExamFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExamFile.Location = New System.Drawing.Point(197, 72)
        Me.lblExamFile.Name = "lblExamFile"
        Me.lblExamFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExamFile.Size = New System.Drawing.Size(33, 16)
        Me.lblExamFile.TabIndex = 69
        Me.lblExamFile.Text = "File:"
        Me.lblExamFile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnShowResults
        '
        Me.btnShowResults.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowResults.Location = New System.Drawing.Point(843, 66)
        Me.btnShowResults.Name = "btnShowResults"
        Me.btnShowResults.Size = New System.Drawing.Size(191, 29)
        Me.btnShowResults.TabIndex = 9
        Me.btnShowResults.Text = "Show Results"
        Me.btnShowResults.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Nr, Me.woord, Me.Translation, Me.Date_Time, Me.Group})
        Me.DataGridView1.Location = New System.Drawing.Point(12, 381)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1022, 201)
        Me.DataGridView1.TabIndex = 74
        '
        'Nr
        '
        Me.Nr.HeaderText = "Nr"
        Me.Nr.Name = "Nr"
        Me.Nr.ReadOnly = True
        Me.Nr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Nr.Width = 43
        '
        'woord
        '
        Me.woord.HeaderText = "Expected Answer"
        Me.woord.Name = "woord"
        Me.woord.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.woord.Width = 370
        '
        'Translation
        '
        Me.Translation.HeaderText = "Given Answer"
        Me.Translation.Name = "Translation"
        Me.Translation.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Translation.Width = 370
        '
        'Date_Time
        '
        Me.Date_Time.HeaderText = "Evaluation"
        Me.Date_Time.Name = "Date_Time"
        Me.Date_Time.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Group
        '
        Me.Group.HeaderText = "Score"
        Me.Group.Name = "Group"
        Me.Group.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'btnSaveResults
        '
        Me.btnSaveResults.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveResults.Location = New System.Drawing.Point(843, 102)
        Me.btnSaveResults.Name = "btnSaveResults"
        Me.btnSaveResults.Size = New System.Drawing.Size(191, 29)
        Me.btnSaveResults.TabIndex = 10
        Me.btnSaveResults.Text = "Save Results"
        Me.btnSaveResults.UseVisualStyleBackColor = True
        '
        'lblScore
        '
        Me.lblScore.AutoSize = True
        Me.lblScore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScore.Location = New System.Drawing.Point(762, 329)
        Me.lblScore.Name = "lblScore"
        Me.lblScore.Size = New System.Drawing.Size(78, 16)
        Me.lblScore.TabIndex = 1
        Me.lblScore.Text = "Your Score:"
        Me.lblScore.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblScoreText
        '
        Me.lblScoreText.AutoSize = True
        Me.lblScoreText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScoreText.Location = New System.Drawing.Point(841, 351)
        Me.lblScoreText.Name = "lblScoreText"
        Me.lblScoreText.Size = New System.Drawing.Size(44, 16)
        Me.lblScoreText.TabIndex = 1
        Me.lblScoreText.Text = "Score"
        Me.lblScoreText.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txbGiveWordValue
        '
        Me.txbGiveWordValue.BackColor = System.Drawing.SystemColors.Control
        Me.txbGiveWordValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbGiveWordValue.Location = New System.Drawing.Point(12, 209)
        Me.txbGiveWordValue.Multiline = True
        Me.txbGiveWordValue.Name = "txbGiveWordValue"
        Me.txbGiveWordValue.Size = New System.Drawing.Size(828, 90)
        Me.txbGiveWordValue.TabIndex = 114
        '
        'txbFilename
        '
        Me.txbFilename.BackColor = System.Drawing.SystemColors.Control
        Me.txbFilename.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbFilename.Location = New System.Drawing.Point(236, 66)
        Me.txbFilename.Multiline = True
        Me.txbFilename.Name = "txbFilename"
        Me.txbFilename.Size = New System.Drawing.Size(552, 39)
        Me.txbFilename.TabIndex = 115
        '
        'lblTimeRemainText
        '
        Me.lblTimeRemainText.AutoSize = True
        Me.lblTimeRemainText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeRemainText.Location = New System.Drawing.Point(1, 4)
        Me.lblTimeRemainText.Name = "lblTimeRemainText"
        Me.lblTimeRemainText.Size = New System.Drawing.Size(22, 16)
        Me.lblTimeRemainText.TabIndex = 65
        Me.lblTimeRemainText.Text = "30"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.lblTimeRemainText)
        Me.Panel1.Location = New System.Drawing.Point(973, 176)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(57, 24)
        Me.Panel1.TabIndex = 66
        '
        'frmExamST
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.itementryfrmbkgnd
        Me.ClientSize = New System.Drawing.Size(1047, 593)
        Me.Controls.Add(Me.txbFilename)
        Me.Controls.Add(Me.txbGiveWordValue)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.lblSelectedRange)
        Me.Controls.Add(Me.numUpDownFrom)
        Me.Controls.Add(Me.numUpDownTo)
        Me.Controls.Add(Me.lblToText)
        Me.Controls.Add(Me.lblExamFile)
        Me.Controls.Add(Me.lblFromText)
        Me.Controls.Add(Me.rbtnExplanation)
        Me.Controls.Add(Me.rbtnDescription)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblItemsSelected)
        Me.Controls.Add(Me.txbAnswer)
        Me.Controls.Add(Me.lblGiveWordTxt)
        Me.Controls.Add(Me.btnSaveResults)
        Me.Controls.Add(Me.btnShowResults)
        Me.Controls.Add(Me.btnStartExam)
        Me.Controls.Add(Me.btnLoadExamFile)
        Me.Controls.Add(Me.lblMinutes)
        Me.Controls.Add(Me.lblScoreText)
        Me.Controls.Add(Me.lblScore)
        Me.Controls.Add(Me.lblTimeRemain)
        Me.Controls.Add(Me.lblMaxDur)
        Me.Controls.Add(Me.lblClass)
        Me.Controls.Add(Me.lblLastName)
        Me.Controls.Add(Me.lblFirstName)
        Me.Controls.Add(Me.txbMaxDur)
        Me.Controls.Add(Me.txbClass)
        Me.Controls.Add(Me.txbLastName)
        Me.Controls.Add(Me.txbFirstName)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmExamST"
        Me.Text = "PSTUDY - Exam Straight"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.numUpDownFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUpDownTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txbFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents txbLastName As System.Windows.Forms.TextBox
    Friend WithEvents txbClass As System.Windows.Forms.TextBox
    Friend WithEvents lblClass As System.Windows.Forms.Label
    Friend WithEvents txbMaxDur As System.Windows.Forms.TextBox
    Friend WithEvents lblMaxDur As System.Windows.Forms.Label
    Friend WithEvents lblMinutes As System.Windows.Forms.Label
    Friend WithEvents btnLoadExamFile As System.Windows.Forms.Button
    Friend WithEvents btnStartExam As System.Windows.Forms.Button
    Friend WithEvents txbAnswer As System.Windows.Forms.RichTextBox
    Friend WithEvents lblGiveWordTxt As System.Windows.Forms.Label
    Friend WithEvents lblTimeRemain As System.Windows.Forms.Label
    Friend WithEvents lblItemsSelected As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblItemsSelectedText As System.Windows.Forms.Label
    Friend WithEvents rbtnExplanation As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnDescription As System.Windows.Forms.RadioButton
    Friend WithEvents lblSelectedRange As System.Windows.Forms.Label
    Friend WithEvents numUpDownFrom As System.Windows.Forms.NumericUpDown
    Friend WithEvents numUpDownTo As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblToText As System.Windows.Forms.Label
    Friend WithEvents lblFromText As System.Windows.Forms.Label
    Friend WithEvents lblExamFile As System.Windows.Forms.Label
    Friend WithEvents btnShowResults As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnSaveResults As System.Windows.Forms.Button
    Friend WithEvents Nr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents woord As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Translation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Date_Time As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Group As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblScore As System.Windows.Forms.Label
    Friend WithEvents lblScoreText As System.Windows.Forms.Label
    Friend WithEvents txbGiveWordValue As System.Windows.Forms.TextBox
    Friend WithEvents txbFilename As System.Windows.Forms.TextBox
    Friend WithEvents lblTimeRemainText As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
