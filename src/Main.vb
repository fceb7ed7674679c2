Imports System.Data.SQLite
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
''' <summary>
''' The editor window. pad.db, in the program's folder, keeps the root pass and the encryption key,
''' both encrypted, in the one row of security, and the options in the one row of conf.
''' </summary>
Public Class Main
    Public Shared sPath As String = Application.StartupPath
    Public Shared ReadOnly aPath As String = Application.ExecutablePath

    'Fixed values of the encryption
    Public Const passPhrase As String = "SecurePad keeps it"
    Public Const saltValue As String = "pad.db salt"
    Public Const hashAlgorithm As String = "SHA1"
    Public Const passwordIterations As Integer = 2
    Public Const initVector As String = "SecurePad IV 16b"
    Public Const keySize As Integer = 256

    ''' <summary>
    ''' The icon that every dialog takes: the window's own.
    ''' </summary>
    Public ReadOnly Property ico() As Icon
        Get
            Return Icon
        End Get
    End Property

    ''' <summary>
    ''' The root value as stored, empty while no root pass is set.
    ''' </summary>
    Public Shared ReadOnly Property CheckRootPass() As String
        Get
            Return ReadValue("SELECT root FROM security")
        End Get
    End Property

    Public Shared Function GetRootPass() As String
        Return Reveal(CheckRootPass)
    End Function

    Public Shared Function GetKey() As String
        Return Reveal(ReadValue("SELECT key FROM security"))
    End Function

    ''' <summary>
    ''' Rijndael in CBC mode; the key bytes are derived from the pass phrase and the salt. The cipher
    ''' text is Base64.
    ''' </summary>
    Public Shared Function Encrypt(ByVal plainText As String, ByVal passPhrase As String, ByVal saltValue As String, ByVal hashAlgorithm As String, ByVal passwordIterations As Integer, ByVal initVector As String, ByVal keySize As Integer) As String
        Dim plainTextBytes As Byte() = Encoding.UTF8.GetBytes(plainText)
        Using encryptor As ICryptoTransform = Cipher(passPhrase, saltValue, hashAlgorithm, passwordIterations, initVector, keySize).CreateEncryptor()
            Return Convert.ToBase64String(encryptor.TransformFinalBlock(plainTextBytes, 0, plainTextBytes.Length))
        End Using
    End Function

    Public Shared Function Decrypt(ByVal cipherText As String, ByVal passPhrase As String, ByVal saltValue As String, ByVal hashAlgorithm As String, ByVal passwordIterations As Integer, ByVal initVector As String, ByVal keySize As Integer) As String
        Dim cipherTextBytes As Byte() = Convert.FromBase64String(cipherText)
        Using decryptor As ICryptoTransform = Cipher(passPhrase, saltValue, hashAlgorithm, passwordIterations, initVector, keySize).CreateDecryptor()
            Return Encoding.UTF8.GetString(decryptor.TransformFinalBlock(cipherTextBytes, 0, cipherTextBytes.Length))
        End Using
    End Function

    Private Shared Function Cipher(ByVal passPhrase As String, ByVal saltValue As String, ByVal hashAlgorithm As String, ByVal passwordIterations As Integer, ByVal initVector As String, ByVal keySize As Integer) As RijndaelManaged
        Dim password As New PasswordDeriveBytes(passPhrase, Encoding.ASCII.GetBytes(saltValue), hashAlgorithm, passwordIterations)
        Dim symmetricKey As New RijndaelManaged()
        symmetricKey.Mode = CipherMode.CBC
        symmetricKey.Key = password.GetBytes(keySize \ 8)
        symmetricKey.IV = Encoding.ASCII.GetBytes(initVector)
        Return symmetricKey
    End Function

    ''' <summary>
    ''' A stored pass or key decrypted; "" while none is set.
    ''' </summary>
    Private Shared Function Reveal(ByVal stored As String) As String
        If stored = "" Then Return ""
        Return Decrypt(stored, passPhrase, saltValue, hashAlgorithm, passwordIterations, initVector, keySize)
    End Function

    ''' <summary>
    ''' The first value that a query on pad.db returns, as text.
    ''' </summary>
    Private Shared Function ReadValue(ByVal query As String) As String
        Dim connection As New SQLiteConnection("Data Source=" & sPath & "\pad.db;")
        connection.Open()
        Dim command As SQLiteCommand = connection.CreateCommand()
        command.CommandText = query
        ReadValue = CStr(command.ExecuteScalar())
        command.Dispose()
        connection.Close()
    End Function

    Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Add the tables that the forms read and update, each with its one row, where they are missing
        Dim connection As New SQLiteConnection("Data Source=" & sPath & "\pad.db;")
        connection.Open()
        Dim command As SQLiteCommand = connection.CreateCommand()
        command.CommandText = "CREATE TABLE IF NOT EXISTS security (root TEXT, key TEXT);" & _
            "INSERT INTO security SELECT @none, @none WHERE NOT EXISTS (SELECT * FROM security);" & _
            "CREATE TABLE IF NOT EXISTS conf (authenticate TEXT, associatetxt TEXT, esc TEXT);" & _
            "INSERT INTO conf SELECT @off, @off, @off WHERE NOT EXISTS (SELECT * FROM conf)"
        command.Parameters.AddWithValue("@none", "")
        command.Parameters.AddWithValue("@off", "0")
        command.ExecuteNonQuery()
        command.Dispose()
        connection.Close()

        'Ask for the root pass before the editor can be used, when Options says so
        If ReadValue("SELECT authenticate FROM conf") = "1" And CheckRootPass <> "" Then
            LoginForm1.ShowDialog()
            'However the login was closed, as by its close box, only the root pass lets the editor in
            If LoginForm1.Pass.Text <> GetRootPass() Then Close()
        End If

        'Open a file named on the command line, as the .txt association names it: "aPath" "%1", or aPath '%1' as it once did
        Dim fileName As String = String.Join(" ", My.Application.CommandLineArgs).Trim("'"c)
        If fileName <> "" Then OpenFile(fileName)
    End Sub

    'ESC exits when Options says so; the value is read at the key press, so that a change counts at once
    Private Sub Main_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape AndAlso ReadValue("SELECT esc FROM conf") = "1" Then Close()
    End Sub

    ''' <summary>
    ''' Shows a document decrypted with the stored key; a file that does not decrypt with it, such
    ''' as a plain .txt, is shown as it is.
    ''' </summary>
    Private Sub OpenFile(ByVal fileName As String)
        Dim content As String = File.ReadAllText(fileName)
        Try
            Pad.Text = Decrypt(content, GetKey(), saltValue, hashAlgorithm, passwordIterations, initVector, keySize)
        Catch
            Pad.Text = content
        End Try
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        Using dialog As New OpenFileDialog
            If dialog.ShowDialog(Me) = DialogResult.OK Then OpenFile(dialog.FileName)
        End Using
    End Sub

    'Documents are saved encrypted with the stored key
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        Using dialog As New SaveFileDialog
            If dialog.ShowDialog(Me) = DialogResult.OK Then
                File.WriteAllText(dialog.FileName, Encrypt(Pad.Text, GetKey(), saltValue, hashAlgorithm, passwordIterations, initVector, keySize))
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Shows a dialog over the editor and disposes of it, so that each opening loads it afresh.
    ''' </summary>
    Private Sub ShowDialogOf(ByVal dialog As Form)
        Using dialog
            dialog.ShowDialog(Me)
        End Using
    End Sub

    'Find and Replace stay open beside the editor, as they search it
    Private Sub FindToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FindToolStripMenuItem.Click
        Find.Show()
    End Sub

    Private Sub ReplaceToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReplaceToolStripMenuItem.Click
        Replace.Show()
    End Sub

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click
        ShowDialogOf(New Options)
    End Sub

    Private Sub AddRootPassToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddRootPassToolStripMenuItem.Click
        ShowDialogOf(New AddRootPass)
    End Sub

    Private Sub EditRootPassToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditRootPassToolStripMenuItem.Click
        ShowDialogOf(New EditRootPass)
    End Sub

    Private Sub AddKeyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddKeyToolStripMenuItem.Click
        ShowDialogOf(New AddKey)
    End Sub

    Private Sub EditKeyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditKeyToolStripMenuItem.Click
        ShowDialogOf(New EditKey)
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ShowDialogOf(New AboutBox1)
    End Sub
End Class
