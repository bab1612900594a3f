<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExerciseST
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExerciseST))
        Me.txbAnswer = New System.Windows.Forms.RichTextBox()
        Me.txtBoxExpected = New System.Windows.Forms.TextBox()
        Me.lblExpectedText = New System.Windows.Forms.Label()
        Me.lblGiveWordTxt = New System.Windows.Forms.Label()
        Me.txbGiveWordValue = New System.Windows.Forms.TextBox()
        Me.lblWrongAnswValue = New System.Windows.Forms.Label()
        Me.lblCorrectAnswValue = New System.Windows.Forms.Label()
        Me.lblAttempts = New System.Windows.Forms.Label()
        Me.lblItemsSelected = New System.Windows.Forms.Label()
        Me.ToolStripBtnSoundOn = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripBtnSoundOff = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripBtnShowCorrection = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripBtnPreView = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSBtnNormal = New System.Windows.Forms.ToolStripSplitButton()
        Me.NormalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RandomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSBtnDescription = New System.Windows.Forms.ToolStripDropDownButton()
        Me.DescriptionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExplanationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnStart = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRepeatMistakes = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnReset = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLblTimePerItem = New System.Windows.Forms.ToolStripLabel()
        Me.txbTimePerItem = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripLblSeconds = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripBtnSpeech = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDropDownBtnCulture = New System.Windows.Forms.ToolStripDropDownButton()
        Me.EnUSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FrFRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeDEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EsESToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SvSEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PtPTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblTimeRemaining = New System.Windows.Forms.Label()
        Me.lblTimeRemainText = New System.Windows.Forms.Label()
        Me.CkbEnterOnCorSP = New System.Windows.Forms.CheckBox()
        Me.CkbEnterOnWrSP = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txbAnswer
        '
        Me.txbAnswer.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbAnswer.Location = New System.Drawing.Point(20, 258)
        Me.txbAnswer.Name = "txbAnswer"
        Me.txbAnswer.Size = New System.Drawing.Size(902, 60)
        Me.txbAnswer.TabIndex = 58
        Me.txbAnswer.Text = ""
        Me.txbAnswer.Visible = False
        '
        'txtBoxExpected
        '
        Me.txtBoxExpected.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxExpected.Location = New System.Drawing.Point(20, 372)
        Me.txtBoxExpected.Multiline = True
        Me.txtBoxExpected.Name = "txtBoxExpected"
        Me.txtBoxExpected.ReadOnly = True
        Me.txtBoxExpected.Size = New System.Drawing.Size(902, 60)
        Me.txtBoxExpected.TabIndex = 49
        Me.txtBoxExpected.Visible = False
        '
        'lblExpectedText
        '
        Me.lblExpectedText.AutoSize = True
        Me.lblExpectedText.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpectedText.Location = New System.Drawing.Point(16, 336)
        Me.lblExpectedText.Name = "lblExpectedText"
        Me.lblExpectedText.Size = New System.Drawing.Size(196, 24)
        Me.lblExpectedText.TabIndex = 48
        Me.lblExpectedText.Text = "The correct answer is:"
        Me.lblExpectedText.Visible = False
        '
        'lblGiveWordTxt
        '
        Me.lblGiveWordTxt.AutoSize = True
        Me.lblGiveWordTxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGiveWordTxt.Location = New System.Drawing.Point(17, 111)
        Me.lblGiveWordTxt.Name = "lblGiveWordTxt"
        Me.lblGiveWordTxt.Size = New System.Drawing.Size(313, 17)
        Me.lblGiveWordTxt.TabIndex = 45
        Me.lblGiveWordTxt.Text = "Give the description for the following explanation"
        Me.lblGiveWordTxt.Visible = False
        '
        'txbGiveWordValue
        '
        Me.txbGiveWordValue.BackColor = System.Drawing.SystemColors.Control
        Me.txbGiveWordValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbGiveWordValue.Location = New System.Drawing.Point(20, 140)
        Me.txbGiveWordValue.Multiline = True
        Me.txbGiveWordValue.Name = "txbGiveWordValue"
        Me.txbGiveWordValue.ReadOnly = True
        Me.txbGiveWordValue.Size = New System.Drawing.Size(902, 90)
        Me.txbGiveWordValue.TabIndex = 68
        Me.txbGiveWordValue.Text = "Explanation"
        '
        'lblWrongAnswValue
        '
        Me.lblWrongAnswValue.AutoSize = True
        Me.lblWrongAnswValue.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWrongAnswValue.Location = New System.Drawing.Point(551, 30)
        Me.lblWrongAnswValue.Name = "lblWrongAnswValue"
        Me.lblWrongAnswValue.Size = New System.Drawing.Size(43, 15)
        Me.lblWrongAnswValue.TabIndex = 39
        Me.lblWrongAnswValue.Text = "Wrong"
        Me.lblWrongAnswValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCorrectAnswValue
        '
        Me.lblCorrectAnswValue.AutoSize = True
        Me.lblCorrectAnswValue.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCorrectAnswValue.Location = New System.Drawing.Point(455, 30)
        Me.lblCorrectAnswValue.Name = "lblCorrectAnswValue"
        Me.lblCorrectAnswValue.Size = New System.Drawing.Size(46, 15)
        Me.lblCorrectAnswValue.TabIndex = 37
        Me.lblCorrectAnswValue.Text = "Correct"
        Me.lblCorrectAnswValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAttempts
        '
        Me.lblAttempts.AutoSize = True
        Me.lblAttempts.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAttempts.Location = New System.Drawing.Point(338, 30)
        Me.lblAttempts.Name = "lblAttempts"
        Me.lblAttempts.Size = New System.Drawing.Size(56, 15)
        Me.lblAttempts.TabIndex = 62
        Me.lblAttempts.Text = "Attempts"
        Me.lblAttempts.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblItemsSelected
        '
        Me.lblItemsSelected.AutoSize = True
        Me.lblItemsSelected.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemsSelected.Location = New System.Drawing.Point(4, 30)
        Me.lblItemsSelected.Name = "lblItemsSelected"
        Me.lblItemsSelected.Size = New System.Drawing.Size(91, 15)
        Me.lblItemsSelected.TabIndex = 59
        Me.lblItemsSelected.Text = "0 items selected"
        Me.lblItemsSelected.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripBtnSoundOn
        '
        Me.ToolStripBtnSoundOn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripBtnSoundOn.Image = My.Resources.Resources.soundb_wOn
        Me.ToolStripBtnSoundOn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripBtnSoundOn.Name = "ToolStripBtnSoundOn"
        Me.ToolStripBtnSoundOn.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripBtnSoundOn.Text = "ToolStripButton1"
        '
        'ToolStripBtnSoundOff
        '
        Me.ToolStripBtnSoundOff.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripBtnSoundOff.Image = My.Resources.Resources.soundb_wOff
        Me.ToolStripBtnSoundOff.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripBtnSoundOff.Name = "ToolStripBtnSoundOff"
        Me.ToolStripBtnSoundOff.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripBtnSoundOff.Text = "ToolStripButton2"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripBtnShowCorrection
        '
        Me.ToolStripBtnShowCorrection.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripBtnShowCorrection.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolStripBtnShowCorrection.Image = CType(resources.GetObject("ToolStripBtnShowCorrection.Image"), System.Drawing.Image)
        Me.ToolStripBtnShowCorrection.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripBtnShowCorrection.Name = "ToolStripBtnShowCorrection"
        Me.ToolStripBtnShowCorrection.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripBtnShowCorrection.Text = "Show correction"
        '
        'ToolStripBtnPreView
        '
        Me.ToolStripBtnPreView.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripBtnPreView.Image = CType(resources.GetObject("ToolStripBtnPreView.Image"), System.Drawing.Image)
        Me.ToolStripBtnPreView.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripBtnPreView.Name = "ToolStripBtnPreView"
        Me.ToolStripBtnPreView.Size = New System.Drawing.Size(55, 22)
        Me.ToolStripBtnPreView.Text = "Pre view"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSBtnNormal
        '
        Me.ToolStripSBtnNormal.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSBtnNormal.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NormalToolStripMenuItem, Me.RandomToolStripMenuItem})
        Me.ToolStripSBtnNormal.Image = CType(resources.GetObject("ToolStripSBtnNormal.Image"), System.Drawing.Image)
        Me.ToolStripSBtnNormal.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSBtnNormal.Name = "ToolStripSBtnNormal"
        Me.ToolStripSBtnNormal.Size = New System.Drawing.Size(63, 22)
        Me.ToolStripSBtnNormal.Text = "Normal"
        '
        'NormalToolStripMenuItem
        '
        Me.NormalToolStripMenuItem.Name = "NormalToolStripMenuItem"
        Me.NormalToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.NormalToolStripMenuItem.Text = "Normal"
        '
        'RandomToolStripMenuItem
        '
        Me.RandomToolStripMenuItem.Name = "RandomToolStripMenuItem"
        Me.RandomToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.RandomToolStripMenuItem.Text = "Random"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSBtnDescription
        '
        Me.ToolStripSBtnDescription.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSBtnDescription.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DescriptionToolStripMenuItem, Me.ExplanationToolStripMenuItem})
        Me.ToolStripSBtnDescription.Image = CType(resources.GetObject("ToolStripSBtnDescription.Image"), System.Drawing.Image)
        Me.ToolStripSBtnDescription.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSBtnDescription.Name = "ToolStripSBtnDescription"
        Me.ToolStripSBtnDescription.Size = New System.Drawing.Size(80, 22)
        Me.ToolStripSBtnDescription.Text = "Description"
        '
        'DescriptionToolStripMenuItem
        '
        Me.DescriptionToolStripMenuItem.Name = "DescriptionToolStripMenuItem"
        Me.DescriptionToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.DescriptionToolStripMenuItem.Text = "Description"
        '
        'ExplanationToolStripMenuItem
        '
        Me.ExplanationToolStripMenuItem.Name = "ExplanationToolStripMenuItem"
        Me.ExplanationToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.ExplanationToolStripMenuItem.Text = "Explanation"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'btnStart
        '
        Me.btnStart.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnStart.Image = CType(resources.GetObject("btnStart.Image"), System.Drawing.Image)
        Me.btnStart.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(80, 22)
        Me.btnStart.Text = "Start exercise"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'btnRepeatMistakes
        '
        Me.btnRepeatMistakes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnRepeatMistakes.Image = CType(resources.GetObject("btnRepeatMistakes.Image"), System.Drawing.Image)
        Me.btnRepeatMistakes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRepeatMistakes.Name = "btnRepeatMistakes"
        Me.btnRepeatMistakes.Size = New System.Drawing.Size(91, 22)
        Me.btnRepeatMistakes.Text = "Rerun mistakes"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'btnReset
        '
        Me.btnReset.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnReset.Image = CType(resources.GetObject("btnReset.Image"), System.Drawing.Image)
        Me.btnReset.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(39, 22)
        Me.btnReset.Text = "Reset"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripBtnSoundOn, Me.ToolStripBtnSoundOff, Me.ToolStripSeparator2, Me.ToolStripSeparator10, Me.ToolStripBtnShowCorrection, Me.ToolStripBtnPreView, Me.ToolStripSeparator1, Me.ToolStripSBtnNormal, Me.ToolStripSeparator3, Me.ToolStripSBtnDescription, Me.ToolStripSeparator4, Me.ToolStripSeparator5, Me.btnStart, Me.ToolStripSeparator6, Me.btnRepeatMistakes, Me.ToolStripSeparator7, Me.btnReset, Me.ToolStripSeparator8, Me.ToolStripSeparator9, Me.ToolStripLblTimePerItem, Me.txbTimePerItem, Me.ToolStripLblSeconds, Me.ToolStripSeparator11, Me.ToolStripSeparator12, Me.ToolStripBtnSpeech, Me.ToolStripDropDownBtnCulture})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(934, 25)
        Me.ToolStrip1.TabIndex = 67
        Me.ToolStrip1.Text = "0"
        '
        'ToolStripLblTimePerItem
        '
        Me.ToolStripLblTimePerItem.Name = "ToolStripLblTimePerItem"
        Me.ToolStripLblTimePerItem.Size = New System.Drawing.Size(80, 22)
        Me.ToolStripLblTimePerItem.Text = "Time per item"
        '
        'txbTimePerItem
        '
        Me.txbTimePerItem.Name = "txbTimePerItem"
        Me.txbTimePerItem.Size = New System.Drawing.Size(40, 25)
        '
        'ToolStripLblSeconds
        '
        Me.ToolStripLblSeconds.Name = "ToolStripLblSeconds"
        Me.ToolStripLblSeconds.Size = New System.Drawing.Size(51, 22)
        Me.ToolStripLblSeconds.Text = "Seconds"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripBtnSpeech
        '
        Me.ToolStripBtnSpeech.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripBtnSpeech.Image = My.Resources.Resources.microphone_icon_icon
        Me.ToolStripBtnSpeech.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripBtnSpeech.Name = "ToolStripBtnSpeech"
        Me.ToolStripBtnSpeech.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripBtnSpeech.Text = "ToolStripButton1"
        '
        'ToolStripDropDownBtnCulture
        '
        Me.ToolStripDropDownBtnCulture.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownBtnCulture.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnUSToolStripMenuItem, Me.FrFRToolStripMenuItem, Me.DeDEToolStripMenuItem, Me.EsESToolStripMenuItem, Me.SvSEToolStripMenuItem, Me.PtPTToolStripMenuItem})
        Me.ToolStripDropDownBtnCulture.Image = CType(resources.GetObject("ToolStripDropDownBtnCulture.Image"), System.Drawing.Image)
        Me.ToolStripDropDownBtnCulture.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownBtnCulture.Name = "ToolStripDropDownBtnCulture"
        Me.ToolStripDropDownBtnCulture.Size = New System.Drawing.Size(52, 22)
        Me.ToolStripDropDownBtnCulture.Text = "en-US"
        '
        'EnUSToolStripMenuItem
        '
        Me.EnUSToolStripMenuItem.Name = "EnUSToolStripMenuItem"
        Me.EnUSToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.EnUSToolStripMenuItem.Text = "en-US"
        '
        'FrFRToolStripMenuItem
        '
        Me.FrFRToolStripMenuItem.Name = "FrFRToolStripMenuItem"
        Me.FrFRToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.FrFRToolStripMenuItem.Text = "fr-FR"
        '
        'DeDEToolStripMenuItem
        '
        Me.DeDEToolStripMenuItem.Name = "DeDEToolStripMenuItem"
        Me.DeDEToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.DeDEToolStripMenuItem.Text = "de-DE"
        '
        'EsESToolStripMenuItem
        '
        Me.EsESToolStripMenuItem.Name = "EsESToolStripMenuItem"
        Me.EsESToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.EsESToolStripMenuItem.Text = "es-ES"
        '
        'SvSEToolStripMenuItem
        '
        Me.SvSEToolStripMenuItem.Name = "SvSEToolStripMenuItem"
        Me.SvSEToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.SvSEToolStripMenuItem.Text = "sv-SE"
        '
        'PtPTToolStripMenuItem
        '
        Me.PtPTToolStripMenuItem.Name = "PtPTToolStripMenuItem"
        Me.PtPTToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.PtPTToolStripMenuItem.Text = "it-IT"
        '
        'lblTimeRemaining
        '
        Me.lblTimeRemaining.AutoSize = True
        Me.lblTimeRemaining.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeRemaining.Location = New System.Drawing.Point(619, 25)
        Me.lblTimeRemaining.Name = "lblTimeRemaining"
        Me.lblTimeRemaining.Size = New System.Drawing.Size(86, 13)
        Me.lblTimeRemaining.TabIndex = 69
        Me.lblTimeRemaining.Text = "Time remaining"
        '
        'lblTimeRemainText
        '
        Me.lblTimeRemainText.AutoSize = True
        Me.lblTimeRemainText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeRemainText.Location = New System.Drawing.Point(704, 26)
        Me.lblTimeRemainText.Name = "lblTimeRemainText"
        Me.lblTimeRemainText.Size = New System.Drawing.Size(13, 13)
        Me.lblTimeRemainText.TabIndex = 65
        Me.lblTimeRemainText.Text = "0"
        '
        'CkbEnterOnCorSP
        '
        Me.CkbEnterOnCorSP.AutoSize = True
        Me.CkbEnterOnCorSP.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CkbEnterOnCorSP.Location = New System.Drawing.Point(811, 30)
        Me.CkbEnterOnCorSP.Name = "CkbEnterOnCorSP"
        Me.CkbEnterOnCorSP.Size = New System.Drawing.Size(147, 17)
        Me.CkbEnterOnCorSP.TabIndex = 70
        Me.CkbEnterOnCorSP.Text = "Enter on correct speech"
        Me.CkbEnterOnCorSP.UseVisualStyleBackColor = True
        Me.CkbEnterOnCorSP.Visible = False
        '
        'CkbEnterOnWrSP
        '
        Me.CkbEnterOnWrSP.AutoSize = True
        Me.CkbEnterOnWrSP.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CkbEnterOnWrSP.Location = New System.Drawing.Point(811, 53)
        Me.CkbEnterOnWrSP.Name = "CkbEnterOnWrSP"
        Me.CkbEnterOnWrSP.Size = New System.Drawing.Size(146, 17)
        Me.CkbEnterOnWrSP.TabIndex = 70
        Me.CkbEnterOnWrSP.Text = "Enter on wrong speech"
        Me.CkbEnterOnWrSP.UseVisualStyleBackColor = True
        Me.CkbEnterOnWrSP.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(811, 77)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(111, 23)
        Me.Button1.TabIndex = 71
        Me.Button1.Text = "Play correct Answer"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'frmExerciseST
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.itementryfrmbkgnd
        Me.ClientSize = New System.Drawing.Size(934, 502)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.CkbEnterOnWrSP)
        Me.Controls.Add(Me.CkbEnterOnCorSP)
        Me.Controls.Add(Me.lblTimeRemainText)
        Me.Controls.Add(Me.lblTimeRemaining)
        Me.Controls.Add(Me.lblAttempts)
        Me.Controls.Add(Me.lblWrongAnswValue)
        Me.Controls.Add(Me.lblCorrectAnswValue)
        Me.Controls.Add(Me.txbGiveWordValue)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.lblItemsSelected)
        Me.Controls.Add(Me.txbAnswer)
        Me.Controls.Add(Me.txtBoxExpected)
        Me.Controls.Add(Me.lblExpectedText)
        Me.Controls.Add(Me.lblGiveWordTxt)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmExerciseST"
        Me.Text = "PSTUDY - Straight Exercise"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txbAnswer As System.Windows.Forms.RichTextBox
    Friend WithEvents txtBoxExpected As System.Windows.Forms.TextBox
    Friend WithEvents lblExpectedText As System.Windows.Forms.Label
    Friend WithEvents lblGiveWordTxt As System.Windows.Forms.Label
    Friend WithEvents txbGiveWordValue As System.Windows.Forms.TextBox
    Friend WithEvents lblWrongAnswValue As System.Windows.Forms.Label
    Friend WithEvents lblCorrectAnswValue As System.Windows.Forms.Label
    Friend WithEvents lblAttempts As System.Windows.Forms.Label
    Friend WithEvents lblItemsSelected As System.Windows.Forms.Label
    Friend WithEvents ToolStripBtnSoundOn As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripBtnSoundOff As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripBtnShowCorrection As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripBtnPreView As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSBtnNormal As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents NormalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RandomToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSBtnDescription As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents DescriptionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExplanationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnStart As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRepeatMistakes As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnReset As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLblTimePerItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txbTimePerItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLblSeconds As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lblTimeRemaining As System.Windows.Forms.Label
    Friend WithEvents lblTimeRemainText As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripBtnSpeech As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDownBtnCulture As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents EnUSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrFRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeDEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EsESToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SvSEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PtPTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CkbEnterOnCorSP As System.Windows.Forms.CheckBox
    Friend WithEvents CkbEnterOnWrSP As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
