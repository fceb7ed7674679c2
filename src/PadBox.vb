''' <summary>
''' The editor's text box. Under Mono, RichTextBox.Find returns the index of a match without
''' selecting it as Windows does; Find and Replace rely on that selection, so Find here selects
''' the match it found. Mono's whole-word search also misses a word before a full stop or a
''' comma, which Windows takes as word breaks, so Find here checks the word's edges itself.
''' </summary>
Public Class PadBox
    Inherits RichTextBox

    Public Overloads Function Find(ByVal str As String, ByVal start As Integer, ByVal options As RichTextBoxFinds) As Integer
        Dim wholeWord As Boolean = (options And RichTextBoxFinds.WholeWord) <> 0
        Dim index As Integer = MyBase.Find(str, start, options And Not RichTextBoxFinds.WholeWord)
        While wholeWord AndAlso index <> -1 AndAlso (InWord(index - 1) OrElse InWord(index + str.Length))
            index = MyBase.Find(str, index + 1, options And Not RichTextBoxFinds.WholeWord)
        End While
        If index <> -1 Then [Select](index, str.Length)
        Return index
    End Function

    Private Function InWord(ByVal position As Integer) As Boolean
        Return position >= 0 AndAlso position < TextLength AndAlso Char.IsLetterOrDigit(Text(position))
    End Function
End Class
