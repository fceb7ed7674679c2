Imports System.Data.SQLite
''' <summary>
''' Replaces the stored encryption key once the current root pass is confirmed.
''' </summary>
Public Class AddKey

    Private Sub AddKey_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set the application icon
        Me.Icon = Main.ico

        'Enable password chars
        RootPass.PasswordChar = "*"
        NewKey.PasswordChar = "*"
        ConfirmKey.PasswordChar = "*"
    End Sub


    ''' <summary>
    ''' Nothing is written unless the root pass matches and both key fields are equal and non-empty;
    ''' on any failure the form stays open.
    ''' </summary>
    Private Sub Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save.Click
        'Variables
        Dim connection As SQLiteConnection
        Dim command As SQLiteCommand

        'Confirm the root pass
        If RootPass.Text = Main.GetRootPass() Then
            'New key fields must match and must not be empty
            If NewKey.Text = ConfirmKey.Text And NewKey.Text <> "" And ConfirmKey.Text <> "" Then
                'Create a connection
                connection = New SQLiteConnection
                connection.ConnectionString = "Data Source=" & Main.sPath & "\pad.db;"
                connection.Open()

                'Insert new key
                command = connection.CreateCommand
                ' Without a WHERE clause every row in security is overwritten; with no row,
                ' nothing is stored.
                command.CommandText = "UPDATE security SET key = @key"
                ' The key is stored encrypted and bound as a parameter rather than joined into the
                ' SQL.
                command.Parameters.AddWithValue("@key", Main.Encrypt(NewKey.Text, Main.passPhrase, Main.saltValue, Main.hashAlgorithm, Main.passwordIterations, Main.initVector, Main.keySize))
                command.ExecuteNonQuery()

                'Dispose of the command
                command.Dispose()

                'Close connection
                connection.Close()

                'Close
                Me.Close()
            Else
                MessageBox.Show("You must fill in all fields and fields must match.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            'Root pass must be correct
            MessageBox.Show("You must correctly enter the current root pass in order to change the encryption key.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        'Close
        Me.Close()
    End Sub
End Class
