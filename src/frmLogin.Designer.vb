<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogin))
        Me.lblUserName = New System.Windows.Forms.Label()
        Me.txbUserName = New System.Windows.Forms.TextBox()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txbPassword = New System.Windows.Forms.TextBox()
        Me.ckbUserName = New System.Windows.Forms.CheckBox()
        Me.ckbPassword = New System.Windows.Forms.CheckBox()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.btnLogin = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblUserName
        '
        Me.lblUserName.AutoSize = True
        Me.lblUserName.Location = New System.Drawing.Point(12, 15)
        Me.lblUserName.Size = New System.Drawing.Size(63, 13)
        Me.lblUserName.Text = "User name:"
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.TabIndex = 0
        '
        'txbUserName
        '
        Me.txbUserName.Location = New System.Drawing.Point(111, 12)
        Me.txbUserName.Size = New System.Drawing.Size(289, 20)
        Me.txbUserName.Name = "txbUserName"
        Me.txbUserName.TabIndex = 1
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(12, 41)
        Me.lblPassword.Size = New System.Drawing.Size(56, 13)
        Me.lblPassword.Text = "Password:"
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.TabIndex = 2
        '
        'txbPassword
        '
        Me.txbPassword.Location = New System.Drawing.Point(111, 38)
        Me.txbPassword.Size = New System.Drawing.Size(289, 20)
        Me.txbPassword.UseSystemPasswordChar = True
        Me.txbPassword.Name = "txbPassword"
        Me.txbPassword.TabIndex = 3
        '
        'ckbUserName
        '
        Me.ckbUserName.AutoSize = True
        Me.ckbUserName.Location = New System.Drawing.Point(111, 64)
        Me.ckbUserName.Size = New System.Drawing.Size(128, 17)
        Me.ckbUserName.Text = "Remember user name"
        Me.ckbUserName.Name = "ckbUserName"
        Me.ckbUserName.TabIndex = 4
        '
        'ckbPassword
        '
        Me.ckbPassword.AutoSize = True
        Me.ckbPassword.Location = New System.Drawing.Point(111, 87)
        Me.ckbPassword.Size = New System.Drawing.Size(122, 17)
        Me.ckbPassword.Text = "Remember password"
        Me.ckbPassword.Name = "ckbPassword"
        Me.ckbPassword.TabIndex = 5
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(244, 114)
        Me.btnBack.Size = New System.Drawing.Size(75, 23)
        Me.btnBack.Text = "Back"
        Me.btnBack.UseVisualStyleBackColor = True
        Me.btnBack.Name = "btnBack"
        Me.btnBack.TabIndex = 6
        '
        'btnLogin
        '
        Me.btnLogin.Location = New System.Drawing.Point(325, 114)
        Me.btnLogin.Size = New System.Drawing.Size(75, 23)
        Me.btnLogin.Text = "Login"
        Me.btnLogin.UseVisualStyleBackColor = True
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.TabIndex = 7
        '
        'frmLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 150)
        Me.Controls.Add(Me.btnLogin)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.ckbPassword)
        Me.Controls.Add(Me.ckbUserName)
        Me.Controls.Add(Me.txbPassword)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.txbUserName)
        Me.Controls.Add(Me.lblUserName)
        Me.BackgroundImage = My.Resources.Resources.itementryfrmbkgnd
        Me.AcceptButton = Me.btnLogin
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmLogin"
        Me.Text = "PSTUDY - Login"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents txbUserName As System.Windows.Forms.TextBox
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txbPassword As System.Windows.Forms.TextBox
    Friend WithEvents ckbUserName As System.Windows.Forms.CheckBox
    Friend WithEvents ckbPassword As System.Windows.Forms.CheckBox
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnLogin As System.Windows.Forms.Button
End Class
