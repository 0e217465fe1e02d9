''' <summary>
''' Drives the main window's debug menu, About box and unhandled-error handler through their own
''' handlers and checks what each window shows. StartInDebugMode saves a plan of two tasks, Beta
''' under Alpha, into the test's folder, sets the debug flag and opens MainForm, so every debug view
''' starts from that data. Windows that a click opens without blocking are fetched with Opened.
''' Modal windows block the click until they close, so their answers are registered with WhenShown
''' before the click. The task, list and chart view tests end by closing the view and checking that
''' it was disposed.
''' </summary>
Public Class DebugTests
    Inherits FormTest

    ''' <summary>
    ''' The main window in debug mode, on a saved plan of a task with a subtask.
    ''' </summary>
    Private Function StartInDebugMode() As MainForm
        Dim db As New clsDATABASE With {.Name = "Plan"}
        ' Predecessor holds the database's own ID for a top-level task and the parent task's ID
        ' for a subtask.
        db.TaskAdd(New clsTASK With {.Predecessor = db.ID, .Subject = "Alpha"})
        db.TaskAdd(New clsTASK With {.Predecessor = db.Tasks(0).ID, .Subject = "Beta"})
        ' This is saved under the same string-table name as in PrintTests. The checks on Alpha and
        ' Beta rely on MainForm loading this file when it opens.
        AppUtilities.SaveDatabase(Folder & StringLookup.GetString(-221895484), db)
        AppState.nsDebugMode = True
        Dim frm As MainForm = StartMainForm()
        Assert.True(frm.DebugMenu.Visible)
        Return frm
    End Function

    Private Shared Function Opened(Of T As Form)() As T
        Application.DoEvents()
        ' Single fails the test if the click opened no window of that type, or more than one.
        Return Application.OpenForms.OfType(Of T).Single()
    End Function

    <Fact>
    Public Sub TasksViewListsEveryTaskAndIsReleasedOnClose()
        Dim frm As MainForm = StartInDebugMode()
        frm.DebugTasksMenuItem.PerformClick()

        Dim view As TaskLogForm = Opened(Of TaskLogForm)()
        ' The expected IDs come from the database the window loaded, since the test does not keep
        ' the saved tasks.
        Dim tasks As List(Of clsTASK) = AppState.nsDBTask.Tasks
        Dim nl As String = Environment.NewLine
        Assert.Equal("0: Alpha" & nl & "ID: " & tasks(0).ID & nl & "PREDECESSOR: " & tasks(0).Predecessor & nl & nl &
                     "1: Beta" & nl & "ID: " & tasks(1).ID & nl & "PREDECESSOR: " & tasks(1).Predecessor & nl & nl, view.tbOUTPUT.Text)
        view.Close()
        Assert.True(view.IsDisposed)
    End Sub

    <Fact>
    Public Sub ListViewHasOneRowPerTaskAndIsReleasedOnClose()
        Dim frm As MainForm = StartInDebugMode()
        frm.DebugListMenuItem.PerformClick()

        Dim view As TaskListForm = Opened(Of TaskListForm)()
        ' The grid's placeholder row for new entries is left out, so the count is of tasks only.
        Dim rows = view.dgvLIST.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).ToList()
        Assert.Equal(2, rows.Count)
        Dim beta As clsTASK = AppState.nsDBTask.Tasks(1)
        Assert.Equal({beta.ID, beta.Predecessor, "Beta"}, {rows(1).Cells("ID").Value, rows(1).Cells("Predecessor").Value, rows(1).Cells("Subject").Value})
        view.Close()
        Assert.True(view.IsDisposed)
    End Sub

    <Fact>
    Public Sub XmlViewsShowTheFilesAndSaveWritesTheEditBack()
        Dim frm As MainForm = StartInDebugMode()
        frm.DebugUserXmlMenuItem.PerformClick()
        Dim userView As TextPrintForm = Opened(Of TextPrintForm)()
        ' Line endings and trailing whitespace are normalised on both sides, so only the content
        ' must match.
        Assert.Equal(File.ReadAllText(AppState.nsFileToUserXML).Replace(vbCrLf, vbLf).TrimEnd(), userView.tbOUTPUT.Text.Replace(vbCrLf, vbLf).TrimEnd())
        userView.Dispose()

        frm.DebugXmlMenuItem.PerformClick()
        Dim view As TextPrintForm = Opened(Of TextPrintForm)()
        Assert.Contains("<Subject>Beta</Subject>", view.tbOUTPUT.Text)
        view.tbOUTPUT.Text = view.tbOUTPUT.Text.Replace("<Subject>Beta</Subject>", "<Subject>Gamma</Subject>")
        ' This is registered before the click, because the save's message box is modal and
        ' PerformClick returns only once it has been answered.
        AnswerMessageBox(DialogResult.OK)
        view.BtSAVE.PerformClick()

        Assert.Equal({"SAVED"}, Captions)
        Dim db As New clsDATABASE
        Assert.True(AppUtilities.LoadDatabase(AppState.nsFileToDBXML, db))
        Assert.Equal("Gamma", db.Tasks(1).Subject)

        ' A file that another holds locked is reported, not thrown.
        Using lock As New FileStream(AppState.nsFileToDBXML, FileMode.Open, FileAccess.Read, FileShare.None)
            AnswerMessageBox(DialogResult.OK)
            view.BtSAVE.PerformClick()
        End Using
        Assert.Equal({"SAVED", "PROBLEM"}, Captions)
    End Sub

    <Fact>
    Public Sub GanttViewDrawsBothRangeBarSeries()
        Dim frm As MainForm = StartInDebugMode()
        frm.DebugGanttMenuItem.PerformClick()

        Dim view As ChartForm = Opened(Of ChartForm)()
        Assert.Equal(6, view.CRT.Series("Appointment Incomplete").Points.Count)
        Assert.Equal(4, view.CRT.Series("Appointment Completed").Points.Count)
        Using picture As New Bitmap(view.CRT.Width, view.CRT.Height)
            view.CRT.DrawToBitmap(picture, New Rectangle(Point.Empty, picture.Size))
            Dim colours As New HashSet(Of Integer)
            For x As Integer = 0 To picture.Width - 1 Step 2
                For y As Integer = 0 To picture.Height - 1 Step 2
                    colours.Add(picture.GetPixel(x, y).ToArgb())
                Next
            Next
            ' This is the colour the stub chart gives its first series when that series has no
            ' Color of its own.
            Assert.Contains(Color.FromArgb(65, 140, 240).ToArgb(), colours)
        End Using
        view.Close()
        Assert.True(view.IsDisposed)
    End Sub

    <Fact>
    Public Sub AboutShowsTheLogoAndBothTexts()
        Dim frm As MainForm = StartMainForm()
        ' The About box is modal, so its contents are copied into these locals from the callback
        ' before it closes.
        Dim tabs As Integer, logo As Image = Nothing, credits As String = Nothing, eula As String = Nothing
        WhenShown("AboutForm", Sub(f)
                                   Dim about As AboutForm = CType(f, AboutForm)
                                   tabs = about.MainTabControl.TabPages.Count
                                   logo = about.LogoBox.Image
                                   credits = about.CreditsText.Rtf
                                   eula = about.EulaText.Rtf
                                   about.Close()
                               End Sub)
        frm.AboutMenuItem.PerformClick()

        Assert.Equal(3, tabs)
        Assert.NotNull(logo)
        Assert.StartsWith("{\rtf", credits)
        Assert.StartsWith("{\rtf", eula)
    End Sub

    <Fact>
    Public Sub UnhandledErrorIsShownWithItsTextAndTheProgramExits()
        Dim shown As String = Nothing
        WhenShown("ErrorReportForm", Sub(f)
                                         shown = CType(f, ErrorReportForm).rtbDETAILS.Text
                                         f.Close()
                                     End Sub)
        ' The handler is private to Program, so it is fetched by reflection and called as the
        ' thread-exception event would call it.
        Dim handler As Reflection.MethodInfo = GetType(Program).GetMethod("Thread_ThreadException", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
        Dim other As New Form
        ' A second open window, which the test expects to be disposed once the error report has
        ' closed.
        other.Show()

        handler.Invoke(Nothing, {Nothing, New Threading.ThreadExceptionEventArgs(New InvalidOperationException("Broken plan"))})
        Application.DoEvents()

        Assert.Contains("Exception occurred: Broken plan", shown)
        Assert.True(other.IsDisposed)
    End Sub
End Class
