''' <summary>
''' Checks that Add Key stores a key only when the root pass is right and both key fields agree;
''' each refusal brings one message box, counted in Messages.
''' </summary>
Public Class AddKeyTests
    Inherits PadTest

    <Fact> Sub RightRootPassStoresTheKeyAndAWrongOneOrDifferingFieldsChangeNothing()
        Start(Sub(m)
                  Save(m.AddRootPassToolStripMenuItem, "NewPass", "root", "ConfirmPass", "root")
                  Save(m.AddKeyToolStripMenuItem, "RootPass", "wrong", "NewKey", "k1", "ConfirmKey", "k1")
                  Save(m.AddKeyToolStripMenuItem, "RootPass", "root", "NewKey", "k1", "ConfirmKey", "k2")
                  ' One refusal for the wrong pass, one for differing keys.
                  Assert.Equal(2, Messages)
                  Assert.Equal("", Main.GetKey())
                  Save(m.AddKeyToolStripMenuItem, "RootPass", "root", "NewKey", "k1", "ConfirmKey", "k1")
                  Assert.Equal("k1", Main.GetKey())
              End Sub)
    End Sub
End Class
