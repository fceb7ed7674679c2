''' <summary>
''' Search dialog that looks for text in Main.Pad, a RichTextBox, honouring the case and whole-word
''' checkboxes. Searching starts at PlaceHolder, which begins at the caret position when the form
''' loads and is moved by Find Next or reset to zero when the user agrees to wrap.
''' </summary>
Public Class Find

    Private PlaceHolder As Integer
    Private Sub Find_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Main.ico
        PlaceHolder = Main.Pad.SelectionStart
    End Sub

    Private Sub StrFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StrFind.Click
        Dim Options As RichTextBoxFinds = RichTextBoxFinds.None
        If CaseSense.Checked Then Options = Options Or RichTextBoxFinds.MatchCase
        If Exclude.Checked Then Options = Options Or RichTextBoxFinds.WholeWord

        ' Find selects the match in Pad and returns its start index, or -1 when nothing lies at or
        ' after PlaceHolder.
        Dim StartChar As Integer = Main.Pad.Find(StrToFind.Text, PlaceHolder, Options)
        If StartChar <> -1 Then
            Main.Focus()
        Else
            Dim ans As DialogResult
            ans = MessageBox.Show("No More Occurances in Document, Start from beginning?", "Error", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' This only resets the start position, so the user must click again to search from the
            ' top.
            If ans = Windows.Forms.DialogResult.Yes Then PlaceHolder = 0
        End If
    End Sub

    Private Sub StrFindNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StrFindNext.Click
        ' Start one past the current selection so the already selected match is not found again,
        ' but not past the end of the text.
        PlaceHolder = Math.Min(Main.Pad.SelectionStart + 1, Main.Pad.TextLength)
        StrFind_Click(sender, e)
    End Sub
End Class
