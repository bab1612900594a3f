<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTrial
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTrial))
        Me.lblTrial2 = New System.Windows.Forms.Label()
        Me.btnTrial = New System.Windows.Forms.Button()
        Me.lblTrial = New System.Windows.Forms.Label()
        Me.lblObtainLicence3 = New System.Windows.Forms.Label()
        Me.lblObtainLicence1 = New System.Windows.Forms.Label()
        Me.btnConfirmPayment = New System.Windows.Forms.Button()
        Me.btnObtainLicence = New System.Windows.Forms.Button()
        Me.btnLogin = New System.Windows.Forms.Button()
        Me.txbDataReceived = New System.Windows.Forms.TextBox()
        Me.btnRegistration = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTrial2
        '
        Me.lblTrial2.AutoSize = True
        Me.lblTrial2.Location = New System.Drawing.Point(12, 37)
        Me.lblTrial2.Name = "lblTrial2"
        Me.lblTrial2.Size = New System.Drawing.Size(301, 13)
        Me.lblTrial2.TabIndex = 14
        Me.lblTrial2.Text = "This will give you the possibility to purchase a PStudy Licence."
        '
        'btnTrial
        '
        Me.btnTrial.Location = New System.Drawing.Point(15, 57)
        Me.btnTrial.Name = "btnTrial"
        Me.btnTrial.Size = New System.Drawing.Size(191, 29)
        Me.btnTrial.TabIndex = 13
        Me.btnTrial.Text = "Start Trial Session"
        Me.btnTrial.UseVisualStyleBackColor = True
        '
        'lblTrial
        '
        Me.lblTrial.AutoSize = True
        Me.lblTrial.Location = New System.Drawing.Point(12, 20)
        Me.lblTrial.Name = "lblTrial"
        Me.lblTrial.Size = New System.Drawing.Size(323, 13)
        Me.lblTrial.TabIndex = 12
        Me.lblTrial.Text = "Click the 'Registration' button below if you do not have a password."
        '
        'lblObtainLicence3
        '
        Me.lblObtainLicence3.AutoSize = True
        Me.lblObtainLicence3.Location = New System.Drawing.Point(14, 117)
        Me.lblObtainLicence3.Name = "lblObtainLicence3"
        Me.lblObtainLicence3.Size = New System.Drawing.Size(217, 13)
        Me.lblObtainLicence3.TabIndex = 19
        Me.lblObtainLicence3.Text = "click on the 'Request Licence' button below."
        '
        'lblObtainLicence1
        '
        Me.lblObtainLicence1.AutoSize = True
        Me.lblObtainLicence1.Location = New System.Drawing.Point(15, 98)
        Me.lblObtainLicence1.Name = "lblObtainLicence1"
        Me.lblObtainLicence1.Size = New System.Drawing.Size(400, 13)
        Me.lblObtainLicence1.TabIndex = 15
        Me.lblObtainLicence1.Text = "If you did already register and whish to purchase a PStudy license for this compu" & _
    "ter,"
        '
        'btnConfirmPayment
        '
        Me.btnConfirmPayment.Location = New System.Drawing.Point(15, 171)
        Me.btnConfirmPayment.Name = "btnConfirmPayment"
        Me.btnConfirmPayment.Size = New System.Drawing.Size(191, 29)
        Me.btnConfirmPayment.TabIndex = 18
        Me.btnConfirmPayment.Text = "Confirm Payment Done"
        Me.btnConfirmPayment.UseVisualStyleBackColor = True
        Me.btnConfirmPayment.Visible = False
        '
        'btnObtainLicence
        '
        Me.btnObtainLicence.Location = New System.Drawing.Point(15, 137)
        Me.btnObtainLicence.Name = "btnObtainLicence"
        Me.btnObtainLicence.Size = New System.Drawing.Size(191, 29)
        Me.btnObtainLicence.TabIndex = 16
        Me.btnObtainLicence.Text = "Request Licence"
        Me.btnObtainLicence.UseVisualStyleBackColor = True
        '
        'btnLogin
        '
        Me.btnLogin.Location = New System.Drawing.Point(15, 207)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(191, 29)
        Me.btnLogin.TabIndex = 20
        Me.btnLogin.Text = "Login"
        Me.btnLogin.UseVisualStyleBackColor = True
        Me.btnLogin.Visible = False
        '
        'txbDataReceived
        '
        Me.txbDataReceived.Location = New System.Drawing.Point(15, 243)
        Me.txbDataReceived.Multiline = True
        Me.txbDataReceived.Name = "txbDataReceived"
        Me.txbDataReceived.Size = New System.Drawing.Size(191, 139)
        Me.txbDataReceived.TabIndex = 21
        '
        'btnRegistration
        '
        Me.btnRegistration.Location = New System.Drawing.Point(15, 57)
        Me.btnRegistration.Name = "btnRegistration"
        Me.btnRegistration.Size = New System.Drawing.Size(389, 29)
        Me.btnRegistration.TabIndex = 22
        Me.btnRegistration.Text = "Registration"
        Me.btnRegistration.UseVisualStyleBackColor = True
        '
        'frmTrial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.itementryfrmbkgnd
        Me.ClientSize = New System.Drawing.Size(413, 241)
        Me.Controls.Add(Me.btnRegistration)
        Me.Controls.Add(Me.txbDataReceived)
        Me.Controls.Add(Me.btnLogin)
        Me.Controls.Add(Me.lblObtainLicence3)
        Me.Controls.Add(Me.lblObtainLicence1)
        Me.Controls.Add(Me.btnConfirmPayment)
        Me.Controls.Add(Me.btnObtainLicence)
        Me.Controls.Add(Me.lblTrial2)
        Me.Controls.Add(Me.btnTrial)
        Me.Controls.Add(Me.lblTrial)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTrial"
        Me.Text = "PSTUDY - Trial"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTrial2 As System.Windows.Forms.Label
    Friend WithEvents btnTrial As System.Windows.Forms.Button
    Friend WithEvents lblTrial As System.Windows.Forms.Label
    Friend WithEvents lblObtainLicence3 As System.Windows.Forms.Label
    Friend WithEvents lblObtainLicence1 As System.Windows.Forms.Label
    Friend WithEvents btnConfirmPayment As System.Windows.Forms.Button
    Friend WithEvents btnObtainLicence As System.Windows.Forms.Button
    Friend WithEvents btnLogin As System.Windows.Forms.Button
    Friend WithEvents txbDataReceived As System.Windows.Forms.TextBox
    Friend WithEvents btnRegistration As System.Windows.Forms.Button
End Class
