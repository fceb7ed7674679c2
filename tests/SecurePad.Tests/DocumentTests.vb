''' <summary>
''' Checks that Save encrypts the editor's text with the stored key, that Open gives it back only
''' under that key, and that a command-line file that does not decrypt opens as it is.
''' </summary>
Public Class DocumentTests
    Inherits PadTest

    <Fact> Sub SavedDocumentIsEncryptedAndOpensOnlyWithItsKey()
        Dim document As String = Path.Combine(Main.sPath, "document.spd")
        File.Delete(document)
        Start(Sub(m)
                  m.Pad.Text = "Dear diary"
                  Choose(document)
                  m.SaveToolStripMenuItem.PerformClick()
                  Assert.DoesNotContain("diary", File.ReadAllText(document))
                  m.Pad.Clear()
                  Choose(document)
                  m.OpenToolStripMenuItem.PerformClick()
                  Assert.Equal("Dear diary", m.Pad.Text)
                  ' With no root pass set, Add Key is expected to take the new key alone, so the
                  ' document saved under the earlier key no longer yields its text.
                  WhenOpen(Of AddKey)(Sub(f)
                                          f.NewKey.Text = "another key"
                                          f.ConfirmKey.Text = "another key"
                                          f.Save.PerformClick()
                                      End Sub)
                  m.AddKeyToolStripMenuItem.PerformClick()
                  Choose(document)
                  m.OpenToolStripMenuItem.PerformClick()
                  Assert.NotEqual("Dear diary", m.Pad.Text)
              End Sub)
    End Sub

    <Fact> Sub PlainFileNamedOnTheCommandLineIsInPadAsItIs()
        Dim notes As String = Path.Combine(Main.sPath, "my notes.txt")
        File.WriteAllText(notes, "plain words")
        Dim text As String = Nothing
        ' The path goes in as two arguments split at the space in "my notes.txt", with ' at either
        ' end; Main_Load joins them with a space and trims the quotes.
        Start(Sub(m) text = m.Pad.Text, "'" & notes.Split(" "c)(0), notes.Split(" "c)(1) & "'")
        Assert.Equal("plain words", text)
    End Sub
End Class
