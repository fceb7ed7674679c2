''' <summary>
''' Checks that Edit Key refuses a wrong old key and differing new fields, one message each, and
''' stores k1 once the old key box, left empty while no key is stored, matches.
''' </summary>
Public Class EditKeyTests
    Inherits PadTest

    <Fact> Sub RightOldKeyStoresTheNewOneAndAWrongOneOrDifferingFieldsKeepIt()
        Start(Sub(m)
                  Save(m.EditKeyToolStripMenuItem, "OldKey", "wrong", "NewKey", "k1", "ConfirmKey", "k1")
                  Save(m.EditKeyToolStripMenuItem, "OldKey", "", "NewKey", "k1", "ConfirmKey", "k2")
                  Assert.Equal(2, Messages)
                  Assert.Equal("", Main.GetKey())
                  Save(m.EditKeyToolStripMenuItem, "OldKey", "", "NewKey", "k1", "ConfirmKey", "k1")
                  Assert.Equal("k1", Main.GetKey())
              End Sub)
    End Sub
End Class
