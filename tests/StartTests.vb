''' <summary>
''' Checks how the main window starts through the shared FormTest helpers: on an empty folder, on a
''' saved database, on a malformed one, plus folder creation and the splash countdown. Tests that
''' need data write the database file under Folder before StartMainForm, so the form finds it while
''' starting.
''' </summary>
Public Class StartTests
    Inherits FormTest

    <Fact>
    Public Sub MainWindowCreatesBothFilesAndShowsTheRoot()
        Dim frm As MainForm = StartMainForm()

        Assert.True(File.Exists(Folder & StringLookup.GetString(-221895484)))
        Assert.True(File.Exists(Folder & StringLookup.GetString(-221895929)))
        ' Start is expected to produce both files under Folder and a single root node that stands
        ' for the database, tagged with its ID and selected.
        Assert.Equal(1, frm.TaskTree.Nodes.Count)
        Assert.Equal(AppState.nsDBTask.ID, frm.TaskTree.Nodes(0).Tag)
        Assert.Equal(StringLookup.GetString(-221895433), frm.TaskTree.Nodes(0).Text)
        Assert.Same(frm.TaskTree.Nodes(0), frm.TaskTree.SelectedNode)
        ' Seven images are expected; TaskTests relies on indices 1 to 3 for priority icons, so
        ' shrinking this list breaks those checks.
        Assert.Equal(7, frm.TreeImages.Images.Count)
        Assert.False(frm.DebugMenu.Visible)
    End Sub

    <Fact>
    Public Sub MainWindowLoadsTheTasksOfAnExistingFile()
        Dim db As New clsDATABASE With {.Name = "Plan"}
        ' Predecessor links a task to its parent. The database ID marks a top-level task, and a
        ' task ID nests it, giving root > Parent > Child.
        db.TaskAdd(New clsTASK With {.Predecessor = db.ID, .Subject = "Parent", .Priority = 1})
        db.TaskAdd(New clsTASK With {.Predecessor = db.Tasks(0).ID, .Subject = "Child", .Progress = 100})
        ' Saved before the form starts so the form finds this file when it loads.
        Assert.True(AppUtilities.SaveDatabase(Folder & StringLookup.GetString(-221895484), db))

        Dim frm As MainForm = StartMainForm()

        Dim root As TreeNode = frm.TaskTree.Nodes(0)
        Assert.Equal("Plan", root.Text)
        Assert.Equal("Parent", root.Nodes(0).Text)
        Assert.Equal("Child", root.Nodes(0).Nodes(0).Text)
        Assert.Equal(db.Tasks(1).ID, CType(root.Nodes(0).Nodes(0), TaskNode).GetID())
        Assert.Equal(db.Tasks(0).ID, CType(root.Nodes(0).Nodes(0), TaskNode).GetParentID())
    End Sub

    <Fact>
    Public Sub UnreadableDatabaseIsReportedAndKeepsAnEmptyTree()
        ' Unclosed XML makes loading fail. The OK answer is set beforehand so the error box can be
        ' answered while the form starts.
        File.WriteAllText(Folder & StringLookup.GetString(-221895484), "<DataBase><Tasks>")
        AnswerMessageBox(DialogResult.OK)

        Dim frm As MainForm = StartMainForm()

        Assert.Equal({StringLookup.GetString(-221893749)}, Captions)
        Assert.Equal(0, frm.TaskTree.Nodes(0).Nodes.Count)
    End Sub

    <Fact>
    Public Sub StartFoldersAreCreatedOnlyWhenMissing()
        Dim nested As String = Path.Combine(Folder, "client", "LOG")
        AppUtilities.EnsureDirectory(nested)
        File.WriteAllText(Path.Combine(nested, "kept"), "x")
        ' A second call on a folder that already exists must leave its contents alone.
        AppUtilities.EnsureDirectory(nested)

        Assert.True(File.Exists(Path.Combine(nested, "kept")))
        Assert.True(AppUtilities.IsSingleInstance())
    End Sub

    <Fact>
    Public Sub SplashClosesItselfAfterItsCountdown()
        Dim splash As New SplashForm
        splash.Show()
        Dim watch As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
        ' Pumps messages so the splash countdown can run. The 6000 ms cap ends the loop if the
        ' splash never closes, and the 2500 ms floor shows it did not close at once.
        While Not splash.IsDisposed AndAlso watch.ElapsedMilliseconds < 6000
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While

        Assert.True(splash.IsDisposed)
        Assert.InRange(watch.ElapsedMilliseconds, 2500, 6000)
    End Sub
End Class
