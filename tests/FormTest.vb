<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Base of the tests: each starts from fresh shared state, with its own folder for the data
''' files, and disposes the windows it left open.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar

    Protected Sub New()
        Directory.CreateDirectory(Folder)
        AppState.nsDebugMode = False
        AppState.configPATH = Folder
        AppState.nsFileToDBXML = Nothing
        AppState.nsFileToUserXML = Nothing
        AppState.nsDBTask = New clsDATABASE
        AppState.nsDBUser = New clsUSER
        AppState.nsTaskListForm = Nothing
        AppState.nsSelectedTask = String.Empty
        AppState.nsDragNode = Nothing
        AppState.nsDropNode = Nothing
        AppState.nsSearchCount = 0
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            f.Dispose()
        Next
        Directory.Delete(Folder, True)
    End Sub

    ''' <summary>
    ''' Opens the main window on this test's folder, as the start does after the splash.
    ''' </summary>
    Friend Function StartMainForm() As MainForm
        Dim frm As New MainForm
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>
    ''' Answers the next modal window whose type is named typeName: a Forms timer, which runs in
    ''' the dialog's own message loop, finds it and, a tick later, once its Load has run, hands it
    ''' to answer.
    ''' </summary>
    Protected Shared Sub WhenShown(ByVal typeName As String, ByVal answer As Action(Of Form))
        Dim timer As New Timer With {.Interval = 100}
        Dim tries As Integer = 0
        Dim seen As Form = Nothing
        AddHandler timer.Tick,
            Sub()
                tries += 1
                If seen IsNot Nothing Then
                    timer.Dispose()
                    answer(seen)
                    Return
                End If
                seen = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso f.GetType().Name = typeName)
                If tries > 100 Then timer.Dispose()
            End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' Answers the next message box with result and keeps its caption in Captions.
    ''' </summary>
    Protected Sub AnswerMessageBox(ByVal result As DialogResult)
        WhenShown("MessageBoxForm", Sub(f)
                                        Captions.Add(f.Text)
                                        f.DialogResult = result
                                    End Sub)
    End Sub

    Protected ReadOnly Captions As New List(Of String)

    ''' <summary>
    ''' Pumps messages until condition holds or the time (two seconds unless given) has passed,
    ''' for what the window manager or the printer does in its own time.
    ''' </summary>
    Friend Shared Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal milliseconds As Integer = 2000) As Boolean
        Dim watch As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
        While Not condition() AndAlso watch.ElapsedMilliseconds < milliseconds
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return condition()
    End Function

    ''' <summary>
    ''' Calls a handler or an event raiser that is not public, as the control itself would.
    ''' </summary>
    Friend Shared Sub Raise(ByVal target As Object, ByVal method As String, ParamArray args As Object())
        target.GetType().GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(target, args)
    End Sub

    Friend Shared Function Find(ByVal tv As TreeView, ByVal text As String) As TaskNode
        Return AppUtilities.GetAllNodes(CType(tv.Nodes(0), TaskNode)).First(Function(n) n.Text = text)
    End Function
End Class
