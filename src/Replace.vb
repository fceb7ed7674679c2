''' <summary>
''' PlaceHolder is the character index where the next search in Main.Pad begins.
''' </summary>
Public Class Replace
    Dim PlaceHolder As Integer

    Private Sub Replace_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = Main.ico
        ' The first search starts at the caret position when the dialog opened.
        PlaceHolder = Main.Pad.SelectionStart
    End Sub

    Private Sub ReplaceFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReplaceFirst.Click
        Dim Options As RichTextBoxFinds = RichTextBoxFinds.None
        If CaseSense.Checked Then
            Options = Options Or RichTextBoxFinds.MatchCase
        End If
        If Exclude.Checked Then
            Options = Options Or RichTextBoxFinds.WholeWord
        End If
        ' Find selects the match, and the replacement takes its place. The next search starts
        ' after it, so that a replacement holding the searched text is not found again.
        Dim StartChar As Integer = Main.Pad.Find(StrToFind.Text, PlaceHolder, Options)
        If StartChar <> -1 Then
            Main.Pad.SelectedText = StrToReplace.Text
            PlaceHolder = Main.Pad.SelectionStart
        Else
            ' Yes restarts the next search at 0. No leaves PlaceHolder unchanged.
            Dim Result As DialogResult = MessageBox.Show("No More Occurances in Document, Start from beginning?", "Error", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Result = DialogResult.Yes Then
                PlaceHolder = 0
            End If
        End If
    End Sub
    Private Sub ReplaceAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReplaceAll.Click
        PlaceHolder = 0
        Dim Options As RichTextBoxFinds = RichTextBoxFinds.None
        If CaseSense.Checked Then
            Options = Options Or RichTextBoxFinds.MatchCase
        End If
        If Exclude.Checked Then
            Options = Options Or RichTextBoxFinds.WholeWord
        End If
        Dim StartChar As Integer = 0
        Do
            StartChar = Main.Pad.Find(StrToFind.Text, PlaceHolder, Options)
            If StartChar >= 0 Then
                Main.Pad.SelectedText = StrToReplace.Text
                ' The next search starts after the replacement, so that a replacement holding the
                ' searched text is not found again.
                PlaceHolder = Main.Pad.SelectionStart
            Else
                Exit Do
            End If
        Loop
    End Sub
End Class
