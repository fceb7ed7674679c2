<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Replace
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
        Me.ReplaceFirst = New System.Windows.Forms.Button
        Me.ReplaceAll = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.StrToFind = New System.Windows.Forms.TextBox
        Me.StrToReplace = New System.Windows.Forms.TextBox
        Me.Exclude = New System.Windows.Forms.CheckBox
        Me.CaseSense = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'ReplaceFirst
        '
        Me.ReplaceFirst.Location = New System.Drawing.Point(37, 173)
        Me.ReplaceFirst.Name = "ReplaceFirst"
        Me.ReplaceFirst.Size = New System.Drawing.Size(81, 23)
        Me.ReplaceFirst.TabIndex = 0
        Me.ReplaceFirst.Text = "Replace First"
        Me.ReplaceFirst.UseVisualStyleBackColor = True
        '
        'ReplaceAll
        '
        Me.ReplaceAll.Location = New System.Drawing.Point(149, 173)
        Me.ReplaceAll.Name = "ReplaceAll"
        Me.ReplaceAll.Size = New System.Drawing.Size(81, 23)
        Me.ReplaceAll.TabIndex = 1
        Me.ReplaceAll.Text = "Replace All"
        Me.ReplaceAll.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(29, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Text to Replace:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(32, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Replace With:"
        '
        'StrToFind
        '
        Me.StrToFind.Location = New System.Drawing.Point(122, 22)
        Me.StrToFind.Name = "StrToFind"
        Me.StrToFind.Size = New System.Drawing.Size(134, 20)
        Me.StrToFind.TabIndex = 6
        '
        'StrToReplace
        '
        Me.StrToReplace.Location = New System.Drawing.Point(122, 66)
        Me.StrToReplace.Name = "StrToReplace"
        Me.StrToReplace.Size = New System.Drawing.Size(134, 20)
        Me.StrToReplace.TabIndex = 7
        '
        'Exclude
        '
        Me.Exclude.AutoSize = True
        Me.Exclude.Location = New System.Drawing.Point(131, 119)
        Me.Exclude.Name = "Exclude"
        Me.Exclude.Size = New System.Drawing.Size(140, 17)
        Me.Exclude.TabIndex = 13
        Me.Exclude.Text = "Exclude if part of a word"
        Me.Exclude.UseVisualStyleBackColor = True
        '
        'CaseSense
        '
        Me.CaseSense.AutoSize = True
        Me.CaseSense.Location = New System.Drawing.Point(22, 119)
        Me.CaseSense.Name = "CaseSense"
        Me.CaseSense.Size = New System.Drawing.Size(96, 17)
        Me.CaseSense.TabIndex = 12
        Me.CaseSense.Text = "Case Sensitive"
        Me.CaseSense.UseVisualStyleBackColor = True
        '
        'Replace
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 236)
        Me.Controls.Add(Me.Exclude)
        Me.Controls.Add(Me.CaseSense)
        Me.Controls.Add(Me.StrToReplace)
        Me.Controls.Add(Me.StrToFind)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ReplaceAll)
        Me.Controls.Add(Me.ReplaceFirst)
        Me.Name = "Replace"
        Me.Text = "Replace"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ReplaceFirst As System.Windows.Forms.Button
    Friend WithEvents ReplaceAll As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents StrToFind As System.Windows.Forms.TextBox
    Friend WithEvents StrToReplace As System.Windows.Forms.TextBox
    Friend WithEvents Exclude As System.Windows.Forms.CheckBox
    Friend WithEvents CaseSense As System.Windows.Forms.CheckBox
End Class
