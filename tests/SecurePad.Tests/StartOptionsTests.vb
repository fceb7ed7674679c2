''' <summary>
''' Checks two saved start options: the login prompt that guards the editor, and Escape closing the
''' main window. Each test first calls Start to save a root password or toggle an option, then
''' starts again and drives the login dialog through WhenOpen. The tests rely on settings saved in
''' one Start call still holding in the next.
''' </summary>
Public Class StartOptionsTests
    Inherits PadTest

    <Fact> Sub LoginGuardsTheEditorWhileAuthenticateIsOn()
        Start(Sub(m)
                  Save(m.AddRootPassToolStripMenuItem, "NewPass", "open sesame", "ConfirmPass", "open sesame")
                  ClickOption(m, Function(f) f.Authenticate)
              End Sub)
        Dim asked As Boolean = False
        ' The wrong password is tried first, so exactly one message, answered OK, comes before the
        ' right password lets Start return True.
        Assert.True(Start(Sub() WhenOpen(Of LoginForm1)(Sub(f)
                                                            asked = True
                                                            Answer(DialogResult.OK)
                                                            f.Pass.Text = "wrong"
                                                            f.OK.PerformClick()
                                                            f.Pass.Text = "open sesame"
                                                            f.OK.PerformClick()
                                                        End Sub), Sub(m) Assert.Equal(1, Messages)))
        Assert.True(asked)
        ' Cancelling and closing the dialog must both make Start return False.
        Assert.False(Start(Sub() WhenOpen(Of LoginForm1)(Sub(f) f.Cancel.PerformClick()), Nothing))
        Assert.False(Start(Sub() WhenOpen(Of LoginForm1)(Sub(f) f.Close()), Nothing))
    End Sub

    <Fact> Sub NoLoginWhileAuthenticateIsOff()
        Start(Sub(m) Save(m.AddRootPassToolStripMenuItem, "NewPass", "open sesame", "ConfirmPass", "open sesame"))
        Dim asked As Boolean = False
        ' Without Authenticate, this handler must never run.
        Start(Sub() WhenOpen(Of LoginForm1)(Sub(f)
                                                asked = True
                                                f.Close()
                                            End Sub), Nothing)
        Assert.False(asked)
    End Sub

    <Fact> Sub EscClosesMainOnlyWhileEscIsOn()
        Start(Sub(m)
                  ' &H100 is the Windows key-down message.
                  Send(m.Pad, &H100, Keys.Escape)
                  Assert.False(m.IsDisposed)
                  ClickOption(m, Function(f) f.ESCExit)
                  Send(m.Pad, &H100, Keys.Escape)
                  Assert.True(m.IsDisposed)
              End Sub)
    End Sub
End Class
