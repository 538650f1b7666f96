<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.listboxRadioButton = New System.Windows.Forms.RadioButton
        Me.outputWindowRadioButton = New System.Windows.Forms.RadioButton
        Me.resultsListBox = New System.Windows.Forms.ListBox
        Me.trueForAllListButton = New System.Windows.Forms.Button
        Me.existsListButton = New System.Windows.Forms.Button
        Me.findListButton = New System.Windows.Forms.Button
        Me.findLastListButton = New System.Windows.Forms.Button
        Me.findAllListButton = New System.Windows.Forms.Button
        Me.forEachListButton = New System.Windows.Forms.Button
        Me.removeAllListButton = New System.Windows.Forms.Button
        Me.convertAllListButton = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.largeFilesRadioButton = New System.Windows.Forms.RadioButton
        Me.smallFilesRadioButton = New System.Windows.Forms.RadioButton
        Me.Button1 = New System.Windows.Forms.Button
        Me.completeListBox = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.fullFileCountLabel = New System.Windows.Forms.Label
        Me.filteredFileCountLabel = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.findLastIndexArrayButton = New System.Windows.Forms.Button
        Me.findIndexArrayButton = New System.Windows.Forms.Button
        Me.convertAllArrayButton = New System.Windows.Forms.Button
        Me.forEachArrayButton = New System.Windows.Forms.Button
        Me.findAllArrayButton = New System.Windows.Forms.Button
        Me.findLastArrayButton = New System.Windows.Forms.Button
        Me.findArrayButton = New System.Windows.Forms.Button
        Me.existsArrayButton = New System.Windows.Forms.Button
        Me.trueForAllArrayButton = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'listboxRadioButton
        '
        Me.listboxRadioButton.AutoSize = True
        Me.listboxRadioButton.Checked = True
        Me.listboxRadioButton.Location = New System.Drawing.Point(6, 19)
        Me.listboxRadioButton.Name = "listboxRadioButton"
        Me.listboxRadioButton.Size = New System.Drawing.Size(126, 17)
        Me.listboxRadioButton.TabIndex = 0
        Me.listboxRadioButton.TabStop = True
        Me.listboxRadioButton.Text = "Display in ListBox"
        Me.listboxRadioButton.UseVisualStyleBackColor = True
        '
        'outputWindowRadioButton
        '
        Me.outputWindowRadioButton.AutoSize = True
        Me.outputWindowRadioButton.Location = New System.Drawing.Point(6, 43)
        Me.outputWindowRadioButton.Name = "outputWindowRadioButton"
        Me.outputWindowRadioButton.Size = New System.Drawing.Size(169, 17)
        Me.outputWindowRadioButton.TabIndex = 1
        Me.outputWindowRadioButton.Text = "Display in Output window"
        Me.outputWindowRadioButton.UseVisualStyleBackColor = True
        '
        'resultsListBox
        '
        Me.resultsListBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.resultsListBox.FormattingEnabled = True
        Me.resultsListBox.IntegralHeight = False
        Me.resultsListBox.Location = New System.Drawing.Point(175, 353)
        Me.resultsListBox.Name = "resultsListBox"
        Me.resultsListBox.Size = New System.Drawing.Size(412, 147)
        Me.resultsListBox.TabIndex = 2
        '
        'trueForAllListButton
        '
        Me.trueForAllListButton.Location = New System.Drawing.Point(6, 19)
        Me.trueForAllListButton.Name = "trueForAllListButton"
        Me.trueForAllListButton.Size = New System.Drawing.Size(126, 23)
        Me.trueForAllListButton.TabIndex = 3
        Me.trueForAllListButton.Text = "TrueForAll"
        Me.trueForAllListButton.UseVisualStyleBackColor = True
        '
        'existsListButton
        '
        Me.existsListButton.Location = New System.Drawing.Point(6, 42)
        Me.existsListButton.Name = "existsListButton"
        Me.existsListButton.Size = New System.Drawing.Size(126, 23)
        Me.existsListButton.TabIndex = 6
        Me.existsListButton.Text = "Exists"
        Me.existsListButton.UseVisualStyleBackColor = True
        '
        'findListButton
        '
        Me.findListButton.Location = New System.Drawing.Point(6, 71)
        Me.findListButton.Name = "findListButton"
        Me.findListButton.Size = New System.Drawing.Size(126, 23)
        Me.findListButton.TabIndex = 7
        Me.findListButton.Text = "Find"
        Me.findListButton.UseVisualStyleBackColor = True
        '
        'findLastListButton
        '
        Me.findLastListButton.Location = New System.Drawing.Point(6, 94)
        Me.findLastListButton.Name = "findLastListButton"
        Me.findLastListButton.Size = New System.Drawing.Size(126, 23)
        Me.findLastListButton.TabIndex = 9
        Me.findLastListButton.Text = "FindLast"
        Me.findLastListButton.UseVisualStyleBackColor = True
        '
        'findAllListButton
        '
        Me.findAllListButton.Location = New System.Drawing.Point(6, 117)
        Me.findAllListButton.Name = "findAllListButton"
        Me.findAllListButton.Size = New System.Drawing.Size(126, 23)
        Me.findAllListButton.TabIndex = 11
        Me.findAllListButton.Text = "FindAll"
        Me.findAllListButton.UseVisualStyleBackColor = True
        '
        'forEachListButton
        '
        Me.forEachListButton.Location = New System.Drawing.Point(6, 145)
        Me.forEachListButton.Name = "forEachListButton"
        Me.forEachListButton.Size = New System.Drawing.Size(126, 23)
        Me.forEachListButton.TabIndex = 13
        Me.forEachListButton.Text = "ForEach"
        Me.forEachListButton.UseVisualStyleBackColor = True
        '
        'removeAllListButton
        '
        Me.removeAllListButton.Location = New System.Drawing.Point(6, 168)
        Me.removeAllListButton.Name = "removeAllListButton"
        Me.removeAllListButton.Size = New System.Drawing.Size(126, 23)
        Me.removeAllListButton.TabIndex = 15
        Me.removeAllListButton.Text = "RemoveAll"
        Me.removeAllListButton.UseVisualStyleBackColor = True
        '
        'convertAllListButton
        '
        Me.convertAllListButton.Location = New System.Drawing.Point(6, 197)
        Me.convertAllListButton.Name = "convertAllListButton"
        Me.convertAllListButton.Size = New System.Drawing.Size(126, 23)
        Me.convertAllListButton.TabIndex = 17
        Me.convertAllListButton.Text = "ConvertAll"
        Me.convertAllListButton.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.outputWindowRadioButton)
        Me.GroupBox1.Controls.Add(Me.listboxRadioButton)
        Me.GroupBox1.Location = New System.Drawing.Point(187, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 70)
        Me.GroupBox1.TabIndex = 21
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Display"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.largeFilesRadioButton)
        Me.GroupBox2.Controls.Add(Me.smallFilesRadioButton)
        Me.GroupBox2.Location = New System.Drawing.Point(187, 88)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 71)
        Me.GroupBox2.TabIndex = 22
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Files to Find"
        '
        'largeFilesRadioButton
        '
        Me.largeFilesRadioButton.AutoSize = True
        Me.largeFilesRadioButton.Location = New System.Drawing.Point(7, 45)
        Me.largeFilesRadioButton.Name = "largeFilesRadioButton"
        Me.largeFilesRadioButton.Size = New System.Drawing.Size(143, 17)
        Me.largeFilesRadioButton.TabIndex = 1
        Me.largeFilesRadioButton.Text = "Large files ( > 1 MB)"
        Me.largeFilesRadioButton.UseVisualStyleBackColor = True
        '
        'smallFilesRadioButton
        '
        Me.smallFilesRadioButton.AutoSize = True
        Me.smallFilesRadioButton.Checked = True
        Me.smallFilesRadioButton.Location = New System.Drawing.Point(7, 21)
        Me.smallFilesRadioButton.Name = "smallFilesRadioButton"
        Me.smallFilesRadioButton.Size = New System.Drawing.Size(171, 17)
        Me.smallFilesRadioButton.TabIndex = 0
        Me.smallFilesRadioButton.TabStop = True
        Me.smallFilesRadioButton.Text = "Small files ( < 500 bytes)"
        Me.smallFilesRadioButton.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(18, 506)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(125, 23)
        Me.Button1.TabIndex = 23
        Me.Button1.Text = "Refill Data"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'completeListBox
        '
        Me.completeListBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.completeListBox.FormattingEnabled = True
        Me.completeListBox.IntegralHeight = False
        Me.completeListBox.Location = New System.Drawing.Point(177, 180)
        Me.completeListBox.Name = "completeListBox"
        Me.completeListBox.Size = New System.Drawing.Size(412, 147)
        Me.completeListBox.TabIndex = 24
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(175, 334)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Results"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(177, 164)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Full List"
        '
        'fullFileCountLabel
        '
        Me.fullFileCountLabel.Location = New System.Drawing.Point(309, 164)
        Me.fullFileCountLabel.Name = "fullFileCountLabel"
        Me.fullFileCountLabel.Size = New System.Drawing.Size(280, 13)
        Me.fullFileCountLabel.TabIndex = 27
        Me.fullFileCountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'filteredFileCountLabel
        '
        Me.filteredFileCountLabel.Location = New System.Drawing.Point(307, 334)
        Me.filteredFileCountLabel.Name = "filteredFileCountLabel"
        Me.filteredFileCountLabel.Size = New System.Drawing.Size(280, 13)
        Me.filteredFileCountLabel.TabIndex = 28
        Me.filteredFileCountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.convertAllListButton)
        Me.GroupBox3.Controls.Add(Me.trueForAllListButton)
        Me.GroupBox3.Controls.Add(Me.existsListButton)
        Me.GroupBox3.Controls.Add(Me.findListButton)
        Me.GroupBox3.Controls.Add(Me.findLastListButton)
        Me.GroupBox3.Controls.Add(Me.findAllListButton)
        Me.GroupBox3.Controls.Add(Me.forEachListButton)
        Me.GroupBox3.Controls.Add(Me.removeAllListButton)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(140, 226)
        Me.GroupBox3.TabIndex = 29
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "List Methods"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.findLastIndexArrayButton)
        Me.GroupBox4.Controls.Add(Me.findIndexArrayButton)
        Me.GroupBox4.Controls.Add(Me.convertAllArrayButton)
        Me.GroupBox4.Controls.Add(Me.forEachArrayButton)
        Me.GroupBox4.Controls.Add(Me.findAllArrayButton)
        Me.GroupBox4.Controls.Add(Me.findLastArrayButton)
        Me.GroupBox4.Controls.Add(Me.findArrayButton)
        Me.GroupBox4.Controls.Add(Me.existsArrayButton)
        Me.GroupBox4.Controls.Add(Me.trueForAllArrayButton)
        Me.GroupBox4.Location = New System.Drawing.Point(11, 244)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(141, 256)
        Me.GroupBox4.TabIndex = 30
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Array Methods"
        '
        'findLastIndexArrayButton
        '
        Me.findLastIndexArrayButton.Location = New System.Drawing.Point(7, 198)
        Me.findLastIndexArrayButton.Name = "findLastIndexArrayButton"
        Me.findLastIndexArrayButton.Size = New System.Drawing.Size(126, 23)
        Me.findLastIndexArrayButton.TabIndex = 29
        Me.findLastIndexArrayButton.Text = "FindLastIndex"
        Me.findLastIndexArrayButton.UseVisualStyleBackColor = True
        '
        'findIndexArrayButton
        '
        Me.findIndexArrayButton.Location = New System.Drawing.Point(7, 175)
        Me.findIndexArrayButton.Name = "findIndexArrayButton"
        Me.findIndexArrayButton.Size = New System.Drawing.Size(126, 23)
        Me.findIndexArrayButton.TabIndex = 28
        Me.findIndexArrayButton.Text = "FindIndex"
        Me.findIndexArrayButton.UseVisualStyleBackColor = True
        '
        'convertAllArrayButton
        '
        Me.convertAllArrayButton.Location = New System.Drawing.Point(6, 227)
        Me.convertAllArrayButton.Name = "convertAllArrayButton"
        Me.convertAllArrayButton.Size = New System.Drawing.Size(126, 23)
        Me.convertAllArrayButton.TabIndex = 27
        Me.convertAllArrayButton.Text = "ConvertAll"
        Me.convertAllArrayButton.UseVisualStyleBackColor = True
        '
        'forEachArrayButton
        '
        Me.forEachArrayButton.Location = New System.Drawing.Point(6, 146)
        Me.forEachArrayButton.Name = "forEachArrayButton"
        Me.forEachArrayButton.Size = New System.Drawing.Size(126, 23)
        Me.forEachArrayButton.TabIndex = 26
        Me.forEachArrayButton.Text = "ForEach"
        Me.forEachArrayButton.UseVisualStyleBackColor = True
        '
        'findAllArrayButton
        '
        Me.findAllArrayButton.Location = New System.Drawing.Point(7, 118)
        Me.findAllArrayButton.Name = "findAllArrayButton"
        Me.findAllArrayButton.Size = New System.Drawing.Size(126, 23)
        Me.findAllArrayButton.TabIndex = 25
        Me.findAllArrayButton.Text = "FindAll"
        Me.findAllArrayButton.UseVisualStyleBackColor = True
        '
        'findLastArrayButton
        '
        Me.findLastArrayButton.Location = New System.Drawing.Point(7, 95)
        Me.findLastArrayButton.Name = "findLastArrayButton"
        Me.findLastArrayButton.Size = New System.Drawing.Size(126, 23)
        Me.findLastArrayButton.TabIndex = 24
        Me.findLastArrayButton.Text = "FindLast"
        Me.findLastArrayButton.UseVisualStyleBackColor = True
        '
        'findArrayButton
        '
        Me.findArrayButton.Location = New System.Drawing.Point(7, 72)
        Me.findArrayButton.Name = "findArrayButton"
        Me.findArrayButton.Size = New System.Drawing.Size(126, 23)
        Me.findArrayButton.TabIndex = 23
        Me.findArrayButton.Text = "Find"
        Me.findArrayButton.UseVisualStyleBackColor = True
        '
        'existsArrayButton
        '
        Me.existsArrayButton.Location = New System.Drawing.Point(7, 43)
        Me.existsArrayButton.Name = "existsArrayButton"
        Me.existsArrayButton.Size = New System.Drawing.Size(126, 23)
        Me.existsArrayButton.TabIndex = 22
        Me.existsArrayButton.Text = "Exists"
        Me.existsArrayButton.UseVisualStyleBackColor = True
        '
        'trueForAllArrayButton
        '
        Me.trueForAllArrayButton.Location = New System.Drawing.Point(7, 20)
        Me.trueForAllArrayButton.Name = "trueForAllArrayButton"
        Me.trueForAllArrayButton.Size = New System.Drawing.Size(126, 23)
        Me.trueForAllArrayButton.TabIndex = 21
        Me.trueForAllArrayButton.Text = "TrueForAll"
        Me.trueForAllArrayButton.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(599, 536)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.filteredFileCountLabel)
        Me.Controls.Add(Me.fullFileCountLabel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.completeListBox)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.resultsListBox)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(800, 607)
        Me.MinimumSize = New System.Drawing.Size(607, 574)
        Me.Name = "Form1"
        Me.Text = "Work with Predicates"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents listboxRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents outputWindowRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents resultsListBox As System.Windows.Forms.ListBox
    Friend WithEvents trueForAllListButton As System.Windows.Forms.Button
    Friend WithEvents existsListButton As System.Windows.Forms.Button
    Friend WithEvents findListButton As System.Windows.Forms.Button
    Friend WithEvents findLastListButton As System.Windows.Forms.Button
    Friend WithEvents findAllListButton As System.Windows.Forms.Button
    Friend WithEvents forEachListButton As System.Windows.Forms.Button
    Friend WithEvents removeAllListButton As System.Windows.Forms.Button
    Friend WithEvents convertAllListButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents largeFilesRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents smallFilesRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents completeListBox As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents fullFileCountLabel As System.Windows.Forms.Label
    Friend WithEvents filteredFileCountLabel As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents findLastIndexArrayButton As System.Windows.Forms.Button
    Friend WithEvents findIndexArrayButton As System.Windows.Forms.Button
    Friend WithEvents convertAllArrayButton As System.Windows.Forms.Button
    Friend WithEvents forEachArrayButton As System.Windows.Forms.Button
    Friend WithEvents findAllArrayButton As System.Windows.Forms.Button
    Friend WithEvents findLastArrayButton As System.Windows.Forms.Button
    Friend WithEvents findArrayButton As System.Windows.Forms.Button
    Friend WithEvents existsArrayButton As System.Windows.Forms.Button
    Friend WithEvents trueForAllArrayButton As System.Windows.Forms.Button

End Class
