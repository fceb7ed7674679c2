Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts SecurePad as its executable does, through My.Application, and acts on its windows from
''' inside the message loops that show them.
''' </summary>
Public Module Program
    ''' <summary>
    ''' How many message boxes have been answered since Start.
    ''' </summary>
    Public Messages As Integer

    ''' <summary>
    ''' Starts the program on a thread of its own with the given command line, runs the steps, if
    ''' any, once Main is shown, then closes Main. Returns whether Main was shown.
    ''' </summary>
    Function Start(ByVal steps As Action(Of Main), ByVal ParamArray args() As String) As Boolean
        Dim failure As Exception = Nothing
        Dim shown As Boolean = False
        Messages = 0
        Dim thread As New Thread(Sub()
                                     WhenOpen(Of Main)(Sub(m)
                                                           shown = True
                                                           Try
                                                               If steps IsNot Nothing Then steps(m)
                                                           Catch ex As Exception
                                                               failure = ex
                                                           End Try
                                                           m.Close()
                                                       End Sub)
                                     Global.SecurePad.My.MyProject.Application.Run(args)
                                 End Sub)
        thread.IsBackground = True
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        If Not thread.Join(60000) Then Throw New TimeoutException("SecurePad did not close.")
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
        Return shown
    End Function

    ''' <summary>
    ''' Acts once on the first shown form of type T, from the message loop that shows it.
    ''' </summary>
    Sub WhenOpen(Of T As Form)(ByVal act As Action(Of T))
        WhenOpen(Function(f) TypeOf f Is T, Sub(f) act(CType(f, T)))
    End Sub

    Sub WhenOpen(ByVal accepts As Func(Of Form, Boolean), ByVal act As Action(Of Form))
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim form As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso accepts(f))
                                   If form Is Nothing Then Return
                                   timer.Dispose()
                                   act(form)
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' Answers the next message box, counting it in Messages.
    ''' </summary>
    Sub Answer(ByVal result As DialogResult)
        WhenOpen(Function(f) f.GetType().Name = "MessageBoxForm", Sub(f)
                                                                      Messages += 1
                                                                      f.DialogResult = result
                                                                  End Sub)
    End Sub

    ''' <summary>
    ''' Names a file in the next Open or Save dialog and accepts it.
    ''' </summary>
    Sub Choose(ByVal fileName As String)
        WhenOpen(Function(f) f.Text = "Open" OrElse f.Text = "Save As", Sub(f)
                                                                            f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                                                                            f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
                                                                        End Sub)
    End Sub

    ''' <summary>
    ''' The rows of a table in pad.db, each as its values joined by "|".
    ''' </summary>
    Function Rows(ByVal table As String) As String()
        Dim result As New List(Of String)
        Using connection As New Data.SQLite.SQLiteConnection("Data Source=" & Main.sPath & "\pad.db;")
            connection.Open()
            Using reader = New Data.SQLite.SQLiteCommand("SELECT * FROM " & table, connection).ExecuteReader()
                While reader.Read()
                    result.Add(String.Join("|", Enumerable.Range(0, reader.FieldCount).Select(Function(i) reader.GetValue(i))))
                End While
            End Using
        End Using
        Return result.ToArray()
    End Function
End Module

''' <summary>
''' Each test begins without pad.db, in the test's own folder.
''' </summary>
Public MustInherit Class PadTest
    Protected Sub New()
        Main.sPath = Path.GetDirectoryName(GetType(PadTest).Assembly.Location)
        File.Delete(Main.sPath & "\pad.db")
    End Sub
End Class
