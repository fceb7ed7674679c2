<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Find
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
        Me.StrToFind = New System.Windows.Forms.TextBox
        Me.StrFind = New System.Windows.Forms.Button
        Me.StrFindNext = New System.Windows.Forms.Button
        Me.Exclude = New System.Windows.Forms.CheckBox
        Me.CaseSense = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'StrToFind
        '
        Me.StrToFind.Location = New System.Drawing.Point(83, 23)
        Me.StrToFind.Name = "StrToFind"
        Me.StrToFind.Size = New System.Drawing.Size(100, 20)
        Me.StrToFind.TabIndex = 0
        '
        'StrFind
        '
        Me.StrFind.Location = New System.Drawing.Point(46, 105)
        Me.StrFind.Name = "StrFind"
        Me.StrFind.Size = New System.Drawing.Size(75, 23)
        Me.StrFind.TabIndex = 2
        Me.StrFind.Text = "Find"
        Me.StrFind.UseVisualStyleBackColor = True
        '
        'StrFindNext
        '
        Me.StrFindNext.Location = New System.Drawing.Point(145, 105)
        Me.StrFindNext.Name = "StrFindNext"
        Me.StrFindNext.Size = New System.Drawing.Size(75, 23)
        Me.StrFindNext.TabIndex = 3
        Me.StrFindNext.Text = "Find Next"
        Me.StrFindNext.UseVisualStyleBackColor = True
        '
        'Exclude
        '
        Me.Exclude.AutoSize = True
        Me.Exclude.Location = New System.Drawing.Point(122, 68)
        Me.Exclude.Name = "Exclude"
        Me.Exclude.Size = New System.Drawing.Size(140, 17)
        Me.Exclude.TabIndex = 11
        Me.Exclude.Text = "Exclude if part of a word"
        Me.Exclude.UseVisualStyleBackColor = True
        '
        'CaseSense
        '
        Me.CaseSense.AutoSize = True
        Me.CaseSense.Location = New System.Drawing.Point(13, 68)
        Me.CaseSense.Name = "CaseSense"
        Me.CaseSense.Size = New System.Drawing.Size(96, 17)
        Me.CaseSense.TabIndex = 10
        Me.CaseSense.Text = "Case Sensitive"
        Me.CaseSense.UseVisualStyleBackColor = True
        '
        'Find
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(274, 140)
        Me.Controls.Add(Me.Exclude)
        Me.Controls.Add(Me.CaseSense)
        Me.Controls.Add(Me.StrFindNext)
        Me.Controls.Add(Me.StrFind)
        Me.Controls.Add(Me.StrToFind)
        Me.Name = "Find"
        Me.Text = "Find"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StrToFind As System.Windows.Forms.TextBox
    Friend WithEvents StrFind As System.Windows.Forms.Button
    Friend WithEvents StrFindNext As System.Windows.Forms.Button
    Friend WithEvents Exclude As System.Windows.Forms.CheckBox
    Friend WithEvents CaseSense As System.Windows.Forms.CheckBox
End Class
