<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Options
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
        Me.Authenticate = New System.Windows.Forms.CheckBox
        Me.Ok = New System.Windows.Forms.Button
        Me.AssociateTxt = New System.Windows.Forms.CheckBox
        Me.ESCExit = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'Authenticate
        '
        Me.Authenticate.AutoSize = True
        Me.Authenticate.Location = New System.Drawing.Point(12, 26)
        Me.Authenticate.Name = "Authenticate"
        Me.Authenticate.Size = New System.Drawing.Size(327, 17)
        Me.Authenticate.TabIndex = 0
        Me.Authenticate.Text = "Authenticate when SecurePad opens (requires root pass be set)"
        Me.Authenticate.UseVisualStyleBackColor = True
        '
        'Ok
        '
        Me.Ok.Location = New System.Drawing.Point(169, 211)
        Me.Ok.Name = "Ok"
        Me.Ok.Size = New System.Drawing.Size(75, 23)
        Me.Ok.TabIndex = 1
        Me.Ok.Text = "Ok"
        Me.Ok.UseVisualStyleBackColor = True
        '
        'AssociateTxt
        '
        Me.AssociateTxt.AutoSize = True
        Me.AssociateTxt.Location = New System.Drawing.Point(12, 50)
        Me.AssociateTxt.Name = "AssociateTxt"
        Me.AssociateTxt.Size = New System.Drawing.Size(188, 17)
        Me.AssociateTxt.TabIndex = 2
        Me.AssociateTxt.Text = "Associate .txt files with SecurePad"
        Me.AssociateTxt.UseVisualStyleBackColor = True
        '
        'ESCExit
        '
        Me.ESCExit.AutoSize = True
        Me.ESCExit.Location = New System.Drawing.Point(12, 74)
        Me.ESCExit.Name = "ESCExit"
        Me.ESCExit.Size = New System.Drawing.Size(148, 17)
        Me.ESCExit.TabIndex = 3
        Me.ESCExit.Text = "ESC Key exits SecurePad"
        Me.ESCExit.UseVisualStyleBackColor = True
        '
        'Options
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(413, 266)
        Me.Controls.Add(Me.ESCExit)
        Me.Controls.Add(Me.AssociateTxt)
        Me.Controls.Add(Me.Ok)
        Me.Controls.Add(Me.Authenticate)
        Me.Name = "Options"
        Me.Text = "Options"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Authenticate As System.Windows.Forms.CheckBox
    Friend WithEvents Ok As System.Windows.Forms.Button
    Friend WithEvents AssociateTxt As System.Windows.Forms.CheckBox
    Friend WithEvents ESCExit As System.Windows.Forms.CheckBox
End Class
