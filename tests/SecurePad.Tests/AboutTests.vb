''' <summary>
''' Opens About from the menu, reads its product name and version labels from inside the dialog's
''' loop and clicks OK, then checks the joined text once the program closes.
''' </summary>
Public Class AboutTests
    Inherits PadTest

    <Fact> Sub AboutShowsTheProductNameAndVersion()
        Dim shown As String = Nothing
        Start(Sub(m)
                  WhenOpen(Of AboutBox1)(Sub(f)
                                             shown = f.LabelProductName.Text & " " & f.LabelVersion.Text
                                             f.OKButton.PerformClick()
                                         End Sub)
                  m.AboutToolStripMenuItem.PerformClick()
              End Sub)
        Assert.Equal("SecurePad Version 1.0.0.0", shown)
    End Sub
End Class
