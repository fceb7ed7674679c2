Public Class AddRootPassTests
    Inherits PadTest

    <Fact> Sub SavedRootPassComesBackEncryptedAndDifferingFieldsStoreNothing()
        Start(Sub(m)
                  WhenOpen(Of AddRootPass)(Sub(f)
                                               f.NewPass.Text = "first"
                                               f.ConfirmPass.Text = "other"
                                               Answer(DialogResult.OK)
                                               f.Save.PerformClick()
                                               f.Cancel.PerformClick()
                                           End Sub)
                  m.AddRootPassToolStripMenuItem.PerformClick()
                  Assert.Equal(1, Messages)
                  Assert.Equal("", Main.GetRootPass())
                  SetRootPass(m, "s3cret")
              End Sub)
        Assert.Equal("s3cret", Main.GetRootPass())
        Assert.NotEqual("s3cret", Main.CheckRootPass)
    End Sub
End Class
