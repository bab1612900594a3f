<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
    Inherits System.Windows.Forms.Form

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

    'Der Windows Form-Designer ben√∂tigt diese Deklaration.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist f√ºr den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer m√∂glich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht m√∂glich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txbEmailAddress = New System.Windows.Forms.TextBox()
        Me.txbMyCountry = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txbMyPassWord = New System.Windows.Forms.TextBox()
        Me.txbExamSaveFilePath = New System.Windows.Forms.TextBox()
        Me.lblExamSaveFilePath = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(325, 136)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(244, 136)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "my Email Address:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(43, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "my Country:"
        '
        'txbEmailAddress
        '
        Me.txbEmailAddress.Location = New System.Drawing.Point(111, 6)
        Me.txbEmailAddress.Name = "txbEmailAddress"
        Me.txbEmailAddress.Size = New System.Drawing.Size(289, 20)
        Me.txbEmailAddress.TabIndex = 4
        '
        'txbMyCountry
        '
        Me.txbMyCountry.Location = New System.Drawing.Point(111, 36)
        Me.txbMyCountry.Name = "txbMyCountry"
        Me.txbMyCountry.Size = New System.Drawing.Size(289, 20)
        Me.txbMyCountry.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(30, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "my PassWord:"
        '
        'txbMyPassWord
        '
        Me.txbMyPassWord.Location = New System.Drawing.Point(111, 66)
        Me.txbMyPassWord.Name = "txbMyPassWord"
        Me.txbMyPassWord.Size = New System.Drawing.Size(289, 20)
        Me.txbMyPassWord.TabIndex = 7
        '
        'txbExamSaveFilePath
        '
        Me.txbExamSaveFilePath.Location = New System.Drawing.Point(111, 97)
        Me.txbExamSaveFilePath.Name = "txbExamSaveFilePath"
        Me.txbExamSaveFilePath.Size = New System.Drawing.Size(289, 20)
        Me.txbExamSaveFilePath.TabIndex = 8
        '
        'lblExamSaveFilePath
        '
        Me.lblExamSaveFilePath.AutoSize = True
        Me.lblExamSaveFilePath.Location = New System.Drawing.Point(6, 100)
        Me.lblExamSaveFilePath.Name = "lblExamSaveFilePath"
        Me.lblExamSaveFilePath.Size = New System.Drawing.Size(99, 13)
        Me.lblExamSaveFilePath.TabIndex = 9
        Me.lblExamSaveFilePath.Text = "ExamSaveFilePath:"
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.itementryfrmbkgnd
        Me.ClientSize = New System.Drawing.Size(420, 176)
        Me.Controls.Add(Me.lblExamSaveFilePath)
        Me.Controls.Add(Me.txbExamSaveFilePath)
        Me.Controls.Add(Me.txbMyPassWord)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txbMyCountry)
        Me.Controls.Add(Me.txbEmailAddress)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSettings"
        Me.Text = "PSTUDY - Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txbEmailAddress As System.Windows.Forms.TextBox
    Friend WithEvents txbMyCountry As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txbMyPassWord As System.Windows.Forms.TextBox
    Friend WithEvents txbExamSaveFilePath As System.Windows.Forms.TextBox
    Friend WithEvents lblExamSaveFilePath As System.Windows.Forms.Label
End Class
