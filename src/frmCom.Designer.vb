<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCom
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCom))
        Me.listFTPFiles = New System.Windows.Forms.ListBox()
        Me.lblDirectory = New System.Windows.Forms.Label()
        Me.btnUploadCurrentFile = New System.Windows.Forms.Button()
        Me.btnHomeDirectory = New System.Windows.Forms.Button()
        Me.btnDownLoad = New System.Windows.Forms.Button()
        Me.btnOpenFolder = New System.Windows.Forms.Button()
        Me.btnDownAndOpen = New System.Windows.Forms.Button()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.lblFavouriteDirectory = New System.Windows.Forms.Label()
        Me.btnFavourite = New System.Windows.Forms.Button()
        Me.btnSetFavourite = New System.Windows.Forms.Button()
        Me.lblMyFavouriteDirectory = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'listFTPFiles
        '
        Me.listFTPFiles.FormattingEnabled = True
        Me.listFTPFiles.Location = New System.Drawing.Point(12, 41)
        Me.listFTPFiles.Name = "listFTPFiles"
        Me.listFTPFiles.Size = New System.Drawing.Size(413, 589)
        Me.listFTPFiles.TabIndex = 0
        '
        'lblDirectory
        '
        Me.lblDirectory.AutoSize = True
        Me.lblDirectory.Location = New System.Drawing.Point(75, 16)
        Me.lblDirectory.Name = "lblDirectory"
        Me.lblDirectory.Size = New System.Drawing.Size(78, 13)
        Me.lblDirectory.TabIndex = 1
        Me.lblDirectory.Text = "Not connected"
        '
        'btnUploadCurrentFile
        '
        Me.btnUploadCurrentFile.Location = New System.Drawing.Point(434, 339)
        Me.btnUploadCurrentFile.Name = "btnUploadCurrentFile"
        Me.btnUploadCurrentFile.Size = New System.Drawing.Size(191, 29)
        Me.btnUploadCurrentFile.TabIndex = 2
        Me.btnUploadCurrentFile.Text = "Upload current File"
        Me.btnUploadCurrentFile.UseVisualStyleBackColor = True
        '
        'btnHomeDirectory
        '
        Me.btnHomeDirectory.Location = New System.Drawing.Point(435, 42)
        Me.btnHomeDirectory.Name = "btnHomeDirectory"
        Me.btnHomeDirectory.Size = New System.Drawing.Size(190, 29)
        Me.btnHomeDirectory.TabIndex = 5
        Me.btnHomeDirectory.Text = "Home Directory"
        Me.btnHomeDirectory.UseVisualStyleBackColor = True
        '
        'btnDownLoad
        '
        Me.btnDownLoad.Location = New System.Drawing.Point(434, 258)
        Me.btnDownLoad.Name = "btnDownLoad"
        Me.btnDownLoad.Size = New System.Drawing.Size(191, 29)
        Me.btnDownLoad.TabIndex = 6
        Me.btnDownLoad.Text = "Download selected File"
        Me.btnDownLoad.UseVisualStyleBackColor = True
        '
        'btnOpenFolder
        '
        Me.btnOpenFolder.Location = New System.Drawing.Point(434, 77)
        Me.btnOpenFolder.Name = "btnOpenFolder"
        Me.btnOpenFolder.Size = New System.Drawing.Size(191, 29)
        Me.btnOpenFolder.TabIndex = 7
        Me.btnOpenFolder.Text = "Open Folder"
        Me.btnOpenFolder.UseVisualStyleBackColor = True
        '
        'btnDownAndOpen
        '
        Me.btnDownAndOpen.Location = New System.Drawing.Point(434, 291)
        Me.btnDownAndOpen.Name = "btnDownAndOpen"
        Me.btnDownAndOpen.Size = New System.Drawing.Size(191, 29)
        Me.btnDownAndOpen.TabIndex = 9
        Me.btnDownAndOpen.Text = "Download and Open Selected File"
        Me.btnDownAndOpen.UseVisualStyleBackColor = True
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(13, 10)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnBack.Size = New System.Drawing.Size(55, 29)
        Me.btnBack.TabIndex = 10
        Me.btnBack.Text = "Back"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'lblFavouriteDirectory
        '
        Me.lblFavouriteDirectory.AutoSize = True
        Me.lblFavouriteDirectory.Location = New System.Drawing.Point(435, 164)
        Me.lblFavouriteDirectory.Name = "lblFavouriteDirectory"
        Me.lblFavouriteDirectory.Size = New System.Drawing.Size(113, 13)
        Me.lblFavouriteDirectory.TabIndex = 4
        Me.lblFavouriteDirectory.Text = "My favourite Directory:"
        '
        'btnFavourite
        '
        Me.btnFavourite.Location = New System.Drawing.Point(631, 132)
        Me.btnFavourite.Name = "btnFavourite"
        Me.btnFavourite.Size = New System.Drawing.Size(191, 29)
        Me.btnFavourite.TabIndex = 11
        Me.btnFavourite.Text = "Go to my Favourite"
        Me.btnFavourite.UseVisualStyleBackColor = True
        '
        'btnSetFavourite
        '
        Me.btnSetFavourite.Location = New System.Drawing.Point(434, 132)
        Me.btnSetFavourite.Name = "btnSetFavourite"
        Me.btnSetFavourite.Size = New System.Drawing.Size(191, 29)
        Me.btnSetFavourite.TabIndex = 12
        Me.btnSetFavourite.Text = "Set Favourite Directory"
        Me.btnSetFavourite.UseVisualStyleBackColor = True
        '
        'lblMyFavouriteDirectory
        '
        Me.lblMyFavouriteDirectory.AutoSize = True
        Me.lblMyFavouriteDirectory.Location = New System.Drawing.Point(438, 181)
        Me.lblMyFavouriteDirectory.Name = "lblMyFavouriteDirectory"
        Me.lblMyFavouriteDirectory.Size = New System.Drawing.Size(0, 13)
        Me.lblMyFavouriteDirectory.TabIndex = 13
        '
        'frmCom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.itementryfrmbkgnd
        Me.ClientSize = New System.Drawing.Size(840, 643)
        Me.Controls.Add(Me.lblMyFavouriteDirectory)
        Me.Controls.Add(Me.btnSetFavourite)
        Me.Controls.Add(Me.btnFavourite)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnDownAndOpen)
        Me.Controls.Add(Me.btnOpenFolder)
        Me.Controls.Add(Me.btnDownLoad)
        Me.Controls.Add(Me.btnHomeDirectory)
        Me.Controls.Add(Me.lblFavouriteDirectory)
        Me.Controls.Add(Me.btnUploadCurrentFile)
        Me.Controls.Add(Me.lblDirectory)
        Me.Controls.Add(Me.listFTPFiles)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCom"
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PSTUDY - community"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents listFTPFiles As System.Windows.Forms.ListBox
    Friend WithEvents lblDirectory As System.Windows.Forms.Label
    Friend WithEvents btnUploadCurrentFile As System.Windows.Forms.Button
    Friend WithEvents btnHomeDirectory As System.Windows.Forms.Button
    Friend WithEvents btnDownLoad As System.Windows.Forms.Button
    Friend WithEvents btnOpenFolder As System.Windows.Forms.Button
    Friend WithEvents btnDownAndOpen As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents lblFavouriteDirectory As System.Windows.Forms.Label
    Friend WithEvents btnFavourite As System.Windows.Forms.Button
    Friend WithEvents btnSetFavourite As System.Windows.Forms.Button
    Friend WithEvents lblMyFavouriteDirectory As System.Windows.Forms.Label
End Class
