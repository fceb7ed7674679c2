Imports System.Data.SQLite

Public Class EditKey

    ''' <summary>
    ''' Masks the current, new and confirmation boxes with asterisks.
    ''' </summary>
    Private Sub EditKey_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = Main.ico
        OldKey.PasswordChar = "*"
        NewKey.PasswordChar = "*"
        ConfirmKey.PasswordChar = "*"
    End Sub

    Private Sub Save_Click(sender As Object, e As EventArgs) Handles Save.Click
        ' The typed current key must equal what Main.GetKey returns; on a mismatch the second
        ' error is shown and nothing is written.
        If OldKey.Text = Main.GetKey() Then
            ' The new key must be non-empty and typed the same twice; otherwise the form stays
            ' open so the user can retry.
            If NewKey.Text = ConfirmKey.Text And NewKey.Text <> "" And ConfirmKey.Text <> "" Then
                Dim connection As New SQLiteConnection()
                connection.ConnectionString = "Data Source=" & Main.sPath & "\pad.db;"
                connection.Open()
                Dim command As SQLiteCommand
                command = connection.CreateCommand()
                ' With no WHERE clause, the key column of every row in the security table is
                ' replaced.
                command.CommandText = "UPDATE security SET key = @key"
                ' Encrypts the new key with the same Main settings used for the root password, so
                ' both columns are written the same way.
                command.Parameters.AddWithValue("@key", Main.Encrypt(NewKey.Text, Main.passPhrase, Main.saltValue, Main.hashAlgorithm, Main.passwordIterations, Main.initVector, Main.keySize))
                command.ExecuteNonQuery()
                command.Dispose()
                connection.Close()
                ' The form closes only after the update has run; both error paths leave it open.
                Close()
            Else
                MessageBox.Show("You must fill in all fields and fields must match.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            MessageBox.Show("You must correctly enter the current key in order to change it.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub Cancel_Click(sender As Object, e As EventArgs) Handles Cancel.Click
        Close()
    End Sub

End Class
