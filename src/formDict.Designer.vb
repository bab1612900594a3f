<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formDict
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formDict))
        Me.btnCopyWord = New System.Windows.Forms.Button()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.DictToolStripMenuItem = New System.Windows.Forms.ToolStripDropDownButton()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenTextFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsExamFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButtonExpand = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonShrink = New System.Windows.Forms.ToolStripButton()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Nr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Word = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Groep = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.btnDeletePicture = New System.Windows.Forms.Button()
        Me.btnInsertPicture = New System.Windows.Forms.Button()
        Me.btnDeleteLine = New System.Windows.Forms.Button()
        Me.btnInsLine = New System.Windows.Forms.Button()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCopyWord
        '
        Me.btnCopyWord.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopyWord.Location = New System.Drawing.Point(12, 500)
        Me.btnCopyWord.Name = "btnCopyWord"
        Me.btnCopyWord.Size = New System.Drawing.Size(191, 29)
        Me.btnCopyWord.TabIndex = 31
        Me.btnCopyWord.Text = "Copy Word"
        Me.btnCopyWord.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DictToolStripMenuItem, Me.ToolStripButtonExpand, Me.ToolStripButtonShrink})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1023, 25)
        Me.ToolStrip1.TabIndex = 32
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'DictToolStripMenuItem
        '
        Me.DictToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DictToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.OpenTextFileToolStripMenuItem, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.SaveAsExamFileToolStripMenuItem, Me.CloseToolStripMenuItem})
        Me.DictToolStripMenuItem.Image = CType(resources.GetObject("DictToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DictToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DictToolStripMenuItem.Name = "DictToolStripMenuItem"
        Me.DictToolStripMenuItem.Size = New System.Drawing.Size(74, 22)
        Me.DictToolStripMenuItem.Text = "Dictionary"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'OpenTextFileToolStripMenuItem
        '
        Me.OpenTextFileToolStripMenuItem.Name = "OpenTextFileToolStripMenuItem"
        Me.OpenTextFileToolStripMenuItem.Text = "Open Text File"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save As"
        '
        'SaveAsExamFileToolStripMenuItem
        '
        Me.SaveAsExamFileToolStripMenuItem.Name = "SaveAsExamFileToolStripMenuItem"
        Me.SaveAsExamFileToolStripMenuItem.Text = "Save As Exam File"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'ToolStripButtonExpand
        '
        Me.ToolStripButtonExpand.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonExpand.Image = My.Resources.Resources.expandtable
        Me.ToolStripButtonExpand.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonExpand.Name = "ToolStripButtonExpand"
        Me.ToolStripButtonExpand.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonExpand.Text = "ToolStripButtonExpand"
        '
        'ToolStripButtonShrink
        '
        Me.ToolStripButtonShrink.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonShrink.Image = My.Resources.Resources.shrinktable
        Me.ToolStripButtonShrink.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonShrink.Name = "ToolStripButtonShrink"
        Me.ToolStripButtonShrink.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonShrink.Text = "ToolStripButton2"
        '
        'DataGridView1
        '
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.InactiveBorder
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Nr, Me.Word, Me.Column2, Me.Groep, Me.Column1})
        Me.DataGridView1.Location = New System.Drawing.Point(12, 31)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(999, 460)
        Me.DataGridView1.TabIndex = 0
        '
        'Nr
        '
        Me.Nr.HeaderText = "Nr"
        Me.Nr.Name = "Nr"
        Me.Nr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Nr.Width = 35
        '
        'Word
        '
        Me.Word.HeaderText = "Woord"
        Me.Word.Name = "Word"
        Me.Word.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Word.Width = 250
        '
        'Column2
        '
        Me.Column2.HeaderText = "Vertaling"
        Me.Column2.Name = "Column2"
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = 410
        '
        'Groep
        '
        Me.Groep.HeaderText = "Groep"
        Me.Groep.Name = "Groep"
        Me.Groep.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Groep.Width = 120
        '
        'Column1
        '
        Me.Column1.HeaderText = "Picture"
        Me.Column1.Name = "Column1"
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column1.Width = 130
        '
        'btnDeletePicture
        '
        Me.btnDeletePicture.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeletePicture.Location = New System.Drawing.Point(796, 500)
        Me.btnDeletePicture.Name = "btnDeletePicture"
        Me.btnDeletePicture.Size = New System.Drawing.Size(191, 29)
        Me.btnDeletePicture.TabIndex = 47
        Me.btnDeletePicture.Text = "Delete Picture"
        Me.btnDeletePicture.UseVisualStyleBackColor = True
        '
        'btnInsertPicture
        '
        Me.btnInsertPicture.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInsertPicture.Location = New System.Drawing.Point(599, 499)
        Me.btnInsertPicture.Name = "btnInsertPicture"
        Me.btnInsertPicture.Size = New System.Drawing.Size(191, 29)
        Me.btnInsertPicture.TabIndex = 46
        Me.btnInsertPicture.Text = "Insert Picture"
        Me.btnInsertPicture.UseVisualStyleBackColor = True
        '
        'btnDeleteLine
        '
        Me.btnDeleteLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteLine.Location = New System.Drawing.Point(404, 500)
        Me.btnDeleteLine.Name = "btnDeleteLine"
        Me.btnDeleteLine.Size = New System.Drawing.Size(191, 29)
        Me.btnDeleteLine.TabIndex = 45
        Me.btnDeleteLine.Text = "Delete Line"
        Me.btnDeleteLine.UseVisualStyleBackColor = True
        '
        'btnInsLine
        '
        Me.btnInsLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInsLine.Location = New System.Drawing.Point(207, 500)
        Me.btnInsLine.Name = "btnInsLine"
        Me.btnInsLine.Size = New System.Drawing.Size(191, 29)
        Me.btnInsLine.TabIndex = 44
        Me.btnInsLine.Text = "Insert Line"
        Me.btnInsLine.UseVisualStyleBackColor = True
        '
        'formDict
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1023, 537)
        Me.Controls.Add(Me.btnDeletePicture)
        Me.Controls.Add(Me.btnInsertPicture)
        Me.Controls.Add(Me.btnDeleteLine)
        Me.Controls.Add(Me.btnInsLine)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.btnCopyWord)
        Me.Controls.Add(Me.DataGridView1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "formDict"
        Me.Text = "PSTUDY DICTIONARY"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCopyWord As System.Windows.Forms.Button
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents DictToolStripMenuItem As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenTextFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsExamFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDeletePicture As System.Windows.Forms.Button
    Friend WithEvents btnInsertPicture As System.Windows.Forms.Button
    Friend WithEvents btnDeleteLine As System.Windows.Forms.Button
    Friend WithEvents btnInsLine As System.Windows.Forms.Button
    Friend WithEvents Nr As DataGridViewTextBoxColumn
    Friend WithEvents Word As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Groep As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewImageColumn
    Friend WithEvents ToolStripButtonExpand As ToolStripButton
    Friend WithEvents ToolStripButtonShrink As ToolStripButton
End Class
