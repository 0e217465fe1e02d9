''' <summary>
''' Drives the task tree of MainForm from end to end: add, edit, delete, drag and drop, search,
''' reload, closing with saved state, hiding to the tray and switching monitors. Each test checks
''' both the tree and what was written to the database file. Editor dialogs and message boxes are
''' answered by handlers registered before the click that opens them, so every action runs without a
''' user. StartWithTasks builds the shared chain root &gt; Alpha &gt; Beta &gt; Gamma, with Alpha at
''' high priority. SavedTasks rereads the file, so assertions see what reached disk.
''' </summary>
Public Class TaskTests
    Inherits FormTest

    ''' <summary>
    ''' Fills the task editor that the next action opens and accepts it.
    ''' </summary>
    Private Shared Sub FillEditor(ByVal subject As String, Optional ByVal high As Boolean = False, Optional ByVal progress As Integer = -1)
        ' Callers register this before the click that opens the editor. A negative progress leaves
        ' the progress control as the editor set it.
        WhenShown("TaskEditForm", Sub(f)
                                      Dim editor As TaskEditForm = CType(f, TaskEditForm)
                                      editor.tbSUBJECT.Text = subject
                                      If high Then editor.rbPRIORITY_H.Checked = True
                                      If progress >= 0 Then editor.tbPROGRESS.Value = progress
                                      editor.btACCEPT.PerformClick()
                                  End Sub)
    End Sub

    ''' <summary>
    ''' Loads a fresh clsDATABASE from the XML path held in AppState, so checks see what was
    ''' persisted rather than the in-memory tasks.
    ''' </summary>
    Private Function SavedTasks() As List(Of clsTASK)
        Dim db As New clsDATABASE
        Assert.True(AppUtilities.LoadDatabase(AppState.nsFileToDBXML, db))
        Return db.Tasks
    End Function

    ''' <summary>
    ''' Each FillEditor call comes just before the click it serves. Alpha is made with NewTaskButton
    ''' while the root is selected, as it is after start. Beta and Gamma are made with AddMenuItem
    ''' on the node selected just before, which yields the chain root &gt; Alpha &gt; Beta &gt;
    ''' Gamma.
    ''' </summary>
    Private Function StartWithTasks() As MainForm
        Dim frm As MainForm = StartMainForm()
        FillEditor("Alpha", high:=True)
        frm.NewTaskButton.PerformClick()
        frm.TaskTree.SelectedNode = Find(frm.TaskTree, "Alpha")
        FillEditor("Beta")
        frm.AddMenuItem.PerformClick()
        frm.TaskTree.SelectedNode = Find(frm.TaskTree, "Beta")
        FillEditor("Gamma")
        frm.AddMenuItem.PerformClick()
        Return frm
    End Function

    <Fact>
    Public Sub NewTaskGoesUnderTheSelectedTaskAndIsSaved()
        Dim frm As MainForm = StartWithTasks()

        Dim alpha As TaskNode = Find(frm.TaskTree, "Alpha")
        Assert.Same(frm.TaskTree.Nodes(0), alpha.Parent)
        ' Alpha is high priority, so it gets image 1 and bold. Beta keeps the editor's default
        ' priority and gets image 2, the same image as priority 0 in
        ' PrioritiesGiveImageColourAndFont.
        Assert.Equal(1, alpha.ImageIndex)
        Assert.True(alpha.NodeFont.Bold)
        Dim beta As TaskNode = Find(frm.TaskTree, "Beta")
        Assert.Same(alpha, beta.Parent)
        Assert.Equal(2, beta.ImageIndex)
        Assert.Same(beta, Find(frm.TaskTree, "Gamma").Parent)
        ' Saved order follows creation order, and Beta's Predecessor is Alpha's ID, so the file
        ' keeps the hierarchy.
        Assert.Equal({"Alpha", "Beta", "Gamma"}, SavedTasks().Select(Function(t) t.Subject))
        Assert.Equal(alpha.GetID(), SavedTasks()(1).Predecessor)
    End Sub

    <Fact>
    Public Sub EmptySubjectIsRefusedAndTheEditorStaysOpen()
        Dim frm As MainForm = StartMainForm()
        Dim stillOpen As Boolean
        Dim boxColor As Color
        WhenShown("TaskEditForm", Sub(f)
                                      Dim editor As TaskEditForm = CType(f, TaskEditForm)
                                      ' Accepting with an empty subject must leave the editor open
                                      ' and mark the subject box red. The editor is then closed
                                      ' here because accepting did not close it.
                                      editor.btACCEPT.PerformClick()
                                      stillOpen = editor.Visible AndAlso Not editor.IsDisposed
                                      boxColor = editor.tbSUBJECT.BackColor
                                      editor.Close()
                                  End Sub)
        frm.NewTaskButton.PerformClick()

        Assert.True(stillOpen)
        Assert.Equal(Color.Red, boxColor)
        Assert.Empty(AppState.nsDBTask.Tasks)
    End Sub

    <Fact>
    Public Sub EditChangesTheTaskInPlaceAndStrikesOutDoneTasks()
        Dim frm As MainForm = StartWithTasks()
        frm.TaskTree.SelectedNode = Find(frm.TaskTree, "Beta")
        ' Progress 100 is what strikes the node out, and high priority adds bold. The later count
        ' of 3 shows the edit changed the task rather than adding one.
        FillEditor("Beta done", high:=True, progress:=100)
        frm.OpenMenuItem.PerformClick()

        Dim beta As TaskNode = Find(frm.TaskTree, "Beta done")
        Assert.True(beta.NodeFont.Strikeout)
        Assert.True(beta.NodeFont.Bold)
        Assert.Same(beta, Find(frm.TaskTree, "Gamma").Parent)
        Dim saved As clsTASK = SavedTasks().Single(Function(t) t.ID = beta.GetID())
        Assert.Equal("Beta done", saved.Subject)
        Assert.Equal(1, saved.Priority)
        Assert.Equal(100, saved.Progress)
        Assert.Equal(3, SavedTasks().Count)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheTaskWithItsSubtasksOnlyAfterYes()
        Dim frm As MainForm = StartWithTasks()
        frm.TaskTree.SelectedNode = Find(frm.TaskTree, "Beta")
        ' With No, all three tasks must remain. Beta is selected again before the Yes attempt.
        AnswerMessageBox(DialogResult.No)
        frm.DeleteMenuItem.PerformClick()
        Assert.Equal(3, AppState.nsDBTask.Tasks.Count)

        frm.TaskTree.SelectedNode = Find(frm.TaskTree, "Beta")
        AnswerMessageBox(DialogResult.Yes)
        frm.DeleteMenuItem.PerformClick()

        ' Yes removes Beta and its child Gamma from both the file and the tree. GetAllNodes from
        ' the root then counts the root and Alpha, which gives 2.
        Assert.Equal({"Alpha"}, SavedTasks().Select(Function(t) t.Subject))
        Assert.Empty(Find(frm.TaskTree, "Alpha").Nodes)
        Assert.Equal(2, AppUtilities.GetAllNodes(CType(frm.TaskTree.Nodes(0), TaskNode)).Count)
    End Sub

    <Fact>
    Public Sub RootHasNoTreeMenu()
        Dim frm As MainForm = StartWithTasks()
        For Each node As TreeNode In {frm.TaskTree.Nodes(0), Find(frm.TaskTree, "Alpha")}
            ' Right-clicking a point 5 pixels inside a node selects it. Only a node with a parent,
            ' which excludes the root, gets the context menu.
            Dim p As Point = node.Bounds.Location + New Size(5, 5)
            Raise(frm.TaskTree, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, p.X, p.Y, 0))
            Assert.Same(node, frm.TaskTree.SelectedNode)
            Assert.Equal(node.Parent IsNot Nothing, frm.TaskTree.ContextMenuStrip IsNot Nothing)
        Next
    End Sub

    Private Sub Drop(ByVal frm As MainForm, ByVal dragged As TaskNode, ByVal target As TaskNode)
        ' The dragged node is put in AppState.nsDragNode and also cloned into the data object.
        ' DragEventArgs uses screen coordinates, hence PointToScreen on a point 5 pixels inside
        ' the target.
        AppState.nsDragNode = dragged
        Dim p As Point = frm.TaskTree.PointToScreen(target.Bounds.Location + New Size(5, 5))
        Raise(frm.TaskTree, "OnDragDrop", New DragEventArgs(New DataObject(dragged.Clone()), 0, p.X, p.Y, DragDropEffects.Move, DragDropEffects.Move))
    End Sub

    <Fact>
    Public Sub DraggingOverATaskOffersAMove()
        Dim frm As MainForm = StartWithTasks()
        Dim target As TaskNode = Find(frm.TaskTree, "Alpha")
        Dim p As Point = frm.TaskTree.PointToScreen(target.Bounds.Location + New Size(5, 5))
        ' Effect starts at None, so the assertion shows the handler itself chose Move. Hovering
        ' over the target also selects it.
        Dim e As New DragEventArgs(New DataObject(Find(frm.TaskTree, "Gamma").Clone()), 0, p.X, p.Y, DragDropEffects.Move, DragDropEffects.None)

        Raise(frm.TaskTree, "OnDragOver", e)

        Assert.Equal(DragDropEffects.Move, e.Effect)
        Assert.Same(target, frm.TaskTree.SelectedNode)
    End Sub

    <Fact>
    Public Sub DroppingATaskOnAnotherMakesItAChildAfterYes()
        Dim frm As MainForm = StartWithTasks()
        Dim alphaID As String = Find(frm.TaskTree, "Alpha").GetID()
        ' Yes confirms the move. Afterwards both the file and the node name Alpha as Gamma's
        ' parent, and nsDragNode is cleared.
        AnswerMessageBox(DialogResult.Yes)

        Drop(frm, Find(frm.TaskTree, "Gamma"), Find(frm.TaskTree, "Alpha"))

        Assert.Equal(alphaID, SavedTasks().Single(Function(t) t.Subject = "Gamma").Predecessor)
        Assert.Equal(alphaID, Find(frm.TaskTree, "Gamma").GetParentID())
        Assert.Null(AppState.nsDragNode)
    End Sub

    <Fact>
    Public Sub DroppingOntoItselfOrItsSubtaskIsRefused()
        Dim frm As MainForm = StartWithTasks()
        Dim before As String = File.ReadAllText(AppState.nsFileToDBXML)
        AnswerMessageBox(DialogResult.OK)
        ' Alpha dropped onto its grandchild Gamma and Beta dropped onto itself are both refused
        ' with the same message box, answered OK, and the file stays exactly the same.
        Drop(frm, Find(frm.TaskTree, "Alpha"), Find(frm.TaskTree, "Gamma"))
        AnswerMessageBox(DialogResult.OK)
        Drop(frm, Find(frm.TaskTree, "Beta"), Find(frm.TaskTree, "Beta"))

        Assert.Equal({StringLookup.GetString(-221893749), StringLookup.GetString(-221893749)}, Captions)
        Assert.Equal(before, File.ReadAllText(AppState.nsFileToDBXML))
    End Sub

    <Fact>
    Public Sub MoveRulesRefuseTheRootItselfAndOwnSubtasks()
        Dim frm As MainForm = StartWithTasks()
        Dim root As TaskNode = CType(frm.TaskTree.Nodes(0), TaskNode)
        Dim alpha As TaskNode = Find(frm.TaskTree, "Alpha")
        Dim beta As TaskNode = Find(frm.TaskTree, "Beta")
        Dim gamma As TaskNode = Find(frm.TaskTree, "Gamma")

        ' Arguments are tree, dragged node, target. The root can't move, and no node can go onto
        ' itself or into its own subtree. Moving Gamma onto its ancestor Alpha, or Beta onto the
        ' root, is allowed.
        Assert.False(AppUtilities.CanMoveNode(frm.TaskTree, root, alpha))
        Assert.False(AppUtilities.CanMoveNode(frm.TaskTree, beta, beta))
        Assert.False(AppUtilities.CanMoveNode(frm.TaskTree, alpha, beta))
        Assert.False(AppUtilities.CanMoveNode(frm.TaskTree, alpha, gamma))
        Assert.True(AppUtilities.CanMoveNode(frm.TaskTree, gamma, alpha))
        Assert.True(AppUtilities.CanMoveNode(frm.TaskTree, beta, root))
    End Sub

    <Fact>
    Public Sub SearchMarksMatchesBelowTheRootAndCountsThem()
        Dim frm As MainForm = StartWithTasks()
        ' 'AMM' finds only Gamma, so matching ignores case. 'A' then counts 3, all three tasks
        ' below the root. Pressing Enter in the box runs the same search as the button, and an
        ' empty search clears the label and turns the nodes white again.
        frm.SearchTextBox.Text = "AMM"
        frm.SearchButton.PerformClick()

        Assert.Equal(Color.Red, Find(frm.TaskTree, "Gamma").BackColor)
        Assert.NotEqual(Color.Red, Find(frm.TaskTree, "Alpha").BackColor)
        Assert.Equal(StringLookup.GetString(-221896123) & "1", frm.MessageLabel2.Text)

        frm.SearchTextBox.Text = "A"
        Raise(frm, "SearchTextBox_KeyPress", frm.SearchTextBox, New KeyPressEventArgs(ChrW(13)))
        Assert.Equal(StringLookup.GetString(-221896123) & "3", frm.MessageLabel2.Text)

        frm.SearchTextBox.Text = String.Empty
        frm.SearchButton.PerformClick()
        Assert.Equal(String.Empty, frm.MessageLabel2.Text)
        Assert.Equal(Color.White, Find(frm.TaskTree, "Gamma").BackColor)
    End Sub

    <Fact>
    Public Sub SearchWithoutMatchOffersANewTaskUnderTheRoot()
        Dim frm As MainForm = StartWithTasks()
        frm.TaskTree.SelectedNode = Find(frm.TaskTree, "Beta")
        ' Delta matches nothing, so the Yes answer accepts the offer of a new task. The editor is
        ' accepted without typing, which an empty subject would block, so it opens with a subject
        ' already filled in. The new task lands under the root even though Beta was selected.
        frm.SearchTextBox.Text = "Delta"
        AnswerMessageBox(DialogResult.Yes)
        WhenShown("TaskEditForm", Sub(f) CType(f, TaskEditForm).btACCEPT.PerformClick())
        frm.SearchButton.PerformClick()

        Assert.Same(frm.TaskTree.Nodes(0), Find(frm.TaskTree, "delta").Parent)
        Assert.Equal(4, SavedTasks().Count)
    End Sub

    <Fact>
    Public Sub ClosingAfterYesSavesTheTreeStateAndTheNextStartRestoresIt()
        Dim frm As MainForm = StartWithTasks()
        Find(frm.TaskTree, "Alpha").Expand()
        Find(frm.TaskTree, "Beta").Collapse()
        frm.TaskTree.SelectedNode = Find(frm.TaskTree, "Beta")
        Dim userFile As String = File.ReadAllText(AppState.nsFileToUserXML)
        ' No cancels the close, so the window stays open and the user file is unchanged.
        AnswerMessageBox(DialogResult.No)
        frm.Close()
        Assert.True(frm.Visible)
        Assert.Equal(userFile, File.ReadAllText(AppState.nsFileToUserXML))

        AnswerMessageBox(DialogResult.Yes)
        frm.Close()
        Assert.True(frm.IsDisposed OrElse Not frm.Visible)

        ' AppState is reset to fresh objects so the second start can restore expansion and
        ' selection only from the saved files.
        AppState.nsDBTask = New clsDATABASE
        AppState.nsDBUser = New clsUSER
        AppState.nsSelectedTask = String.Empty
        Dim again As MainForm = StartMainForm()
        Assert.True(Find(again.TaskTree, "Alpha").IsExpanded)
        Assert.False(Find(again.TaskTree, "Beta").IsExpanded)
        Assert.Equal("Beta", again.TaskTree.SelectedNode.Text)
    End Sub

    <Fact>
    Public Sub ReloadKeepsExpansionAndSelectionAndTheClockRenews()
        Dim frm As MainForm = StartWithTasks()
        Find(frm.TaskTree, "Alpha").Expand()
        Find(frm.TaskTree, "Beta").Collapse()
        frm.TaskTree.SelectedNode = Find(frm.TaskTree, "Alpha")

        ' Reload must keep Alpha expanded, Beta collapsed and Alpha selected. The timer must run
        ' every 30000 ms.
        frm.ReloadMenuItem.PerformClick()

        Assert.True(Find(frm.TaskTree, "Alpha").IsExpanded)
        Assert.False(Find(frm.TaskTree, "Beta").IsExpanded)
        Assert.Equal("Alpha", frm.TaskTree.SelectedNode.Text)
        Assert.True(frm.RefreshTimer.Enabled)
        Assert.Equal(30000, frm.RefreshTimer.Interval)
        ' The label is cleared before raising Tick, so the date check shows that the tick rewrote
        ' it.
        frm.DateTimeLabel.Text = String.Empty
        Raise(frm.RefreshTimer, "OnTick", EventArgs.Empty)
        Assert.StartsWith(Date.Now.ToShortDateString(), frm.DateTimeLabel.Text)
    End Sub

    <Fact>
    Public Sub HideMinimisesAndTheTrayIconRestoresMaximised()
        Dim frm As MainForm = StartMainForm()
        ' The window starts maximised, Hide minimises it, and a left click on the tray icon
        ' restores it to maximised.
        Assert.True(WaitFor(Function() frm.WindowState = FormWindowState.Maximized))
        frm.HideButton.PerformClick()
        Assert.True(WaitFor(Function() frm.WindowState = FormWindowState.Minimized))

        Raise(frm, "TrayIcon_MouseDown", frm.TrayIcon, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))

        Assert.True(WaitFor(Function() frm.WindowState = FormWindowState.Maximized))
    End Sub

    <Fact>
    Public Sub MonitorButtonShowsOnlyWithScreensToMoveTo()
        Dim frm As MainForm = StartMainForm()
        ' The button shows only when there is more than one screen. With one screen the click
        ' keeps the window on screen 0, so the check holds on both setups, and the button text
        ' becomes 1 in either case.
        Assert.Equal(Screen.AllScreens.Length > 1, frm.MonitorButton.Visible)

        Raise(frm, "MonitorButton_Click", frm.MonitorButton, EventArgs.Empty)

        Dim target As Rectangle = Screen.AllScreens(If(Screen.AllScreens.Length > 1, 1, 0)).WorkingArea
        Assert.True(WaitFor(Function() frm.WindowState = FormWindowState.Maximized))
        Assert.True(target.IntersectsWith(frm.Bounds))
        Assert.Equal("1", frm.MonitorButton.Text)
    End Sub
End Class

Public Class TaskRuleTests
    Inherits FormTest

    <Fact>
    Public Sub PrioritiesGiveImageColourAndFont()
        Dim db As clsDATABASE = AppState.nsDBTask
        ' Priorities -1, 0, 1 and 5 give images 3, 2, 1 and -1. Only priority -1 gets gray text,
        ' only 1 gets bold, and 5 gets no font at all. BuildTaskTree is expected to return False
        ' with these four tasks.
        For Each priority As Integer In {-1, 0, 1, 5}
            db.TaskAdd(New clsTASK With {.Predecessor = db.ID, .Subject = CStr(priority), .Priority = priority})
        Next
        Dim root As New TaskNode(db.ID, String.Empty, "root")

        Assert.False(AppUtilities.BuildTaskTree(db.ID, root))

        Dim low As TreeNode = root.Nodes(0), normal As TreeNode = root.Nodes(1), high As TreeNode = root.Nodes(2), other As TreeNode = root.Nodes(3)
        Assert.Equal({3, 2, 1, -1}, {low.ImageIndex, normal.ImageIndex, high.ImageIndex, other.ImageIndex})
        Assert.Equal(Color.Gray, low.ForeColor)
        Assert.False(normal.NodeFont.Bold)
        Assert.True(high.NodeFont.Bold)
        Assert.Null(other.NodeFont)
    End Sub

    <Fact>
    Public Sub TaskDelRemovesOnlyTheTaskWithThatID()
        Dim db As New clsDATABASE
        Dim a As New clsTASK, b As New clsTASK
        db.TaskAdd(a)
        db.TaskAdd(b)

        ' An unknown ID is ignored without error, and deleting a leaves only b.
        db.TaskDel("unknown")
        db.TaskDel(a.ID)

        Assert.Equal({b}, db.Tasks)
    End Sub
End Class
