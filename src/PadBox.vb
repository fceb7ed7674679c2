''' <summary>
''' The editor's text box. Under Mono, RichTextBox.Find returns the index of a match without
''' selecting it as Windows does; Find and Replace rely on that selection, so Find here selects
''' the match it found.
''' </summary>
Public Class PadBox
    Inherits RichTextBox

    Public Overloads Function Find(ByVal str As String, ByVal start As Integer, ByVal options As RichTextBoxFinds) As Integer
        Dim index As Integer = MyBase.Find(str, start, options)
        If index <> -1 Then [Select](index, str.Length)
        Return index
    End Function
End Class
