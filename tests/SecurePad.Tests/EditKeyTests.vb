Public Class EditKeyTests
    Inherits PadTest

    <Fact> Sub RightOldKeyStoresTheNewOneAndAWrongOneOrDifferingFieldsKeepIt()
        Start(Sub(m)
                  Save(m.EditKeyToolStripMenuItem, "OldPass", "wrong", "NewPass", "k1", "ConfirmPass", "k1")
                  Save(m.EditKeyToolStripMenuItem, "OldPass", "", "NewPass", "k1", "ConfirmPass", "k2")
                  Assert.Equal(2, Messages)
                  Assert.Equal("", Main.GetKey())
                  Save(m.EditKeyToolStripMenuItem, "OldPass", "", "NewPass", "k1", "ConfirmPass", "k1")
                  Assert.Equal("k1", Main.GetKey())
              End Sub)
    End Sub
End Class
