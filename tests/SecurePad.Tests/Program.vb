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
    ''' Starts the program with the given command line, runs the steps, if any, once Main is shown,
    ''' then closes Main. Returns whether Main was shown.
    ''' </summary>
    Function Start(ByVal steps As Action(Of Main), ByVal ParamArray args() As String) As Boolean
        Return Start(Nothing, steps, args)
    End Function

    ''' <summary>
    ''' As Start, with atStart run on the program's thread before it starts, to act on the windows
    ''' that Main's Load shows.
    ''' </summary>
    Function Start(ByVal atStart As Action, ByVal steps As Action(Of Main), ByVal ParamArray args() As String) As Boolean
        Dim failure As Exception = Nothing
        Dim shown As Boolean = False
        Messages = 0
        OnUiThread(Sub()
                       If atStart IsNot Nothing Then atStart()
                       'Main is up once its Load, with any dialog that it shows, is over
                       Dim app = Global.SecurePad.My.MyProject.Application
                       Dim up As Boolean = False
                       Dim watch As ApplicationServices.StartupEventHandler = Sub() AddHandler Global.SecurePad.My.MyProject.Forms.Main.Shown, Sub() up = True
                       AddHandler app.Startup, watch
                       WhenOpen(Function(f) up AndAlso TypeOf f Is Main,
                                Sub(f)
                                    shown = True
                                    Try
                                        If steps IsNot Nothing Then steps(CType(f, Main))
                                    Catch ex As Exception
                                        failure = ex
                                    End Try
                                    If Not f.IsDisposed Then f.Close()
                                End Sub)
                       app.ApplicationContext.MainForm = Nothing
                       app.Run(args)
                       RemoveHandler app.Startup, watch
                       'What a run leaves open or waiting must not reach the next one
                       For Each timer In Waiting.ToArray()
                           timer.Dispose()
                       Next
                       Waiting.Clear()
                       'Nor a quit that it posts to a Main closed in its Load, which no loop of its own takes
                       Application.DoEvents()
                       For Each form In Application.OpenForms.Cast(Of Form)().ToArray()
                           form.Dispose()
                       Next
                       'A closed dialog's default instance, as LoginForm1's, is hidden, not disposed
                       Dim forms = Global.SecurePad.My.MyProject.Forms
                       For Each defaultInstance In forms.GetType().GetProperties()
                           defaultInstance.SetValue(forms, Nothing)
                       Next
                   End Sub)
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
        Return shown
    End Function

    Private ReadOnly Work As New Concurrent.BlockingCollection(Of Action)
    Private UiThread As Thread

    ''' <summary>
    ''' Runs an action on the one thread that shows every window of the tests: under Mono, a program
    ''' whose Main is closed from inside a dialog ends only on the first thread that showed a window.
    ''' </summary>
    Private Sub OnUiThread(ByVal action As Action)
        If UiThread Is Nothing Then
            UiThread = New Thread(Sub()
                                      For Each item In Work.GetConsumingEnumerable()
                                          item()
                                      Next
                                  End Sub)
            UiThread.IsBackground = True
            UiThread.SetApartmentState(ApartmentState.STA)
            UiThread.Start()
        End If
        Dim done As New ManualResetEventSlim
        Work.Add(Sub()
                     Try
                         action()
                     Finally
                         done.Set()
                     End Try
                 End Sub)
        If Not done.Wait(60000) Then Throw New TimeoutException("SecurePad did not close.")
    End Sub

    Private ReadOnly Waiting As New List(Of Windows.Forms.Timer)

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
                                   Waiting.Remove(timer)
                                   act(form)
                               End Sub
        Waiting.Add(timer)
        timer.Start()
    End Sub

    ''' <summary>
    ''' Opens a dialog from its menu item, fills its boxes by name and value, and clicks Save; a
    ''' message box that Save brings is answered, and the dialog then cancelled.
    ''' </summary>
    Sub Save(ByVal item As ToolStripMenuItem, ByVal ParamArray boxesAndValues() As String)
        WhenOpen(Function(f) f.Controls.ContainsKey("Save"), Sub(f)
                                                                 For i As Integer = 0 To boxesAndValues.Length - 1 Step 2
                                                                     f.Controls(boxesAndValues(i)).Text = boxesAndValues(i + 1)
                                                                 Next
                                                                 Answer(DialogResult.OK)
                                                                 CType(f.Controls("Save"), Button).PerformClick()
                                                                 If f.Visible Then CType(f.Controls("Cancel"), Button).PerformClick()
                                                             End Sub)
        item.PerformClick()
    End Sub

    ''' <summary>
    ''' Clicks a box in Options, opened from the menu, and closes it.
    ''' </summary>
    Sub ClickOption(ByVal m As Main, ByVal box As Func(Of Options, CheckBox))
        WhenOpen(Of Options)(Sub(f)
                                 Click(box(f))
                                 f.Ok.PerformClick()
                             End Sub)
        m.OptionsToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>
    ''' Delivers a window message to a control, as the mouse or the keyboard sends it.
    ''' </summary>
    Sub Send(ByVal control As Control, ByVal msg As Integer, ByVal wParam As Integer)
        Dim wndProc As MethodInfo = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
        wndProc.Invoke(control, New Object() {Message.Create(control.Handle, msg, New IntPtr(wParam), New IntPtr(&H50005))})
    End Sub

    ''' <summary>
    ''' A left click: the button goes down and up over the control.
    ''' </summary>
    Sub Click(ByVal control As Control)
        Send(control, &H201, 1)
        Send(control, &H202, 0)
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
        Main.sPath = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar)
        File.Delete(Main.sPath & "\pad.db")
    End Sub
End Class
