<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExamMC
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExamMC))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Nr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.woord = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Translation = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Date_Time = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Group = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblSelectedRange = New System.Windows.Forms.Label()
        Me.numUpDownFrom = New System.Windows.Forms.NumericUpDown()
        Me.numUpDownTo = New System.Windows.Forms.NumericUpDown()
        Me.lblToText = New System.Windows.Forms.Label()
        Me.lblExamFile = New System.Windows.Forms.Label()
        Me.lblFromText = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblItemsSelectedText = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblTimeRemainText = New System.Windows.Forms.Label()
        Me.lblItemsSelected = New System.Windows.Forms.Label()
        Me.btnSaveResults = New System.Windows.Forms.Button()
        Me.btnShowResults = New System.Windows.Forms.Button()
        Me.btnStartExam = New System.Windows.Forms.Button()
        Me.btnLoadExamFile = New System.Windows.Forms.Button()
        Me.lblMinutes = New System.Windows.Forms.Label()
        Me.lblScoreText = New System.Windows.Forms.Label()
        Me.lblScore = New System.Windows.Forms.Label()
        Me.lblTimeRemain = New System.Windows.Forms.Label()
        Me.lblMaxDur = New System.Windows.Forms.Label()
        Me.lblClass = New System.Windows.Forms.Label()
        Me.lblLastName = New System.Windows.Forms.Label()
        Me.lblFirstName = New System.Windows.Forms.Label()
        Me.txbMaxDur = New System.Windows.Forms.TextBox()
        Me.txbClass = New System.Windows.Forms.TextBox()
        Me.txbLastName = New System.Windows.Forms.TextBox()
        Me.txbFirstName = New System.Windows.Forms.TextBox()
        Me.btnConfrimSelection = New System.Windows.Forms.Button()
        Me.ckbDescr3 = New System.Windows.Forms.CheckBox()
        Me.ckbDescr2 = New System.Windows.Forms.CheckBox()
        Me.ckbDescr1 = New System.Windows.Forms.CheckBox()
        Me.lblGiveWordTxt = New System.Windows.Forms.Label()
        Me.txbGiveWordValue = New System.Windows.Forms.TextBox()
        Me.txbMC1 = New System.Windows.Forms.TextBox()
        Me.txbMC2 = New System.Windows.Forms.TextBox()
        Me.txbMC3 = New System.Windows.Forms.TextBox()
        Me.txbFilename = New System.Windows.Forms.TextBox()
        Me.txbMC5 = New System.Windows.Forms.TextBox()
        Me.txbMC4 = New System.Windows.Forms.TextBox()
        Me.ckbDescr5 = New System.Windows.Forms.CheckBox()
        Me.ckbDescr4 = New System.Windows.Forms.CheckBox()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUpDownFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUpDownTo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Nr, Me.woord, Me.Translation, Me.Date_Time, Me.Group})
        Me.DataGridView1.Location = New System.Drawing.Point(14, 314)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1022, 286)
        Me.DataGridView1.TabIndex = 106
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
        'lblSelectedRange
        '
        Me.lblSelectedRange.AutoSize = True
        Me.lblSelectedRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectedRange.Location = New System.Drawing.Point(443, 115)
        Me.lblSelectedRange.MaximumSize = New System.Drawing.Size(100, 0)
        Me.lblSelectedRange.MinimumSize = New System.Drawing.Size(100, 0)
        Me.lblSelectedRange.Name = "lblSelectedRange"
        Me.lblSelectedRange.Size = New System.Drawing.Size(100, 16)
        Me.lblSelectedRange.TabIndex = 105
        Me.lblSelectedRange.Text = "Select range:"
        Me.lblSelectedRange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numUpDownFrom
        '
        Me.numUpDownFrom.Location = New System.Drawing.Point(599, 112)
        Me.numUpDownFrom.Name = "numUpDownFrom"
        Me.numUpDownFrom.Size = New System.Drawing.Size(67, 20)
        Me.numUpDownFrom.TabIndex = 89
        '
        'numUpDownTo
        '
        Me.numUpDownTo.Location = New System.Drawing.Point(720, 112)
        Me.numUpDownTo.Name = "numUpDownTo"
        Me.numUpDownTo.Size = New System.Drawing.Size(70, 20)
        Me.numUpDownTo.TabIndex = 90
        '
        'lblToText
        '
        Me.lblToText.AutoSize = True
        Me.lblToText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToText.Location = New System.Drawing.Point(691, 115)
        Me.lblToText.Name = "lblToText"
        Me.lblToText.Size = New System.Drawing.Size(28, 16)
        Me.lblToText.TabIndex = 104
        Me.lblToText.Text = "To:"
        Me.lblToText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblExamFile
        '
        Me.lblExamFile.AutoSize = True
        Me.lblExamFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExamFile.Location = New System.Drawing.Point(199, 73)
        Me.lblExamFile.Name = "lblExamFile"
        Me.lblExamFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExamFile.Size = New System.Drawing.Size(33, 16)
        Me.lblExamFile.TabIndex = 103
        Me.lblExamFile.Text = "File:"
        Me.lblExamFile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFromText
        '
        Me.lblFromText.AutoSize = True
        Me.lblFromText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromText.Location = New System.Drawing.Point(549, 115)
        Me.lblFromText.Name = "lblFromText"
        Me.lblFromText.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFromText.Size = New System.Drawing.Size(45, 16)
        Me.lblFromText.TabIndex = 102
        Me.lblFromText.Text = "From :"
        Me.lblFromText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Window
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.lblItemsSelectedText)
        Me.Panel2.Location = New System.Drawing.Point(979, 183)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(57, 24)
        Me.Panel2.TabIndex = 99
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
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.lblTimeRemainText)
        Me.Panel1.Location = New System.Drawing.Point(979, 148)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(57, 24)
        Me.Panel1.TabIndex = 98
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
        'lblItemsSelected
        '
        Me.lblItemsSelected.AutoSize = True
        Me.lblItemsSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemsSelected.Location = New System.Drawing.Point(859, 190)
        Me.lblItemsSelected.Name = "lblItemsSelected"
        Me.lblItemsSelected.Size = New System.Drawing.Size(116, 17)
        Me.lblItemsSelected.TabIndex = 94
        Me.lblItemsSelected.Text = "Items Remaining:"
        Me.lblItemsSelected.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnSaveResults
        '
        Me.btnSaveResults.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveResults.Location = New System.Drawing.Point(845, 103)
        Me.btnSaveResults.Name = "btnSaveResults"
        Me.btnSaveResults.Size = New System.Drawing.Size(191, 29)
        Me.btnSaveResults.TabIndex = 93
        Me.btnSaveResults.Text = "Save Results"
        Me.btnSaveResults.UseVisualStyleBackColor = True
        Me.btnSaveResults.Visible = False
        '
        'btnShowResults
        '
        Me.btnShowResults.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowResults.Location = New System.Drawing.Point(845, 67)
        Me.btnShowResults.Name = "btnShowResults"
        Me.btnShowResults.Size = New System.Drawing.Size(191, 29)
        Me.btnShowResults.TabIndex = 92
        Me.btnShowResults.Text = "Show Results"
        Me.btnShowResults.UseVisualStyleBackColor = True
        '
        'btnStartExam
        '
        Me.btnStartExam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStartExam.Location = New System.Drawing.Point(845, 30)
        Me.btnStartExam.Name = "btnStartExam"
        Me.btnStartExam.Size = New System.Drawing.Size(191, 29)
        Me.btnStartExam.TabIndex = 91
        Me.btnStartExam.Text = "Start Exam"
        Me.btnStartExam.UseVisualStyleBackColor = True
        '
        'btnLoadExamFile
        '
        Me.btnLoadExamFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLoadExamFile.Location = New System.Drawing.Point(17, 73)
        Me.btnLoadExamFile.Name = "btnLoadExamFile"
        Me.btnLoadExamFile.Size = New System.Drawing.Size(175, 33)
        Me.btnLoadExamFile.TabIndex = 88
        Me.btnLoadExamFile.Text = "Load Exam File"
        Me.btnLoadExamFile.UseVisualStyleBackColor = True
        '
        'lblMinutes
        '
        Me.lblMinutes.AutoSize = True
        Me.lblMinutes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinutes.Location = New System.Drawing.Point(737, 33)
        Me.lblMinutes.Name = "lblMinutes"
        Me.lblMinutes.Size = New System.Drawing.Size(62, 16)
        Me.lblMinutes.TabIndex = 77
        Me.lblMinutes.Text = "Seconds"
        '
        'lblScoreText
        '
        Me.lblScoreText.AutoSize = True
        Me.lblScoreText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScoreText.Location = New System.Drawing.Point(896, 275)
        Me.lblScoreText.Name = "lblScoreText"
        Me.lblScoreText.Size = New System.Drawing.Size(44, 16)
        Me.lblScoreText.TabIndex = 78
        Me.lblScoreText.Text = "Score"
        Me.lblScoreText.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblScore
        '
        Me.lblScore.AutoSize = True
        Me.lblScore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScore.Location = New System.Drawing.Point(817, 275)
        Me.lblScore.Name = "lblScore"
        Me.lblScore.Size = New System.Drawing.Size(78, 16)
        Me.lblScore.TabIndex = 79
        Me.lblScore.Text = "Your Score:"
        Me.lblScore.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTimeRemain
        '
        Me.lblTimeRemain.AutoSize = True
        Me.lblTimeRemain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeRemain.Location = New System.Drawing.Point(847, 156)
        Me.lblTimeRemain.Name = "lblTimeRemain"
        Me.lblTimeRemain.Size = New System.Drawing.Size(128, 16)
        Me.lblTimeRemain.TabIndex = 80
        Me.lblTimeRemain.Text = "Time Remaining (s):"
        Me.lblTimeRemain.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMaxDur
        '
        Me.lblMaxDur.AutoSize = True
        Me.lblMaxDur.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxDur.Location = New System.Drawing.Point(585, 33)
        Me.lblMaxDur.Name = "lblMaxDur"
        Me.lblMaxDur.Size = New System.Drawing.Size(87, 16)
        Me.lblMaxDur.TabIndex = 82
        Me.lblMaxDur.Text = "Max duration:"
        '
        'lblClass
        '
        Me.lblClass.AutoSize = True
        Me.lblClass.Location = New System.Drawing.Point(486, 13)
        Me.lblClass.Name = "lblClass"
        Me.lblClass.Size = New System.Drawing.Size(35, 13)
        Me.lblClass.TabIndex = 81
        Me.lblClass.Text = "Class:"
        '
        'lblLastName
        '
        Me.lblLastName.AutoSize = True
        Me.lblLastName.Location = New System.Drawing.Point(199, 13)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(61, 13)
        Me.lblLastName.TabIndex = 84
        Me.lblLastName.Text = "Last Name:"
        '
        'lblFirstName
        '
        Me.lblFirstName.AutoSize = True
        Me.lblFirstName.Location = New System.Drawing.Point(15, 11)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(60, 13)
        Me.lblFirstName.TabIndex = 83
        Me.lblFirstName.Text = "First Name:"
        '
        'txbMaxDur
        '
        Me.txbMaxDur.Location = New System.Drawing.Point(678, 30)
        Me.txbMaxDur.Name = "txbMaxDur"
        Me.txbMaxDur.Size = New System.Drawing.Size(58, 20)
        Me.txbMaxDur.TabIndex = 87
        Me.txbMaxDur.Text = "30"
        '
        'txbClass
        '
        Me.txbClass.Location = New System.Drawing.Point(489, 29)
        Me.txbClass.Name = "txbClass"
        Me.txbClass.Size = New System.Drawing.Size(77, 20)
        Me.txbClass.TabIndex = 86
        '
        'txbLastName
        '
        Me.txbLastName.Location = New System.Drawing.Point(198, 30)
        Me.txbLastName.Name = "txbLastName"
        Me.txbLastName.Size = New System.Drawing.Size(283, 20)
        Me.txbLastName.TabIndex = 85
        '
        'txbFirstName
        '
        Me.txbFirstName.Location = New System.Drawing.Point(14, 30)
        Me.txbFirstName.Name = "txbFirstName"
        Me.txbFirstName.Size = New System.Drawing.Size(178, 20)
        Me.txbFirstName.TabIndex = 75
        '
        'btnConfrimSelection
        '
        Me.btnConfrimSelection.BackColor = System.Drawing.SystemColors.Control
        Me.btnConfrimSelection.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfrimSelection.Location = New System.Drawing.Point(53, 525)
        Me.btnConfrimSelection.Name = "btnConfrimSelection"
        Me.btnConfrimSelection.Size = New System.Drawing.Size(237, 29)
        Me.btnConfrimSelection.TabIndex = 112
        Me.btnConfrimSelection.Text = "Confirm Selection"
        Me.btnConfrimSelection.UseVisualStyleBackColor = False
        '
        'ckbDescr3
        '
        Me.ckbDescr3.AutoSize = True
        Me.ckbDescr3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbDescr3.Location = New System.Drawing.Point(53, 369)
        Me.ckbDescr3.Name = "ckbDescr3"
        Me.ckbDescr3.Size = New System.Drawing.Size(15, 14)
        Me.ckbDescr3.TabIndex = 111
        Me.ckbDescr3.UseVisualStyleBackColor = True
        '
        'ckbDescr2
        '
        Me.ckbDescr2.AutoSize = True
        Me.ckbDescr2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbDescr2.Location = New System.Drawing.Point(53, 316)
        Me.ckbDescr2.Name = "ckbDescr2"
        Me.ckbDescr2.Size = New System.Drawing.Size(15, 14)
        Me.ckbDescr2.TabIndex = 110
        Me.ckbDescr2.UseVisualStyleBackColor = True
        '
        'ckbDescr1
        '
        Me.ckbDescr1.AutoSize = True
        Me.ckbDescr1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbDescr1.Location = New System.Drawing.Point(53, 262)
        Me.ckbDescr1.Name = "ckbDescr1"
        Me.ckbDescr1.Size = New System.Drawing.Size(15, 14)
        Me.ckbDescr1.TabIndex = 109
        Me.ckbDescr1.UseVisualStyleBackColor = True
        '
        'lblGiveWordTxt
        '
        Me.lblGiveWordTxt.AutoSize = True
        Me.lblGiveWordTxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGiveWordTxt.Location = New System.Drawing.Point(15, 118)
        Me.lblGiveWordTxt.Name = "lblGiveWordTxt"
        Me.lblGiveWordTxt.Size = New System.Drawing.Size(371, 17)
        Me.lblGiveWordTxt.TabIndex = 107
        Me.lblGiveWordTxt.Text = "Select the correct description for the following explanation"
        Me.lblGiveWordTxt.Visible = False
        '
        'txbGiveWordValue
        '
        Me.txbGiveWordValue.BackColor = System.Drawing.SystemColors.Control
        Me.txbGiveWordValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbGiveWordValue.Location = New System.Drawing.Point(18, 147)
        Me.txbGiveWordValue.Multiline = True
        Me.txbGiveWordValue.Name = "txbGiveWordValue"
        Me.txbGiveWordValue.Size = New System.Drawing.Size(810, 90)
        Me.txbGiveWordValue.TabIndex = 113
        '
        'txbMC1
        '
        Me.txbMC1.BackColor = System.Drawing.SystemColors.Control
        Me.txbMC1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbMC1.Location = New System.Drawing.Point(74, 243)
        Me.txbMC1.Multiline = True
        Me.txbMC1.Name = "txbMC1"
        Me.txbMC1.Size = New System.Drawing.Size(754, 48)
        Me.txbMC1.TabIndex = 114
        '
        'txbMC2
        '
        Me.txbMC2.BackColor = System.Drawing.SystemColors.Control
        Me.txbMC2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbMC2.Location = New System.Drawing.Point(74, 297)
        Me.txbMC2.Multiline = True
        Me.txbMC2.Name = "txbMC2"
        Me.txbMC2.Size = New System.Drawing.Size(754, 48)
        Me.txbMC2.TabIndex = 115
        '
        'txbMC3
        '
        Me.txbMC3.BackColor = System.Drawing.SystemColors.Control
        Me.txbMC3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbMC3.Location = New System.Drawing.Point(74, 350)
        Me.txbMC3.Multiline = True
        Me.txbMC3.Name = "txbMC3"
        Me.txbMC3.Size = New System.Drawing.Size(754, 48)
        Me.txbMC3.TabIndex = 116
        '
        'txbFilename
        '
        Me.txbFilename.BackColor = System.Drawing.SystemColors.Control
        Me.txbFilename.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbFilename.Location = New System.Drawing.Point(239, 72)
        Me.txbFilename.Multiline = True
        Me.txbFilename.Name = "txbFilename"
        Me.txbFilename.Size = New System.Drawing.Size(574, 34)
        Me.txbFilename.TabIndex = 117
        '
        'txbMC5
        '
        Me.txbMC5.BackColor = System.Drawing.SystemColors.Control
        Me.txbMC5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbMC5.Location = New System.Drawing.Point(74, 457)
        Me.txbMC5.Multiline = True
        Me.txbMC5.Name = "txbMC5"
        Me.txbMC5.Size = New System.Drawing.Size(754, 48)
        Me.txbMC5.TabIndex = 121
        '
        'txbMC4
        '
        Me.txbMC4.BackColor = System.Drawing.SystemColors.Control
        Me.txbMC4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbMC4.Location = New System.Drawing.Point(74, 404)
        Me.txbMC4.Multiline = True
        Me.txbMC4.Name = "txbMC4"
        Me.txbMC4.Size = New System.Drawing.Size(754, 48)
        Me.txbMC4.TabIndex = 120
        '
        'ckbDescr5
        '
        Me.ckbDescr5.AutoSize = True
        Me.ckbDescr5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbDescr5.Location = New System.Drawing.Point(53, 476)
        Me.ckbDescr5.Name = "ckbDescr5"
        Me.ckbDescr5.Size = New System.Drawing.Size(15, 14)
        Me.ckbDescr5.TabIndex = 119
        Me.ckbDescr5.UseVisualStyleBackColor = True
        '
        'ckbDescr4
        '
        Me.ckbDescr4.AutoSize = True
        Me.ckbDescr4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbDescr4.Location = New System.Drawing.Point(53, 423)
        Me.ckbDescr4.Name = "ckbDescr4"
        Me.ckbDescr4.Size = New System.Drawing.Size(15, 14)
        Me.ckbDescr4.TabIndex = 118
        Me.ckbDescr4.UseVisualStyleBackColor = True
        '
        'frmExamMC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.itementryfrmbkgnd
        Me.ClientSize = New System.Drawing.Size(1046, 612)
        Me.Controls.Add(Me.txbMC5)
        Me.Controls.Add(Me.txbMC4)
        Me.Controls.Add(Me.ckbDescr5)
        Me.Controls.Add(Me.ckbDescr4)
        Me.Controls.Add(Me.txbFilename)
        Me.Controls.Add(Me.txbMC3)
        Me.Controls.Add(Me.txbMC2)
        Me.Controls.Add(Me.txbMC1)
        Me.Controls.Add(Me.txbGiveWordValue)
        Me.Controls.Add(Me.btnConfrimSelection)
        Me.Controls.Add(Me.ckbDescr3)
        Me.Controls.Add(Me.ckbDescr2)
        Me.Controls.Add(Me.ckbDescr1)
        Me.Controls.Add(Me.lblGiveWordTxt)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.lblSelectedRange)
        Me.Controls.Add(Me.numUpDownFrom)
        Me.Controls.Add(Me.numUpDownTo)
        Me.Controls.Add(Me.lblToText)
        Me.Controls.Add(Me.lblExamFile)
        Me.Controls.Add(Me.lblFromText)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblItemsSelected)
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
        Me.Name = "frmExamMC"
        Me.Text = "PSTUDY - Exam MC"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUpDownFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUpDownTo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Nr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents woord As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Translation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Date_Time As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Group As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblSelectedRange As System.Windows.Forms.Label
    Friend WithEvents numUpDownFrom As System.Windows.Forms.NumericUpDown
    Friend WithEvents numUpDownTo As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblToText As System.Windows.Forms.Label
    Friend WithEvents lblExamFile As System.Windows.Forms.Label
    Friend WithEvents lblFromText As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblItemsSelectedText As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblTimeRemainText As System.Windows.Forms.Label
    Friend WithEvents lblItemsSelected As System.Windows.Forms.Label
    Friend WithEvents btnSaveResults As System.Windows.Forms.Button
    Friend WithEvents btnShowResults As System.Windows.Forms.Button
    Friend WithEvents btnStartExam As System.Windows.Forms.Button
    Friend WithEvents btnLoadExamFile As System.Windows.Forms.Button
    Friend WithEvents lblMinutes As System.Windows.Forms.Label
    Friend WithEvents lblScoreText As System.Windows.Forms.Label
    Friend WithEvents lblScore As System.Windows.Forms.Label
    Friend WithEvents lblTimeRemain As System.Windows.Forms.Label
    Friend WithEvents lblMaxDur As System.Windows.Forms.Label
    Friend WithEvents lblClass As System.Windows.Forms.Label
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents txbMaxDur As System.Windows.Forms.TextBox
    Friend WithEvents txbClass As System.Windows.Forms.TextBox
    Friend WithEvents txbLastName As System.Windows.Forms.TextBox
    Friend WithEvents txbFirstName As System.Windows.Forms.TextBox
    Friend WithEvents btnConfrimSelection As System.Windows.Forms.Button
    Friend WithEvents ckbDescr3 As System.Windows.Forms.CheckBox
    Friend WithEvents ckbDescr2 As System.Windows.Forms.CheckBox
    Friend WithEvents ckbDescr1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblGiveWordTxt As System.Windows.Forms.Label
    Friend WithEvents txbGiveWordValue As System.Windows.Forms.TextBox
    Friend WithEvents txbMC1 As System.Windows.Forms.TextBox
    Friend WithEvents txbMC2 As System.Windows.Forms.TextBox
    Friend WithEvents txbMC3 As System.Windows.Forms.TextBox
    Friend WithEvents txbFilename As System.Windows.Forms.TextBox
    Friend WithEvents txbMC5 As System.Windows.Forms.TextBox
    Friend WithEvents txbMC4 As System.Windows.Forms.TextBox
    Friend WithEvents ckbDescr5 As System.Windows.Forms.CheckBox
    Friend WithEvents ckbDescr4 As System.Windows.Forms.CheckBox
End Class
