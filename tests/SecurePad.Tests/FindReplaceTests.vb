''' <summary>
''' Drives the Find and Replace windows, shown beside the editor, against text put in Pad, checking
''' the selection or text after each click. PadBox.Find selects each match it returns, so
''' SelectionStart shows where a search landed, and Answer(Yes) takes the message a search past the
''' last match brings.
''' </summary>
Public Class FindReplaceTests
    Inherits PadTest

    <Fact> Sub FindSelectsFromTheCaretFindNextTheMatchAfterAndYesStartsFromTheTop()
        Start(Sub(m)
                  ' The caret at 2 is inside the first cat, so Find takes the match at 8 and Find
                  ' Next the one at 16; the next Find Next finds none and brings the message, and
                  ' Find then starts from 0.
                  m.Pad.Text = "cat dog cat dog cat"
                  m.Pad.Select(2, 0)
                  m.FindToolStripMenuItem.PerformClick()
                  Dim f As Find = Application.OpenForms.OfType(Of Find)().Single()
                  f.StrToFind.Text = "cat"
                  f.StrFind.PerformClick()
                  Assert.Equal(8, m.Pad.SelectionStart)
                  Assert.Equal("cat", m.Pad.SelectedText)
                  f.StrFindNext.PerformClick()
                  Assert.Equal(16, m.Pad.SelectionStart)
                  Answer(DialogResult.Yes)
                  f.StrFindNext.PerformClick()
                  Assert.Equal(1, Messages)
                  f.StrFind.PerformClick()
                  Assert.Equal(0, m.Pad.SelectionStart)
              End Sub)
    End Sub

    <Fact> Sub CaseSensitiveAndWholeWordNarrowTheMatch()
        Start(Sub(m)
                  ' Case-sensitive "cat" first matches inside concat at 7; whole word alone takes
                  ' "Cat" at 0; both together leave only 11.
                  m.Pad.Text = "Cat concat cat"
                  m.FindToolStripMenuItem.PerformClick()
                  Dim f As Find = Application.OpenForms.OfType(Of Find)().Single()
                  f.StrToFind.Text = "cat"
                  f.CaseSense.Checked = True
                  f.StrFind.PerformClick()
                  Assert.Equal(7, m.Pad.SelectionStart)
                  f.CaseSense.Checked = False
                  f.Exclude.Checked = True
                  f.StrFind.PerformClick()
                  Assert.Equal(0, m.Pad.SelectionStart)
                  f.CaseSense.Checked = True
                  f.StrFind.PerformClick()
                  Assert.Equal(11, m.Pad.SelectionStart)
                  ' Here whole word must accept "Cat." at 4 and "cat," at 23 while passing
                  ' "category" at 11, since PadBox checks the characters on either side itself.
                  m.Pad.Text = "the Cat. a category, a cat, the cat"
                  f.CaseSense.Checked = False
                  f.StrFind.PerformClick()
                  Assert.Equal(4, m.Pad.SelectionStart)
                  f.StrFindNext.PerformClick()
                  Assert.Equal(23, m.Pad.SelectionStart)
              End Sub)
    End Sub

    <Fact> Sub ReplaceFirstReplacesTheNextMatchAndReplaceAllEveryOne()
        Start(Sub(m)
                  m.Pad.Text = "cat, cat; cat."
                  m.Pad.Select(1, 0)
                  m.ReplaceToolStripMenuItem.PerformClick()
                  Dim f As Replace = Application.OpenForms.OfType(Of Replace)().Single()
                  f.StrToFind.Text = "cat"
                  f.StrToReplace.Text = "dog"
                  ' The caret at 1 is inside the first cat, so this replaces the one at 5.
                  f.ReplaceFirst.PerformClick()
                  Assert.Equal("cat, dog; cat.", m.Pad.Text)
                  f.ReplaceFirst.PerformClick()
                  Answer(DialogResult.Yes)
                  f.ReplaceFirst.PerformClick()
                  f.ReplaceFirst.PerformClick()
                  Assert.Equal(1, Messages)
                  Assert.Equal("dog, dog; dog.", m.Pad.Text)
                  m.Pad.Text = "Cat cat, cat"
                  f.CaseSense.Checked = True
                  f.StrToReplace.Text = "bobcat"
                  ' Case-sensitive, the two lowercase cats become bobcat once each and Cat stays,
                  ' though each bobcat holds cat.
                  f.ReplaceAll.PerformClick()
                  Assert.Equal("Cat bobcat, bobcat", m.Pad.Text)
                  'Replace First goes on past a replacement that holds the searched text; an empty one deletes
                  Answer(DialogResult.Yes)
                  f.ReplaceFirst.PerformClick()
                  m.Pad.Text = "cat cat cat"
                  f.StrToReplace.Text = ""
                  ' The empty replacement deletes the cat at 0, leaving " cat cat"; the next
                  ' clicks make the cat at 1 bobcat, then skip the cat inside it for the one at 8.
                  f.ReplaceFirst.PerformClick()
                  f.StrToReplace.Text = "bobcat"
                  f.ReplaceFirst.PerformClick()
                  f.ReplaceFirst.PerformClick()
                  Assert.Equal(" bobcat bobcat", m.Pad.Text)
                  f.StrToReplace.Text = ""
                  ' Replace All with an empty replacement strips cat from both bobcats, leaving
                  ' bob.
                  f.ReplaceAll.PerformClick()
                  Assert.Equal(" bob bob", m.Pad.Text)
              End Sub)
    End Sub
End Class
