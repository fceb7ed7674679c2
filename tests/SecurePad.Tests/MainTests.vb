''' <summary>
''' Checks that Load makes pad.db with one security row of two empty values and one conf row of
''' three 0s, and that each menu item opens the window whose caption it names.
''' </summary>
Public Class MainTests
    Inherits PadTest

    <Fact> Sub StartMakesPadDbWithItsTwoRowsOnce()
        Assert.True(Start(Sub(m) Assert.Equal("SecurePad", m.Text)))
        Assert.Equal({"|"}, Rows("security"))
        Assert.Equal({"0|0|0"}, Rows("conf"))
        ' A second start must add no row, as each INSERT runs only where its table is empty.
        Start(Nothing)
        Assert.Equal({"|"}, Rows("security"))
        Assert.Equal({"0|0|0"}, Rows("conf"))
    End Sub

    <Fact> Sub EachMenuItemOpensItsDialog()
        Start(Sub(m)
                  For Each pair In {Tuple.Create(m.OptionsToolStripMenuItem, "Options"), Tuple.Create(m.AddRootPassToolStripMenuItem, "Add Root Pass"),
                                    Tuple.Create(m.EditRootPassToolStripMenuItem, "Edit Root Pass"), Tuple.Create(m.AddKeyToolStripMenuItem, "Add Key"),
                                    Tuple.Create(m.EditKeyToolStripMenuItem, "Edit Key"), Tuple.Create(m.AboutToolStripMenuItem, "About SecurePad")}
                      Dim opened As String = Nothing
                      ' Any visible form but Main counts, and its caption tells which opened;
                      ' closing it lets the next item's ShowDialogOf run.
                      WhenOpen(Function(f) f IsNot m, Sub(f)
                                                          opened = f.Text
                                                          f.Close()
                                                      End Sub)
                      pair.Item1.PerformClick()
                      Assert.Equal(pair.Item2, opened)
                  Next
                  ' Find and Replace are shown beside the editor rather than as dialogs, so they
                  ' are still visible here.
                  m.FindToolStripMenuItem.PerformClick()
                  m.ReplaceToolStripMenuItem.PerformClick()
                  Assert.True(Global.SecurePad.My.MyProject.Forms.Find.Visible)
                  Assert.True(Global.SecurePad.My.MyProject.Forms.Replace.Visible)
              End Sub)
    End Sub
End Class
