' Loads three on/off settings from the conf table of pad.db, kept in the folder held by
' Main.sPath, and writes each one back as soon as its checkbox is clicked. On load, CheckConf
' reads authenticate, associatetxt and esc and ticks the boxes to match. Each Click handler opens
' its own short-lived connection and runs an UPDATE storing '1' or '0'. The .txt association
' handler also edits HKEY_CLASSES_ROOT: checking it saves the current default values under
' "Backup" and points the open command at Main.aPath, and unchecking it puts the saved values
' back.
Imports System.Data.SQLite
Imports Microsoft.Win32
Public Class Options
    Private Sub Options_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The box is disabled before CheckConf runs, so a stored value can still tick it, but the
        ' user cannot change it.
        If Main.CheckRootPass = "" Then
            Authenticate.Enabled = False
        End If
        ' Setting Checked from code does not raise Click, so loading the stored values never
        ' writes them back.
        CheckConf()
    End Sub
    ''' <summary>
    ''' Click fires after a click or the Space key has toggled Checked, so Checked already holds
    ''' the new value.
    ''' </summary>
    Private Sub ESCExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ESCExit.Click
        ' The UPDATE has no WHERE clause, so it sets esc in every row of conf, while CheckConf
        ' reads only the first row.
        If ESCExit.Checked = False Then
            Dim sqliteConn As New SQLiteConnection : Dim sqliteCmd As SQLiteCommand
            ' Each handler builds the same connection string; for example, an sPath of C:\Pad
            ' gives "Data Source=C:\Pad\pad.db;".
            sqliteConn.ConnectionString = "Data Source=" & Main.sPath & "\pad.db;"
            sqliteConn.Open()
            sqliteCmd = sqliteConn.CreateCommand()
            sqliteCmd.CommandText = "UPDATE conf SET esc = '0'"
            sqliteCmd.ExecuteNonQuery() : sqliteCmd.Dispose()
            sqliteConn.Close()
        ElseIf ESCExit.Checked = True Then
            Dim sqliteConn As New SQLiteConnection : Dim sqliteCmd As SQLiteCommand
            sqliteConn.ConnectionString = "Data Source=" & Main.sPath & "\pad.db;"
            sqliteConn.Open()
            sqliteCmd = sqliteConn.CreateCommand()
            sqliteCmd.CommandText = "UPDATE conf SET esc = '1'"
            sqliteCmd.ExecuteNonQuery() : sqliteCmd.Dispose()
            sqliteConn.Close()
        End If
    End Sub
    Private Sub Authenticate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Authenticate.Click
        ' Values are written as the text '0' or '1', and CheckConf compares them with the numbers
        ' 1 and 0 through VB's late-bound Object comparison.
        If Authenticate.Checked = False Then
            Dim sqliteConn As New SQLiteConnection : Dim sqliteCmd As SQLiteCommand
            sqliteConn.ConnectionString = "Data Source=" & Main.sPath & "\pad.db;"
            sqliteConn.Open()
            sqliteCmd = sqliteConn.CreateCommand()
            sqliteCmd.CommandText = "UPDATE conf SET authenticate = '0'"
            sqliteCmd.ExecuteNonQuery() : sqliteCmd.Dispose()
            sqliteConn.Close()
        ElseIf Authenticate.Checked = True Then
            Dim sqliteConn As New SQLiteConnection : Dim sqliteCmd As SQLiteCommand
            sqliteConn.ConnectionString = "Data Source=" & Main.sPath & "\pad.db;"
            sqliteConn.Open()
            sqliteCmd = sqliteConn.CreateCommand()
            sqliteCmd.CommandText = "UPDATE conf SET authenticate = '1'"
            sqliteCmd.ExecuteNonQuery() : sqliteCmd.Dispose()
            sqliteConn.Close()
        End If
    End Sub
    Private Sub AssociateTxt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AssociateTxt.Click
        If AssociateTxt.Checked = False Then
            Dim sqliteConn As New SQLiteConnection : Dim sqliteCmd As SQLiteCommand
            sqliteConn.ConnectionString = "Data Source=" & Main.sPath & "\pad.db;"
            sqliteConn.Open()
            sqliteCmd = sqliteConn.CreateCommand()
            sqliteCmd.CommandText = "UPDATE conf SET associatetxt = '0'"
            sqliteCmd.ExecuteNonQuery() : sqliteCmd.Dispose()
            sqliteConn.Close()
            ' Restoring gives the command's default value whatever "Backup" holds, or an empty
            ' string if there is no "Backup". Passing False to DeleteValue means no exception is
            ' raised when "Backup" is already gone.
            Dim RegCmdBase As RegistryKey = Registry.ClassesRoot.OpenSubKey("txtfile\shell\open\command", True)
            Dim backupVal As String = CType(RegCmdBase.GetValue("Backup", ""), String)
            RegCmdBase.SetValue("", backupVal)
            RegCmdBase.DeleteValue("Backup", False)
            RegCmdBase.Close()
            ' The same restore is done for the default value of .txt, which names the file type
            ' that .txt files open with.
            Dim RegTxtBase As RegistryKey = Registry.ClassesRoot.OpenSubKey(".txt", True)
            Dim backTxtVal As String = CType(RegTxtBase.GetValue("Backup", ""), String)
            RegTxtBase.SetValue("", backTxtVal)
            RegTxtBase.DeleteValue("Backup", False)
            RegTxtBase.Close()
        ElseIf AssociateTxt.Checked = True Then
            Dim sqliteConn As New SQLiteConnection : Dim sqliteCmd As SQLiteCommand
            sqliteConn.ConnectionString = "Data Source=" & Main.sPath & "\pad.db;"
            sqliteConn.Open()
            sqliteCmd = sqliteConn.CreateCommand()
            sqliteCmd.CommandText = "UPDATE conf SET associatetxt = '1'"
            sqliteCmd.ExecuteNonQuery() : sqliteCmd.Dispose()
            sqliteConn.Close()
            ' The current command is copied to "Backup" before it is overwritten, so unchecking
            ' can put it back. Explorer replaces %1 with the path of the file being opened; double
            ' quotes keep each path whole, spaces and all.
            Dim RegCmdBase As RegistryKey = Registry.ClassesRoot.OpenSubKey("txtfile\shell\open\command", True)
            ' GetValue("", "") reads the key's default value, and an empty string is saved when
            ' that value is not set.
            Dim backupVal As String = CType(RegCmdBase.GetValue("", ""), String)
            RegCmdBase.SetValue("Backup", backupVal)
            ' With an aPath of C:\Pad\pad.exe, the command becomes "C:\Pad\pad.exe" "%1", quotes
            ' included.
            RegCmdBase.SetValue("", """" & Main.aPath & """ ""%1""")
            RegCmdBase.Close()
            Dim RegTxtBase As RegistryKey = Registry.ClassesRoot.OpenSubKey(".txt", True)
            Dim backTxtVal As String = CType(RegTxtBase.GetValue("", ""), String)
            RegTxtBase.SetValue("Backup", backTxtVal)
            ' Pointing .txt at txtfile makes Windows use the open command written just above.
            RegTxtBase.SetValue("", "txtfile")
            RegTxtBase.Close()
            ' The empty Catch ignores every failure here. That includes the key being absent:
            ' OpenSubKey then returns Nothing, so the next call throws.
            Try
                Dim NewRegBase As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\Windows\CurrentVersion\Explorer\FileExts\.txt", True)
                NewRegBase.DeleteSubKeyTree("Software\Windows\CurrentVersion\Explorer\FileExts\.txt")
                NewRegBase.Close()
            Catch
            End Try
        End If
    End Sub
    Private Sub Ok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ok.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Reads only the first row of conf. A stored value other than 0 or 1 leaves that checkbox as
    ''' it was in the designer.
    ''' </summary>
    Private Sub CheckConf()
        Dim sqliteConn As New SQLiteConnection : Dim sqliteCmd As SQLiteCommand
        sqliteConn.ConnectionString = "Data Source=" & Main.sPath & "\pad.db;"
        sqliteConn.Open()
        sqliteCmd = sqliteConn.CreateCommand()
        sqliteCmd.CommandText = "SELECT authenticate,associatetxt,esc FROM conf"
        Dim sqlite_datareader As SQLiteDataReader = sqliteCmd.ExecuteReader()
        sqlite_datareader.Read()
        If sqlite_datareader.Item(0) = 1 Then
            Authenticate.Checked = True
        ElseIf sqlite_datareader.Item(0) = 0 Then
            Authenticate.Checked = False
        End If
        If sqlite_datareader.Item(1) = 1 Then
            AssociateTxt.Checked = True
        ElseIf sqlite_datareader.Item(1) = 0 Then
            AssociateTxt.Checked = False
        End If
        If sqlite_datareader.Item(2) = 1 Then
            ESCExit.Checked = True
        ElseIf sqlite_datareader.Item(2) = 0 Then
            ESCExit.Checked = False
        End If
        sqlite_datareader.Close()
        sqliteCmd.Dispose()
        sqliteConn.Close()
    End Sub
End Class
