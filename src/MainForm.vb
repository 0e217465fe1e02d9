' Main window: loads the task database and per-user state from XML files under
' AppState.configPATH, shows the tasks as a tree of TaskNode items, and routes editing, adding,
' deleting, searching, printing and drag-and-drop moves through AppUtilities and the shared
' AppState. Most changes follow one cycle: store the expanded nodes and the selected task in
' AppState.nsDBUser, rebuild the tree with RefreshTree, then restore expansion and selection from
' what was stored. AfterSelect keeps AppState.nsSelectedTask current, and closing or dragging
' reads it. Two private counters track which monitor the window is placed on.
Imports bririRex.QUAVEVIO.clsCLASSES

Friend Class MainForm

    ' переменные для расчета позиции окна
    Private nsScreen_Current As Integer = 0    ' 0 - номер монитора по умолчанию
    ''' <summary>
    ''' Stays 0 with a single monitor; with several it cycles through 1..nsScreen_Cnt, because both
    ''' RefreshScreenPosition and MonitorButton_Click wrap it back to 1.
    ''' </summary>
    Private nsScreen_Cnt As Integer = 0       ' общее число мониторов

    ''' <summary>
    ''' Recounts the monitors, moves the window to screen 1 when there is more than one, and labels
    ''' MonitorButton with the number the next click will move to.
    ''' </summary>
    Private Sub RefreshScreenPosition()

        ' запомним число мониторов
        nsScreen_Cnt = Screen.AllScreens.Length
        If nsScreen_Cnt > 1 Then
            MonitorButton.Visible = True
            nsScreen_Current = 1
            ' только после определения графических адаптеров
            ' можно обратиться к их свойствам
            AppUtilities.ShowFormOnScreen(nsScreen_Current, Me)
        Else
            MonitorButton.Visible = False
        End If

        Dim sMONITOR_Current As Integer = 0
        ' Worked example: with two screens the current value is 1, so the label shows 2. With one
        ' screen the current value is 0, so the label shows 1 and the button stays hidden.
        sMONITOR_Current = nsScreen_Current + 1
        If sMONITOR_Current > nsScreen_Cnt Then sMONITOR_Current = 1
        MonitorButton.Text = sMONITOR_Current.ToString
        MonitorButton.ToolTipText = StringLookup.GetString(-221895501) & sMONITOR_Current.ToString

    End Sub

    ''' <summary>
    ''' Adapter with the EventHandler signature, so RefreshScreenPosition can be attached to
    ''' SystemEvents.DisplaySettingsChanged.
    ''' </summary>
    Private Sub RefreshScreenPosition_Event(ByVal sender As Object, ByVal e As System.EventArgs)
        RefreshScreenPosition()
    End Sub

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' выставление заголовка
        Me.Icon = AppResources.GetIcon()
        ' Title set before DoEvents, so the caption is already in place when pending messages
        ' repaint the form.
        Me.Text = AppUtilities.BuildHomeUrl() & StringLookup.GetString(-221895458)

        ' выполнение прочих обязательных действий
        Application.DoEvents()

        ' очистка полей
        TaskTree.Nodes.Clear()
        DateTimeLabel.Text = String.Empty
        MessageLabel.Text = String.Empty
        MessageLabel2.Text = String.Empty

        ' выставление режимов
        ' отлавливаем смену мониторов
        AddHandler Microsoft.Win32.SystemEvents.DisplaySettingsChanged, _
            AddressOf RefreshScreenPosition_Event

        ' отладка
        If AppState.nsDebugMode = True Then
            DebugMenu.Visible = True
        Else
            DebugMenu.Visible = False
        End If

        ' запуск возможностей tray и ее иконки
        TrayIcon.Text = AppUtilities.BuildHomeUrl()
        TrayIcon.Icon = AppResources.GetIcon()
        TrayIcon.Visible = True

        ' установка окна
        WindowState = FormWindowState.Maximized

        ' запускаем таймер (каждые 30 секунд)
        RefreshTimer.Start()

        ' проверяем полную базу
        AppState.nsFileToDBXML = AppState.configPATH & StringLookup.GetString(-221895484)
        ' On first run an empty database is written with only the root name, so the following
        ' LoadDatabase always has a file to read.
        If Not IO.File.Exists(AppState.nsFileToDBXML) Then
            AppState.nsDBTask.Name = StringLookup.GetString(-221895433)
            AppUtilities.SaveDatabase(AppState.nsFileToDBXML, AppState.nsDBTask)
        End If

        ' A failed load only shows an error box; startup continues with whatever nsDBTask holds.
        Dim CheckLoadFile As Boolean = AppUtilities.LoadDatabase(AppState.nsFileToDBXML, AppState.nsDBTask)
        If CheckLoadFile = False Then
            MessageBox.Show(StringLookup.GetString(-221895448), StringLookup.GetString(-221893749), _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        ' проверяем базу пользователя
        AppState.nsFileToUserXML = AppState.configPATH & StringLookup.GetString(-221895929)
        ' A default user file is written when none exists, for the same reason as the database
        ' above.
        If Not IO.File.Exists(AppState.nsFileToUserXML) Then
            AppUtilities.SaveUser(AppState.nsFileToUserXML, AppState.nsDBUser)
        End If
        AppUtilities.LoadUser(AppState.nsFileToUserXML, AppState.nsDBUser)

        ' The tree is built only after both files are loaded, because the root node's ID and name
        ' come from nsDBTask.
        RefreshTree()

        ' Restoring the expanded state needs the node states saved on the last close; when there
        ' are none, the tree is left as built.
        If AppState.nsDBUser.Nodes IsNot Nothing Then
            AppUtilities.LoadUser(AppState.nsFileToUserXML, AppState.nsDBUser)
            AppUtilities.RestoreExpandedState(TaskTree)
        End If

        RefreshScreenPosition()

        If AppState.nsTaskListForm IsNot Nothing Then AppState.nsTaskListForm.Close()
        ShowDateTime()

        If AppState.nsDBUser.TVPosition = String.Empty Then
            ' Nodes(0) is the root that RefreshTree adds; the tree must have at least that node
            ' here.
            TaskTree.SelectedNode = TaskTree.Nodes(0)
        Else
            AppUtilities.SelectMatchingNodes(TaskTree, AppState.nsDBUser.TVPosition, 0)
        End If
        ' AfterSelect normally fills nsSelectedTask; if no selection event has set it yet, the
        ' root is selected so the value exists before the first close or drag.
        If AppState.nsSelectedTask = String.Empty Then
            TaskTree.SelectedNode = TaskTree.Nodes(0)
        End If

        SearchTextBox.Focus()

    End Sub

    ''' <summary>
    ''' Asks for confirmation; No cancels the close and skips all saving, and Yes saves the expanded
    ''' nodes and the selected task to the user file before the tray icon is released.
    ''' </summary>
    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) _
        Handles Me.FormClosing
        Dim res As DialogResult
        res = MessageBox.Show(StringLookup.GetString(-221895880), _
                         AppUtilities.BuildHomeUrl(), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If res = Windows.Forms.DialogResult.No Then
            e.Cancel = True
            Exit Sub
        End If

        'сохраняем последнее состояние пользователя
        AppState.nsDBUser.Nodes = AppUtilities.GetNodeStates(TaskTree)
        AppState.nsDBUser.TVPosition = AppState.nsSelectedTask
        AppUtilities.SaveUser(AppState.nsFileToUserXML, AppState.nsDBUser)

        ' освобождаем tray
        TrayIcon.Icon = Nothing
        TrayIcon.Visible = False
        ' Hidden and disposed explicitly so the notification area does not keep the icon after the
        ' process exits.
        TrayIcon.Dispose()

    End Sub

    Private Sub RefreshTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefreshTimer.Tick
        ShowDateTime()
    End Sub

    ''' <summary>
    ''' Shows the short date, a separator string and the short time; it is called once at load and
    ''' then on every timer tick.
    ''' </summary>
    Private Sub ShowDateTime()

        ' установка времени
        DateTimeLabel.Text = Date.Now.ToShortDateString & StringLookup.GetString(-221893360) & _
                        Date.Now.ToShortTimeString

    End Sub

    ''' <summary>
    ''' Looks up the task with a linear scan of nsDBTask.Tasks, edits it in a modal TaskEditForm,
    ''' then rebuilds the tree while keeping expansion and selection. Only the first task with a
    ''' matching ID is edited.
    ''' </summary>
    Private Sub EditTask(ByVal sID As String)

        Dim item As clsTASK
        Dim frm As TaskEditForm = New TaskEditForm

        For Each item In AppState.nsDBTask.Tasks
            If item.ID = sID Then
                frm.Name = StringLookup.GetString(-221895901)
                frm.Mode = StringLookup.GetString(-221895848)
                frm.Task = item
                ' Modal, so UpdateListTask runs only after the editor closes and sees its changes.
                frm.ShowDialog()
                UpdateListTask()
                Exit Sub
            End If
        Next
        ' No task matched, so the editor was never shown and is released here.
        frm.Dispose()

    End Sub

    Private Sub ExitMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitMenuItem.Click
        Me.Close()
    End Sub

    Private Sub SiteMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SiteMenuItem.Click
        AppUtilities.OpenWebPage(StringLookup.GetString(-221892927))
    End Sub

    Private Sub DebugTasksMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DebugTasksMenuItem.Click
        Dim frm As New TaskLogForm
        frm.Show()
    End Sub

    Private Sub AboutMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutMenuItem.Click
        Dim frm As New AboutForm
        frm.ShowDialog()
    End Sub

    Private Sub DebugXmlMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DebugXmlMenuItem.Click
        Dim frm As New TextPrintForm
        frm.FilePath = AppState.nsFileToDBXML
        frm.Show()
    End Sub

    Private Sub CheckUpdatesMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckUpdatesMenuItem.Click
        AppUtilities.OpenWebPage(StringLookup.GetString(-221892883))
    End Sub

    Private Sub BugMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BugMenuItem.Click
        AppUtilities.OpenWebPage(StringLookup.GetString(-221892873))
    End Sub

    Private Sub WebsiteMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles WebsiteMenuItem.Click
        AppUtilities.OpenWebPage(StringLookup.GetString(-221892927))
    End Sub

    Private Sub DebugExceptionMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DebugExceptionMenuItem.Click
        ' Throws a bare Exception straight out of the click handler when chosen from the debug
        ' menu.
        Throw New Exception
    End Sub

    Private Sub DebugGanttMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DebugGanttMenuItem.Click
        Dim frm As New ChartForm
        frm.Show()
    End Sub

    Private Sub DebugListMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DebugListMenuItem.Click
        Dim frm As New TaskListForm
        frm.Show()
    End Sub

    Private Sub DebugUserXmlMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DebugUserXmlMenuItem.Click
        Dim frm As New TextPrintForm
        frm.FilePath = AppState.nsFileToUserXML
        frm.Show()
    End Sub

    Private Sub ReloadMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReloadMenuItem.Click
        UpdateListTask()
    End Sub

    Private Sub NewTaskButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewTaskButton.Click
        NewTask(GetSelectedTaskId(TaskTree), String.Empty)
    End Sub

    Private Sub HideButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HideButton.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub MonitorButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MonitorButton.Click
        ' Worked example with two screens: 1 becomes 2 and the label shows 1; the next click
        ' exceeds 2, wraps to 1, and the label shows 2.
        nsScreen_Current += 1
        If nsScreen_Current > nsScreen_Cnt Then
            nsScreen_Current = 1
        End If

        Dim sMONITOR_Current As Integer = 0
        sMONITOR_Current = nsScreen_Current + 1
        If sMONITOR_Current > nsScreen_Cnt Then sMONITOR_Current = 1
        MonitorButton.Text = sMONITOR_Current.ToString
        MonitorButton.ToolTipText = StringLookup.GetString(-221895501) & sMONITOR_Current.ToString
        AppUtilities.ShowFormOnScreen(nsScreen_Current, Me)

    End Sub

    Private Sub PrintButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        PrintSelected()
    End Sub

    Private Sub SearchButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchButton.Click
        Dim s As String = String.Empty
        s = SearchTextBox.Text.ToLower
        ' An empty query clears the result count and recolors every node white, which removes
        ' earlier highlights.
        If s = String.Empty Then
            MessageLabel2.Text = String.Empty
            ' перерисовываем дерево
            AppUtilities.ColorAllNodes(TaskTree, Color.White)
        Else
            TaskSearch(s)
        End If
    End Sub

    Private Sub SearchTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SearchTextBox.KeyPress
        Dim s As String = String.Empty
        s = SearchTextBox.Text.ToLower
        ' Only Enter searches; other keys only edit the text.
        If e.KeyChar = ControlChars.Cr Then
            If s = String.Empty Then
                MessageLabel2.Text = String.Empty
                ' перерисовываем дерево
                AppUtilities.ColorAllNodes(TaskTree, Color.White)
            Else
                TaskSearch(s)
            End If
        End If

    End Sub

    ''' <summary>
    ''' A node whose Tag is Nothing throws on ToString; the handler then falls back to the root's
    ''' name and ID, so nsSelectedTask always holds some ID.
    ''' </summary>
    Private Sub TaskTree_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TaskTree.AfterSelect
        Try
            MessageLabel.Text = StringLookup.GetString(-221895858) & e.Node.Text
            Dim selectedID As String = e.Node.Tag.ToString
            AppState.nsSelectedTask = selectedID
        Catch ex As Exception
            MessageLabel.Text = StringLookup.GetString(-221895858) & AppState.nsDBTask.Name
            AppState.nsSelectedTask = AppState.nsDBTask.ID
        End Try
    End Sub

    Private Sub TaskTree_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TaskTree.DoubleClick
        EditTask()
    End Sub

    ''' <summary>
    ''' Selects the node under the cursor for any button, so the context menu and the editing
    ''' commands act on the clicked node rather than the previous selection. The cast assumes every
    ''' tree node is a TaskNode.
    ''' </summary>
    Private Sub TaskTree_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TaskTree.MouseDown
        Dim p As Point = New Point(e.X, e.Y)
        Dim Node As TaskNode = CType(TaskTree.GetNodeAt(p), TaskNode)
        If Node Is Nothing Then Exit Sub

        TaskTree.SelectedNode = Node
        If e.Button = MouseButtons.Right Then
            ' для корня контекстное меню не показываем
            If Node.Tag.ToString = AppState.nsDBTask.ID Then
                TaskTree.ContextMenuStrip = Nothing
            Else
                TaskTree.ContextMenuStrip = TreeContextMenu
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records the dragged node in AppState.nsDragNode and stores the expansion state and selection
    ''' in memory, so DragDrop can restore them after rebuilding the tree. A copy is placed in the
    ''' drag data, and DragOver accepts only data of type TaskNode.
    ''' </summary>
    Private Sub TaskTree_ItemDrag(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles TaskTree.ItemDrag
        Dim tv As TreeView = CType(sender, TreeView)
        Dim Item As TaskNode = CType(e.Item, TaskNode)
        tv.SelectedNode = Item

        AppState.nsDragNode = Item
        If Not Item Is Nothing Then
            AppState.nsDBUser.Nodes = AppUtilities.GetNodeStates(TaskTree)
            AppState.nsDBUser.TVPosition = AppState.nsSelectedTask
            tv.DoDragDrop(Item.Clone, DragDropEffects.Move)
        End If
    End Sub

    ''' <summary>
    ''' Drop coordinates arrive in screen space and are converted to client space before
    ''' hit-testing. After CanMoveNode approves and the user confirms, the dragged task's
    ''' Predecessor is set to the drop node's ID (the same field NewTask fills with the selected
    ''' node's ID) and the database is saved.
    ''' </summary>
    Private Sub TaskTree_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TaskTree.DragDrop
        Dim TvDest As TreeView = CType(sender, TreeView)
        Dim p As Point = New Point(e.X, e.Y)
        Dim Node As TaskNode

        p = TvDest.PointToClient(p)
        Node = CType(TvDest.GetNodeAt(p), TaskNode)
        AppState.nsDropNode = Node

        If AppUtilities.CanMoveNode(TvDest, AppState.nsDragNode, AppState.nsDropNode) Then
            If MessageBox.Show(StringLookup.GetString(-221895817), _
                                StringLookup.GetString(-221895783), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' первый проход - один элемент
                For Each Item As clsTASK In AppState.nsDBTask.Tasks
                    If Item.ID = AppState.nsDragNode.GetID() Then
                        Item.Predecessor = AppState.nsDropNode.GetID()
                        ' Saved only when a match is found, and the loop stops at the first match.
                        AppUtilities.SaveDatabase(AppState.nsFileToDBXML, AppState.nsDBTask)
                        Exit For
                    End If
                Next
            End If
            ' The tree is rebuilt whether the user answered Yes or No, and the drop target is then
            ' selected.
            RefreshTree()
            AppUtilities.SelectMatchingNodes(TaskTree, AppState.nsDropNode.GetID(), 1)
        Else
            MessageBox.Show(StringLookup.GetString(-221895805), _
                                    StringLookup.GetString(-221893749), MessageBoxButtons.OK, MessageBoxIcon.Error)
            AppUtilities.SelectMatchingNodes(TaskTree, AppState.nsDragNode.GetID(), 1)

        End If
        ' Runs on both branches and restores the expansion and selection captured in ItemDrag.
        AppUtilities.RestoreExpandedState(TaskTree)
        AppUtilities.SelectMatchingNodes(TaskTree, AppState.nsDBUser.TVPosition, 1)
        ' Cleared so that a later drop cannot reuse nodes from this drag.
        AppState.nsDragNode = Nothing
        AppState.nsDropNode = Nothing
    End Sub

    ''' <summary>
    ''' Allows Move only while the pointer is over a node carrying TaskNode data, and selects that
    ''' node so the user sees where the drop will land.
    ''' </summary>
    Private Sub TaskTree_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TaskTree.DragOver
        Dim TvDest As TreeView = CType(sender, TreeView)
        e.Effect = DragDropEffects.None


        If Not e.Data.GetData(GetType(TaskNode)) Is Nothing Then
            Dim Item As TaskNode
            Dim p As Point = New Point(e.X, e.Y)
            p = TvDest.PointToClient(p)
            Item = CType(TvDest.GetNodeAt(p), TaskNode)
            If Not Item Is Nothing Then
                ' Viene mostrato l'elemento sotto il puntatore
                e.Effect = DragDropEffects.Move
                TvDest.SelectedNode = Item

            End If
        End If
    End Sub

    Private Sub OpenMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenMenuItem.Click
        EditTask()
    End Sub

    Private Sub AddMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddMenuItem.Click
        NewTask(GetSelectedTaskId(TaskTree), String.Empty)
    End Sub

    Private Sub DeleteMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteMenuItem.Click
        TaskDel()
    End Sub

    ''' <summary>
    ''' Rebuilds the whole tree from nsDBTask, starting at a root node made from the database's ID
    ''' and name. nsTaskLevel is reset first because ReloadTaskTree uses it during the rebuild. Any
    ''' exception is reported with its message, source and stack trace instead of propagating, which
    ''' can leave the tree partly built.
    ''' </summary>
    Public Sub RefreshTree()
        Dim sID As String
        AppState.nsTaskLevel = 0
        Dim tvNode As TaskNode
        Try
            sID = String.Empty
            sID = AppState.nsDBTask.ID
            tvNode = New TaskNode(sID, String.Empty, AppState.nsDBTask.Name)
            AppUtilities.ReloadTaskTree(TaskTree, sID, tvNode)
        Catch ex As Exception
            Dim s As String = String.Empty
            s &= ex.Message & Environment.NewLine & Environment.NewLine
            s &= ex.Source & Environment.NewLine & Environment.NewLine
            s &= ex.StackTrace

            MessageBox.Show(s, StringLookup.GetString(-221895713), _
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Edits the selected node's task by ID; it requires a selection, since a missing SelectedNode
    ''' throws on Tag.
    ''' </summary>
    Private Sub EditTask()
        Dim sID As String = String.Empty
        Dim Node As TaskNode = CType(TaskTree.SelectedNode, TaskNode)
        sID = Node.Tag.ToString
        EditTask(sID)
    End Sub

    ''' <summary>
    ''' Opens the editor in its new-task mode, which differs from the mode string EditTask uses,
    ''' with Predecessor and Subject prefilled. The tree is rebuilt after the dialog whether or not
    ''' a task was saved.
    ''' </summary>
    Private Sub NewTask(ByVal predecessor As String, ByVal subject As String)

        Dim frm As TaskEditForm = New TaskEditForm()
        frm.Name = StringLookup.GetString(-221895901)
        frm.Mode = StringLookup.GetString(-221895734)
        frm.Task.Predecessor = predecessor
        frm.Task.Subject = subject
        frm.ShowDialog()
        UpdateListTask()
    End Sub

    ''' <summary>
    ''' Deletes the selected node and every node returned by GetAllNodes after a confirmation whose
    ''' default button is No. Each task is removed from the database and then from the tree, and the
    ''' database is saved once after the loop.
    ''' </summary>
    Private Sub TaskDel()

        Dim deleteItems As List(Of TaskNode)
        Dim msgText As String = String.Empty
        deleteItems = New List(Of TaskNode)

        msgText &= StringLookup.GetString(-221895744) & Environment.NewLine & Environment.NewLine
        msgText &= StringLookup.GetString(-221895696) & Environment.NewLine
        msgText &= TaskTree.SelectedNode.Text & Environment.NewLine
        msgText &= StringLookup.GetString(-221896192) & Environment.NewLine & Environment.NewLine
        msgText &= StringLookup.GetString(-221895880)

        If MessageBox.Show(msgText, StringLookup.GetString(-221896160), _
                         MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, _
                         MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

            Dim NodeParent As TaskNode
            ' The parent is read before removal because the selected node is detached in the loop;
            ' it becomes the new selection afterwards.
            NodeParent = CType(TaskTree.SelectedNode.Parent, TaskNode)
            deleteItems.Clear()
            deleteItems = AppUtilities.GetAllNodes(CType(TaskTree.SelectedNode, TaskNode))

            For Each NodeItem As TaskNode In deleteItems
                ' Errors are swallowed per item, so one failed removal does not stop the remaining
                ' nodes from being deleted.
                Try
                    AppState.nsDBTask.TaskDel(NodeItem.GetID())
                    NodeItem.Remove()
                Catch ex As Exception

                End Try
            Next

            deleteItems.Clear()
            TaskTree.SelectedNode = NodeParent

            'сохраняем значение
            AppUtilities.SaveDatabase(AppState.nsFileToDBXML, AppState.nsDBTask)
            TaskTree.Select()

            ' всплытие
            AppUtilities.SelectMatchingNodes(TaskTree, NodeParent.GetID(), 1)

        End If
        ' перерисовка!
        Application.DoEvents()
        ' Hiding and re-showing the form, then bringing it to the front and focusing it, forces a
        ' full repaint even when the deletion was declined.
        Me.Hide()
        Me.Show()
        Me.BringToFront()
        Me.Focus()

    End Sub

    ''' <summary>
    ''' Recolors all nodes white, then marks matches in red, and shows AppState.nsSearchCount, which
    ''' is read after HighlightMatches. Callers pass lowercased text. With zero matches the user is
    ''' offered a new task under the root, with the query as its subject.
    ''' </summary>
    Private Sub TaskSearch(ByVal SearchRequest As String)

        AppUtilities.ColorAllNodes(TaskTree, Color.White)
        AppUtilities.HighlightMatches(TaskTree, SearchRequest, Color.Red)

        MessageLabel2.Text = StringLookup.GetString(-221896123) & AppState.nsSearchCount.ToString

        If AppState.nsSearchCount = 0 Then
            If MessageBox.Show(StringLookup.GetString(-221896082), _
                                AppUtilities.BuildHomeUrl(), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                NewTask(AppState.nsDBTask.ID, SearchRequest)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Renders the selected subtree as text into a temporary LinkTextBox and previews it modally;
    ''' the text box is disposed only after the preview closes, because the preview reads from it
    ''' until then.
    ''' </summary>
    Private Sub PrintSelected()
        Dim frm As PrintPreviewForm = New PrintPreviewForm
        Dim txt As LinkTextBox = New LinkTextBox
        AppUtilities.WriteTreeAsText(txt, CType(TaskTree.SelectedNode, TaskNode))
        frm._textSource = txt
        frm._textSource.Invalidate(True)
        frm.ShowDialog()
        txt.Dispose()
        txt = Nothing
    End Sub

    ''' <summary>
    ''' Node states and selection are stored before RefreshTree, which replaces every node, and are
    ''' reapplied to the rebuilt tree afterwards.
    ''' </summary>
    Private Sub UpdateListTask()

        AppState.nsDBUser.Nodes = AppUtilities.GetNodeStates(TaskTree)
        AppState.nsDBUser.TVPosition = AppState.nsSelectedTask
        RefreshTree()
        AppUtilities.RestoreExpandedState(TaskTree)
        AppUtilities.SelectMatchingNodes(TaskTree, AppState.nsDBUser.TVPosition, 1)

    End Sub

    Private Sub TrayIcon_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TrayIcon.MouseDown
        ' Clicking the tray icon brings back a window minimized by HideButton, at the maximized
        ' size set on load.
        If Me.WindowState = FormWindowState.Minimized Then Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Returns the Tag of the selected node, or the root ID when the Tag is empty, which makes a
    ''' new task default to sitting under the root. A missing selection throws.
    ''' </summary>
    Private Function GetSelectedTaskId(ByVal tv As TreeView) As String
        Dim sID As String = String.Empty
        Dim Node As TaskNode = CType(tv.SelectedNode, TaskNode)
        sID = Node.Tag.ToString
        If sID = String.Empty Then
            sID = AppState.nsDBTask.ID
        End If
        Return sID
    End Function

End Class
