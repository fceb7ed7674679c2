Imports System.Data.SQLite

Public Class EditKey

    Private Sub EditKey_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

End Class
