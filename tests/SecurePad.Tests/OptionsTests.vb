Imports Microsoft.Win32

Public Class OptionsTests
    Inherits PadTest

    <Fact> Sub BoxesWriteConfWhenClickedAndShowItWhenOpenedAgain()
        Dim enabled As New List(Of Boolean)
        Dim shown As String = Nothing
        Start(Sub(m)
                  WhenOpen(Of Options)(Sub(f)
                                           ' Authenticate is expected disabled while no root pass
                                           ' is stored, and enabled at the second opening once one
                                           ' is.
                                           enabled.Add(f.Authenticate.Enabled)
                                           f.Ok.PerformClick()
                                       End Sub)
                  m.OptionsToolStripMenuItem.PerformClick()
                  Save(m.AddRootPassToolStripMenuItem, "NewPass", "root", "ConfirmPass", "root")
                  ' Click sends a mouse button down and up to the box, so its handler writes conf
                  ' with the dialog still open; the columns run authenticate, associatetxt, esc.
                  ClickOption(m, Function(f) f.Authenticate)
                  ClickOption(m, Function(f) f.ESCExit)
                  Assert.Equal({"1|0|1"}, Rows("conf"))
                  ClickOption(m, Function(f) f.ESCExit)
                  Assert.Equal({"1|0|0"}, Rows("conf"))
                  WhenOpen(Of Options)(Sub(f)
                                           enabled.Add(f.Authenticate.Enabled)
                                           ' Each opening is a fresh Options, since ShowDialogOf
                                           ' disposes of the last, so these boxes must show what
                                           ' conf holds.
                                           shown = String.Join("|", f.Authenticate.Checked, f.AssociateTxt.Checked, f.ESCExit.Checked)
                                           f.Ok.PerformClick()
                                       End Sub)
                  m.OptionsToolStripMenuItem.PerformClick()
              End Sub)
        Assert.Equal({False, True}, enabled)
        Assert.Equal("True|False|False", shown)
    End Sub

    <Fact> Sub AssociateTxtSetsTheTwoValuesAndClearingPutsTheSavedOnesBack()
        'The keys that Windows holds, in Mono's registry
        Registry.ClassesRoot.CreateSubKey("txtfile\shell\open\command").SetValue("", "notepad.exe %1")
        Registry.ClassesRoot.CreateSubKey(".txt").SetValue("", "txtfile")
        Try
            Dim command As RegistryKey = Registry.ClassesRoot.OpenSubKey("txtfile\shell\open\command")
            Dim txt As RegistryKey = Registry.ClassesRoot.OpenSubKey(".txt")
            'As the shell opens a .txt: .txt's default names the file type, whose open command runs
            Dim opener = Function() Registry.ClassesRoot.OpenSubKey(txt.GetValue("") & "\shell\open\command")?.GetValue("")
            Start(Sub(m)
                      ' Checking AssociateTxt points the txtfile open command at the program, with
                      ' both its path and %1 quoted, as Main_Load expects of a named file.
                      ClickOption(m, Function(f) f.AssociateTxt)
                      Assert.Equal({"0|1|0"}, Rows("conf"))
                      Assert.Equal("""" & Main.aPath & """ ""%1""", command.GetValue(""))
                      Assert.Equal("""" & Main.aPath & """ ""%1""", opener())
                      ' Clearing it puts the earlier command back and leaves no Backup value on
                      ' either key.
                      ClickOption(m, Function(f) f.AssociateTxt)
                      Assert.Equal({"0|0|0"}, Rows("conf"))
                      Assert.Equal("notepad.exe %1", command.GetValue(""))
                      Assert.Equal("notepad.exe %1", opener())
                      Assert.Null(command.GetValue("Backup"))
                      Assert.Null(txt.GetValue("Backup"))
                      'With the saved values gone, clearing the box falls back to empty ones
                      ClickOption(m, Function(f) f.AssociateTxt)
                      Registry.ClassesRoot.OpenSubKey("txtfile\shell\open\command", True).DeleteValue("Backup")
                      Registry.ClassesRoot.OpenSubKey(".txt", True).DeleteValue("Backup")
                      ClickOption(m, Function(f) f.AssociateTxt)
                  End Sub)
            ' Read once the program has closed, .txt's default holds the empty fallback.
            Assert.Equal("", txt.GetValue(""))
        Finally
            ' The keys go however the test ends, so no later test sees them.
            Registry.ClassesRoot.DeleteSubKeyTree("txtfile")
            Registry.ClassesRoot.DeleteSubKeyTree(".txt")
        End Try
    End Sub
End Class
