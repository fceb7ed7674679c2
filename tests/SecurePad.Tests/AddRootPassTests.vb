''' <summary>
''' Checks that Add Root Pass refuses differing fields with one message and stores a matching pass,
''' which GetRootPass still reads back after the program closes.
''' </summary>
Public Class AddRootPassTests
    Inherits PadTest

    <Fact> Sub SavedRootPassComesBackEncryptedAndDifferingFieldsStoreNothing()
        Start(Sub(m)
                  Save(m.AddRootPassToolStripMenuItem, "NewPass", "first", "ConfirmPass", "other")
                  Assert.Equal(1, Messages)
                  Assert.Equal("", Main.GetRootPass())
                  Save(m.AddRootPassToolStripMenuItem, "NewPass", "s3cret", "ConfirmPass", "s3cret")
              End Sub)
        Assert.Equal("s3cret", Main.GetRootPass())
        ' CheckRootPass gives the stored, encrypted value.
        Assert.NotEqual("s3cret", Main.CheckRootPass)
    End Sub
End Class
