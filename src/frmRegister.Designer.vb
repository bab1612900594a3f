<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegister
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRegister))
        Me.lblEmailAddress = New System.Windows.Forms.Label()
        Me.txbEmailAddress = New System.Windows.Forms.TextBox()
        Me.lblMyCountry = New System.Windows.Forms.Label()
        Me.txbMyCountry = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnRegister = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblEmailAddress
        '
        Me.lblEmailAddress.AutoSize = True
        Me.lblEmailAddress.Location = New System.Drawing.Point(12, 15)
        Me.lblEmailAddress.Size = New System.Drawing.Size(76, 13)
        Me.lblEmailAddress.Text = "Email address:"
        Me.lblEmailAddress.Name = "lblEmailAddress"
        Me.lblEmailAddress.TabIndex = 0
        '
        'txbEmailAddress
        '
        Me.txbEmailAddress.Location = New System.Drawing.Point(111, 12)
        Me.txbEmailAddress.Size = New System.Drawing.Size(289, 20)
        Me.txbEmailAddress.Name = "txbEmailAddress"
        Me.txbEmailAddress.TabIndex = 1
        '
        'lblMyCountry
        '
        Me.lblMyCountry.AutoSize = True
        Me.lblMyCountry.Location = New System.Drawing.Point(12, 41)
        Me.lblMyCountry.Size = New System.Drawing.Size(46, 13)
        Me.lblMyCountry.Text = "Country:"
        Me.lblMyCountry.Name = "lblMyCountry"
        Me.lblMyCountry.TabIndex = 2
        '
        'txbMyCountry
        '
        Me.txbMyCountry.Location = New System.Drawing.Point(111, 38)
        Me.txbMyCountry.Size = New System.Drawing.Size(289, 20)
        Me.txbMyCountry.Name = "txbMyCountry"
        Me.txbMyCountry.TabIndex = 3
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(244, 70)
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 4
        '
        'btnRegister
        '
        Me.btnRegister.Location = New System.Drawing.Point(325, 70)
        Me.btnRegister.Size = New System.Drawing.Size(75, 23)
        Me.btnRegister.Text = "Register"
        Me.btnRegister.UseVisualStyleBackColor = True
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.TabIndex = 5
        '
        'frmRegister
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 105)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txbMyCountry)
        Me.Controls.Add(Me.lblMyCountry)
        Me.Controls.Add(Me.txbEmailAddress)
        Me.Controls.Add(Me.lblEmailAddress)
        Me.BackgroundImage = My.Resources.Resources.itementryfrmbkgnd
        Me.AcceptButton = Me.btnRegister
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmRegister"
        Me.Text = "PSTUDY - Registration"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblEmailAddress As System.Windows.Forms.Label
    Friend WithEvents txbEmailAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblMyCountry As System.Windows.Forms.Label
    Friend WithEvents txbMyCountry As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnRegister As System.Windows.Forms.Button
End Class
