''' <summary>
''' Password gate: OK closes only this form, and only when the typed text matches
''' Main.GetRootPass(); otherwise an error box appears and the form stays open for another try.
''' </summary>
Public Class LoginForm1

    Private Sub LoginForm1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Main.ico
        Pass.PasswordChar = "*"
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        ' Plain string equality, so the match is exact and case-sensitive.
        If Pass.Text = Main.GetRootPass() Then
            Me.Close()
        Else
            MessageBox.Show("Incorrect root pass.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
        ' Cancel also closes Main, so cancelling exits the application.
        Main.Close()
    End Sub
End Class
