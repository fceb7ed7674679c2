''' <summary>
''' Sets the root pass old through Add Root Pass, then checks that Edit Root Pass keeps it after a
''' wrong old pass, with one message, and stores new once the old pass is right.
''' </summary>
Public Class EditRootPassTests
    Inherits PadTest

    <Fact> Sub RightOldPassStoresTheNewOneAndAWrongOneKeepsIt()
        Start(Sub(m)
                  Save(m.AddRootPassToolStripMenuItem, "NewPass", "old", "ConfirmPass", "old")
                  Save(m.EditRootPassToolStripMenuItem, "OldPass", "wrong", "NewPass", "new", "ConfirmPass", "new")
                  Assert.Equal(1, Messages)
                  Assert.Equal("old", Main.GetRootPass())
                  Save(m.EditRootPassToolStripMenuItem, "OldPass", "old", "NewPass", "new", "ConfirmPass", "new")
                  Assert.Equal("new", Main.GetRootPass())
              End Sub)
    End Sub
End Class
