' Shared helpers for a task-tree window: XML files for user and database objects, placing a form
' on a screen, a single-instance check, and recursive walks over a TreeView of TaskNode items. The
' tree builder reads AppState.nsDBTask.Tasks and puts each task under the node whose ID equals the
' task's Predecessor, styling it by Priority and Progress. Expand state is written out as
' clsNODETV records keyed by the node Tag and read back from AppState.nsDBUser.Nodes. Several
' walkers pair a public entry over tv.Nodes with a private recursive helper that visits only
' descendants, so those passes never touch top-level nodes.
Imports bririRex.QUAVEVIO.clsCLASSES

Friend NotInheritable Class AppUtilities
    Public Shared Sub OpenWebPage(strMailTo As String)
        Dim sb As New Text.StringBuilder(String.Empty)

        ' With no network the method returns without building or starting anything.
        If Not My.Computer.Network.IsAvailable Then
            Exit Sub
        End If

        ' The target text is two looked-up strings joined in a fixed order, whatever strMailTo
        ' holds.
        sb.Append(StringLookup.GetString(-221892951))
        sb.Append(StringLookup.GetString(-221892917))


        ' The target is started only when strMailTo equals one of the three looked-up strings, and
        ' each branch starts the same text. Any other value, including an empty string, starts
        ' nothing. Process.Start with a single string goes through the shell.
        Select Case strMailTo
            Case StringLookup.GetString(-221892927)
                System.Diagnostics.Process.Start(sb.ToString())
            Case StringLookup.GetString(-221892873)
                System.Diagnostics.Process.Start(sb.ToString())
            Case StringLookup.GetString(-221892883)
                System.Diagnostics.Process.Start(sb.ToString())
        End Select
    End Sub
    Public Shared Function BuildHomeUrl() As String
        Dim sb As New Text.StringBuilder(String.Empty)
        ' Six looked-up strings are joined in a fixed order; the same lookup id supplies the
        ' second and fourth pieces, and WriteTreeAsText uses it as its per-level prefix.
        sb.Append(StringLookup.GetString(-221892893))
        sb.Append(StringLookup.GetString(-221893360))
        sb.Append(StringLookup.GetString(-221893368))
        sb.Append(StringLookup.GetString(-221893360))
        sb.Append(StringLookup.GetString(-221893315))
        sb.Append(StringLookup.GetString(-221893326))
        Return sb.ToString()
    End Function
    ''' <summary>
    ''' Form set on screen.
    ''' </summary>
    Public Shared Sub ShowFormOnScreen(ByVal screen_number As Integer, ByRef frmMain As System.Windows.Forms.Form)
        Dim scrTarget As System.Windows.Forms.Screen = Nothing
        ' screen_number is 1-based: 1 picks AllScreens(0). A value of 0, or one above the screen
        ' count, is outside the array and throws before the form is touched.
        scrTarget = System.Windows.Forms.Screen.AllScreens(screen_number - 1)

        ' A maximized form ignores Location and Size, so it is restored to Normal first. Otherwise
        ' the move and resize below would have no visible effect.
        frmMain.WindowState = Windows.Forms.FormWindowState.Normal

        frmMain.Hide()

        frmMain.StartPosition = Windows.Forms.FormStartPosition.Manual
        ' Manual start position lets Location take effect. Location and Size copy the target
        ' screen's working area, which leaves out areas such as the taskbar.
        frmMain.Location = scrTarget.WorkingArea.Location
        frmMain.Size = New Size(scrTarget.WorkingArea.Width, scrTarget.WorkingArea.Height)
        frmMain.Invalidate()

        frmMain.Show()

        ' Maximizing after the form has been moved makes it maximize on the monitor it now sits
        ' on, which is the target screen.
        frmMain.WindowState = Windows.Forms.FormWindowState.Maximized
        frmMain.Select()
    End Sub
    ''' <summary>
    ''' Xml save class CLASS_USER to XML.
    ''' </summary>
    Public Shared Function SaveUser(ByVal strFile As String, ByVal oClass As clsCLASSES.clsUSER) As Boolean
        Dim xmlSerial As New System.Xml.Serialization.XmlSerializer(GetType(clsCLASSES.clsUSER))
        ' The stream is opened before the Try, so a bad path or a locked file throws to the caller
        ' instead of returning False. FileMode.Create truncates an existing file, so a failed
        ' Serialize can leave a partial file behind.
        Dim fsSave As New System.IO.FileStream(strFile, System.IO.FileMode.Create, System.IO.FileAccess.Write, System.IO.FileShare.None)
        Dim bSerialResult As Boolean = False

        Try
            xmlSerial.Serialize(fsSave, oClass)
            bSerialResult = True
        Catch ex As Exception
            bSerialResult = False
        Finally
            ' The Finally closes the stream on success and on failure, releasing the
            ' FileShare.None lock.
            fsSave.Close()
        End Try

        Return bSerialResult
    End Function
    ''' <summary>
    ''' Xml load class CLASS_USER from XML.
    ''' </summary>
    Public Shared Function LoadUser(ByVal strFile As String, ByRef oClass As clsCLASSES.clsUSER) As Boolean
        Dim xmlSerial As New System.Xml.Serialization.XmlSerializer(GetType(clsCLASSES.clsUSER))
        ' Opening with FileMode.Open throws to the caller when the file is missing, because the
        ' open happens outside the Try.
        Dim fsSave As New System.IO.FileStream(strFile, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.None)
        Dim bSerialResult As Boolean = False

        Try
            ' oClass is assigned only after Deserialize returns. On a parse failure the caller's
            ' object is left as it was and the method returns False.
            oClass = CType(xmlSerial.Deserialize(fsSave), clsCLASSES.clsUSER)
            bSerialResult = True
        Catch ex As Exception
            bSerialResult = False
        Finally
            fsSave.Close()
        End Try

        Return bSerialResult
    End Function
    ''' <summary>
    ''' Xml save class CLASS_DATABASE to XML.
    ''' </summary>
    Public Shared Function SaveDatabase(ByVal strFile As String, ByVal oClass As clsCLASSES.clsDATABASE) As Boolean
        Dim xmlSerial As New System.Xml.Serialization.XmlSerializer(GetType(clsCLASSES.clsDATABASE))
        ' Same pattern as SaveUser: the open can throw, the file is truncated first, and the
        ' return is True only when Serialize completed.
        Dim fsSave As New System.IO.FileStream(strFile, System.IO.FileMode.Create, System.IO.FileAccess.Write, System.IO.FileShare.None)
        Dim bSerialResult As Boolean = False

        Try
            xmlSerial.Serialize(fsSave, oClass)
            bSerialResult = True
        Catch ex As Exception
            bSerialResult = False
        Finally
            fsSave.Close()
        End Try

        Return bSerialResult
    End Function
    ''' <summary>
    ''' Xml load class CLASS_DATABASE from XML.
    ''' </summary>
    Public Shared Function LoadDatabase(ByVal strFile As String, ByRef oClass As clsCLASSES.clsDATABASE) As Boolean
        Dim xmlSerial As New System.Xml.Serialization.XmlSerializer(GetType(clsCLASSES.clsDATABASE))
        Dim fsSave As New System.IO.FileStream(strFile, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.None)
        Dim bSerialResult As Boolean = False

        Try
            ' On failure the ByRef oClass keeps its previous value, so callers must check the
            ' Boolean before using it.
            oClass = CType(xmlSerial.Deserialize(fsSave), clsCLASSES.clsDATABASE)
            bSerialResult = True
        Catch ex As Exception
            bSerialResult = False
        Finally
            fsSave.Close()
        End Try

        Return bSerialResult
    End Function
    ''' <summary>
    ''' Running aplication.
    ''' </summary>
    Public Shared Function IsSingleInstance() As Boolean
        Dim prs As Process()
        Dim intProcess As Integer = 0

        ' Processes are matched by name only, so the current process is always in the list.
        prs = Process.GetProcessesByName(Process.GetCurrentProcess().ProcessName)

        ' GetUpperBound(0) is the count minus one. One running copy gives 0 and returns True; two
        ' copies give 1 and return False.
        intProcess = prs.GetUpperBound(0)

        If intProcess > 0 Then
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Directory create.
    ''' </summary>
    Public Shared Sub EnsureDirectory(ByVal strPath As String)
        If Not System.IO.Directory.Exists(strPath) Then
            My.Computer.FileSystem.CreateDirectory(strPath)
        End If
    End Sub
    ''' <summary>
    ''' Restore state TreeView.
    ''' </summary>
    Public Shared Sub RestoreExpandedState(ByRef tv As Windows.Forms.TreeView)
        Dim tn As TaskNode
        Dim tnc As Windows.Forms.TreeNodeCollection = tv.Nodes

        tv.BeginUpdate()

        ' Only descendants of each top-level node are restored; the top-level nodes keep their
        ' current expand state.
        For Each tn In tnc
            RestoreChildState(tn)
        Next

        tv.EndUpdate()
    End Sub
    ''' <summary>
    ''' Restore state Child TreeNode.
    ''' </summary>
    Private Shared Sub RestoreChildState(ByRef tnNode As TaskNode)
        Dim tn As TaskNode

        For Each tn In tnNode.Nodes
            ' Each node searches the whole stored list for an entry whose ID equals its Tag text
            ' and stops at the first match. A node with no stored entry is left as it is. The cost
            ' grows with nodes times stored entries.
            For Each NodeTV As clsCLASSES.clsNODETV In AppState.nsDBUser.Nodes
                If NodeTV.ID = CStr(tn.Tag) Then
                    ' Stored value 1 means expanded and any other value collapses the node,
                    ' matching the 1/0 encoding written by SaveChildStates.
                    If NodeTV.Expanded = 1 Then
                        tn.Expand()
                    Else
                        tn.Collapse()
                    End If
                    Exit For
                End If
            Next
            ' Recursion continues into every child whether or not a stored entry was found, so
            ' deeper nodes are still restored under a collapsed parent.
            RestoreChildState(tn)
        Next
    End Sub
    ''' <summary>
    ''' Save state info TreeView.
    ''' </summary>
    Public Shared Function GetNodeStates(ByVal tv As Windows.Forms.TreeView) As List(Of clsNODETV)
        Dim NodeList As New List(Of clsCLASSES.clsNODETV)
        Dim tn As TaskNode
        Dim tnc As Windows.Forms.TreeNodeCollection

        tnc = tv.Nodes
        ' The list is built depth-first in pre-order and holds descendants only. For a top node
        ' with children A (which holds B) and C, it is A, B, C.
        For Each tn In tnc
            SaveChildStates(tn, NodeList)
        Next
        Return NodeList
    End Function
    ''' <summary>
    ''' Save state info Child TreeNode.
    ''' </summary>
    Private Shared Sub SaveChildStates(ByVal tNode As TaskNode, ByVal pNodeList As List(Of clsCLASSES.clsNODETV))
        Dim tn As TaskNode

        For Each tn In tNode.Nodes
            If tn.IsExpanded Then
                ' The Tag text becomes the record ID, and the same key is matched when states are
                ' restored.
                pNodeList.Add(New clsNODETV(CStr(tn.Tag), 1))
            Else
                pNodeList.Add(New clsNODETV(CStr(tn.Tag), 0))
            End If
            SaveChildStates(tn, pNodeList)
        Next
    End Sub
    ''' <summary>
    ''' Select TreeNode with ID and Expand
    ''' </summary>
    Public Shared Sub SelectMatchingNodes(ByRef tv As Windows.Forms.TreeView, ByVal strID As String, ByVal int_expand As Integer)
        Dim tn As TaskNode
        Dim tnc As Windows.Forms.TreeNodeCollection = tv.Nodes

        tv.BeginUpdate()

        For Each tn In tnc
            ' Every matching descendant is selected in turn, so after duplicates the last match in
            ' pre-order stays selected. Each descendant needs a non-Nothing Tag, because
            ' Tag.ToString is called on every one.
            SelectChildNodes(tv, tn, strID, int_expand)
        Next

        tv.EndUpdate()
    End Sub
    ''' <summary>
    ''' Select Child TreeNode with ID and Expand
    ''' </summary>
    Private Shared Sub SelectChildNodes(ByRef tv As Windows.Forms.TreeView, ByVal tnNode As TaskNode, ByVal strID As String, ByVal int_expand As Integer)
        Dim tn As TaskNode

        For Each tn In tnNode.Nodes
            If tn.Tag.ToString() = strID Then
                tn.EnsureVisible()
                tv.SelectedNode = tn
                ' Only the value 1 expands the match; any other value leaves its expand state
                ' unchanged.
                If int_expand = 1 Then
                    tv.SelectedNode.Expand()
                End If
            End If
            SelectChildNodes(tv, tn, strID, int_expand)
        Next

    End Sub
    ''' <summary>
    ''' Set BackColor TreeView.
    ''' </summary>
    Public Shared Sub ColorAllNodes(ByRef tv As Windows.Forms.TreeView, ByVal colorBack As System.Drawing.Color)
        Dim tn As TaskNode
        Dim tnc As Windows.Forms.TreeNodeCollection = tv.Nodes

        ' Top-level nodes keep their BackColor; only their descendants are recolored. This can
        ' reset colors left by HighlightMatches.
        For Each tn In tnc
            ColorChildNodes(tv, tn, colorBack)
        Next
    End Sub
    ''' <summary>
    ''' Set BackColor Child TreeNode.
    ''' </summary>
    Private Shared Sub ColorChildNodes(ByRef tv As Windows.Forms.TreeView, ByVal tnNode As TaskNode, ByVal colorBack As System.Drawing.Color)
        Dim tn As TaskNode

        For Each tn In tnNode.Nodes
            tn.BackColor = colorBack

            ColorChildNodes(tv, tn, colorBack)
        Next
    End Sub

    ''' <summary>
    ''' Highlight found TreeNode.
    ''' </summary>
    Public Shared Sub HighlightMatches(ByRef tv As Windows.Forms.TreeView, ByVal strFinding As String, ByVal clrFinding As System.Drawing.Color)
        Dim tn As TaskNode
        Dim tnc As Windows.Forms.TreeNodeCollection = tv.Nodes

        ' nsSearchCount restarts at 0 and counts only descendants of top-level nodes; top-level nodes
        ' themselves are never tested.
        AppState.nsSearchCount = 0

        For Each tn In tnc
            HighlightChildMatches(tv, tn, strFinding, clrFinding)
        Next
    End Sub
    ''' <summary>
    ''' Highlight found Child TreeNode.
    ''' </summary>
    Private Shared Sub HighlightChildMatches(ByRef tv As Windows.Forms.TreeView, ByVal tNode As Windows.Forms.TreeNode, _
                             ByVal strFinding As String, ByVal clrFinding As System.Drawing.Color)
        Dim tn As TaskNode

        For Each tn In tNode.Nodes
            ' Only the node text is lowercased. String.Contains is an ordinal, case-sensitive
            ' test, so strFinding must already be lowercase: "Task" never matches, while "task"
            ' matches "My TASK". An empty strFinding matches every descendant.
            If tn.Text.ToLower.Contains(strFinding) Then
                tn.EnsureVisible()
                ' Nodes that no longer match are not reset here, so earlier highlights stay unless
                ' the tree is recolored first.
                tn.BackColor = clrFinding
                AppState.nsSearchCount += 1
            End If
            HighlightChildMatches(tv, tn, strFinding, clrFinding)
        Next
    End Sub
    Public Shared Sub OnDrawNode(ByVal tv As System.Windows.Forms.TreeView, ByVal sender As Object, ByVal e As System.Windows.Forms.DrawTreeNodeEventArgs)



    End Sub
    Private Shared Function GetTagBounds(ByVal tree As System.Windows.Forms.TreeView, ByVal tn As TaskNode) As Rectangle
        Dim removeRect As Rectangle
        ' The tag text is measured in this bold 8-point font.
        Dim fntTag As New System.Drawing.Font(StringLookup.GetString(-221893284), 8, FontStyle.Bold)

        removeRect = tn.Bounds

        If Not tn.Tag Is Nothing Then
            Dim g As Graphics = tree.CreateGraphics

            ' Six pixels are added to the measured tag width.
            Dim width As Integer = CInt(g.MeasureString(tn.Tag.ToString, fntTag).Width) + 6

            ' Offsetting by half the width and then inflating by half on both sides keeps the left
            ' edge and widens the bounds to the right. Bounds X=10, W=50 with width 20 become
            ' X=20, then X=10, W=70.
            removeRect.Offset(width \ 2, 0)
            removeRect = Rectangle.Inflate(removeRect, width \ 2, 0)

            g.Dispose()

        End If

        Return removeRect
    End Function
    ''' <summary>
    ''' Show project plan.
    ''' </summary>
    Public Shared Sub WriteTreeAsText(ByRef rtb As LinkTextBox, ByVal tn As TaskNode)
        Dim tnChild As TaskNode
        Dim strNodeText As String = String.Empty
        Dim strLevel As String = String.Empty
        Dim intNodeLevel As Integer = 0
        Dim intNodeLevelNo As Integer = 0

        strNodeText = tn.Text
        intNodeLevel = tn.Level

        If intNodeLevel > 0 Then
            ' The prefix is one copy of the looked-up string per tree level, so a node at Level 3
            ' gets three copies. The root, at Level 0, gets none.
            For intNodeLevelNo = 0 To intNodeLevel - 1
                If intNodeLevelNo = intNodeLevel - 1 Then
                    strLevel += StringLookup.GetString(-221893360)
                Else
                    strLevel += StringLookup.GetString(-221893360)
                End If
            Next
        End If

        ' Prefix, node text and line break are appended in that order, and each part is formatted
        ' right after it is added, because formatting works through the current selection.
        AppendLevelText(rtb, strLevel)
        AppendNodeText(rtb, tn)

        rtb.AppendText(Environment.NewLine)

        ' Children are written after their parent, so the text is a pre-order outline of the
        ' subtree.
        For Each tnChild In tn.Nodes
            WriteTreeAsText(rtb, tnChild)
        Next
    End Sub
    ''' <summary>
    ''' Richtextbox append text.
    ''' </summary>
    Private Shared Sub AppendLevelText(ByRef rtb As LinkTextBox, ByVal strText As String)
        Dim intStart As Integer = 0
        Dim formatFont As System.Drawing.Font

        ' The start is recorded before appending, so the selection covers exactly the newly added
        ' text.
        intStart = rtb.TextLength
        formatFont = New System.Drawing.Font(StringLookup.GetString(-221893298), 8, FontStyle.Regular)

        rtb.AppendText(strText)

        rtb.SelectionStart = intStart
        rtb.SelectionLength = strText.Length

        rtb.SelectionColor = Color.Black
        ' The selection is left on the appended text, and the next append records its own start.
        rtb.SelectionFont = formatFont
    End Sub
    Private Shared Function GetTaskPriority(ByVal strID As String) As Integer
        Dim ts As clsCLASSES.clsTASK
        Dim intTaskPriority As Integer = 0

        ' Linear scan that stops at the first task with a matching ID. An unknown ID returns 0;
        ' GetTaskProgress below works the same way.
        For Each ts In AppState.nsDBTask.Tasks
            If ts.ID = strID Then
                intTaskPriority = ts.Priority
                Exit For
            End If
        Next

        Return intTaskPriority
    End Function
    Private Shared Function GetTaskProgress(ByVal strID As String) As Integer
        Dim ts As clsCLASSES.clsTASK
        Dim intTaskProgress As Integer = 0

        For Each ts In AppState.nsDBTask.Tasks
            If ts.ID = strID Then
                intTaskProgress = ts.Progress
                Exit For
            End If
        Next

        Return intTaskProgress
    End Function
    ''' <summary>
    ''' Format and append Node in TextBox
    ''' </summary>
    Private Shared Sub AppendNodeText(ByRef rtb As LinkTextBox, ByVal Node As TaskNode)
        Dim intStart As Integer = 0
        Dim strNodeText As String = String.Empty
        Dim intNodePriority As Integer = 0
        Dim intNodeProgress As Integer = 0
        Dim strID As String = String.Empty
        Dim fntNode As System.Drawing.Font = Nothing

        intStart = rtb.TextLength
        strNodeText = Node.Text
        rtb.AppendText(strNodeText)

        ' The node text is selected right after it is appended, so the color and font set below
        ' apply to this text only.
        rtb.SelectionStart = intStart
        rtb.SelectionLength = strNodeText.Length

        ' The task is looked up by Node.GetID(), while the tree walks elsewhere in this class
        ' match on the Tag text.
        strID = Node.GetID()

        intNodePriority = GetTaskPriority(strID)
        intNodeProgress = GetTaskProgress(strID)

        ' Progress of exactly 100 adds Strikeout to the style chosen for the priority; HIGH is
        ' also Bold and LOW is gray. A priority matching none of the three cases gets no color or
        ' font set here.
        Select Case intNodePriority
            Case clsTASK.PNSI.PRIORITY.LOW
                If intNodeProgress = 100 Then
                    fntNode = New System.Drawing.Font(StringLookup.GetString(-221893298), 8, FontStyle.Strikeout)
                Else
                    fntNode = New System.Drawing.Font(StringLookup.GetString(-221893298), 8, FontStyle.Regular)
                End If
                rtb.SelectionColor = Color.Gray
                rtb.SelectionFont = fntNode
            Case clsTASK.PNSI.PRIORITY.NORMAL
                If intNodeProgress = 100 Then
                    fntNode = New System.Drawing.Font(StringLookup.GetString(-221893298), 8, FontStyle.Strikeout)
                Else
                    fntNode = New System.Drawing.Font(StringLookup.GetString(-221893298), 8, FontStyle.Regular)
                End If
                rtb.SelectionColor = Color.Black
                rtb.SelectionFont = fntNode
            Case clsTASK.PNSI.PRIORITY.HIGH
                If intNodeProgress = 100 Then
                    fntNode = New System.Drawing.Font(StringLookup.GetString(-221893298), 8, FontStyle.Bold Or FontStyle.Strikeout)
                Else
                    fntNode = New System.Drawing.Font(StringLookup.GetString(-221893298), 8, FontStyle.Bold)
                End If
                rtb.SelectionColor = Color.Black
                rtb.SelectionFont = fntNode
        End Select
    End Sub
    ''' <summary>
    ''' List of children TreeNode
    ''' </summary>
    Public Shared Function GetAllNodes(ByVal tn As TaskNode) As System.Collections.Generic.List(Of TaskNode)
        Dim tnList As New System.Collections.Generic.List(Of TaskNode)

        ' The result includes tn itself, then its descendants in pre-order: a root with children A
        ' (holding B) and C gives root, A, B, C.
        CollectNodes(tnList, tn)

        Return tnList
    End Function
    ''' <summary>
    ''' Add tree-node and all its children to the list.
    ''' </summary>
    Private Shared Sub CollectNodes(ByRef tnParent As System.Collections.Generic.List(Of TaskNode), ByVal tnChild As TaskNode)
        Dim tn As TaskNode

        tnParent.Add(tnChild)
        For Each tn In tnChild.Nodes
            CollectNodes(tnParent, tn)
        Next
    End Sub
    ''' <summary>
    ''' New TreeStructureTN.
    ''' </summary>
    Public Shared Function BuildTaskTree(ByVal strParentID As String, ByVal tn As TaskNode) As Boolean
        Dim child As clsCLASSES.clsTASK
        Dim tnc As TaskNode

        Dim fntNode As Font = Nothing
        Dim result As Boolean = False

        Try
            ' Every task whose Predecessor equals strParentID becomes a child of tn, and recursion
            ' on that task's ID builds its subtree. The Predecessor links must not form a cycle,
            ' or the recursion does not end.
            For Each child In AppState.nsDBTask.Tasks
                Select Case child.Predecessor
                    Case strParentID
                        tnc = New TaskNode(child.ID, child.Predecessor, child.Subject)

                        ' Priorities LOW, NORMAL and HIGH map to images 3, 2 and 1. Any other value keeps
                        ' the node's default image, color and font.
                        Select Case child.Priority
                            Case clsTASK.PNSI.PRIORITY.LOW
                                tnc.ImageIndex = 3
                                tnc.SelectedImageIndex = 3
                                If child.Progress = 100 Then
                                    fntNode = New System.Drawing.Font(StringLookup.GetString(-221893284), 8, FontStyle.Strikeout)
                                Else
                                    fntNode = New System.Drawing.Font(StringLookup.GetString(-221893284), 8, FontStyle.Regular)
                                End If
                                tnc.ForeColor = Color.Gray
                                tnc.NodeFont = fntNode
                            Case clsTASK.PNSI.PRIORITY.NORMAL
                                tnc.ImageIndex = 2
                                tnc.SelectedImageIndex = 2
                                If child.Progress = 100 Then
                                    fntNode = New System.Drawing.Font(StringLookup.GetString(-221893284), 8, FontStyle.Strikeout)
                                Else
                                    fntNode = New System.Drawing.Font(StringLookup.GetString(-221893284), 8, FontStyle.Regular)
                                End If
                                tnc.ForeColor = Color.Black
                                tnc.NodeFont = fntNode
                            Case clsTASK.PNSI.PRIORITY.HIGH
                                tnc.ImageIndex = 1
                                tnc.SelectedImageIndex = 1
                                If child.Progress = 100 Then
                                    fntNode = New System.Drawing.Font(StringLookup.GetString(-221893284), 8, FontStyle.Bold Or FontStyle.Strikeout)
                                Else
                                    fntNode = New System.Drawing.Font(StringLookup.GetString(-221893284), 8, FontStyle.Bold)
                                End If
                                tnc.ForeColor = Color.Black
                                tnc.NodeFont = fntNode
                        End Select

                        tn.Nodes.Add(tnc)

                        ' NodeCount is not reset here, so it keeps growing across calls unless the
                        ' caller clears it.
                        AppState.NodeCount += 1

                        BuildTaskTree(child.ID, tnc)
                End Select
            Next

            ' The method returns False when the whole walk finishes and True when an exception is
            ' caught. Nodes added before the exception stay in the tree.
            result = False
        Catch ex As Exception
            result = True
        End Try

        Return result
    End Function
    Public Shared Sub ReloadTaskTree(ByRef tv As Windows.Forms.TreeView, ByVal strDatabase As String, ByVal tnRoot As TaskNode)
        tv.BeginUpdate()
        ' The tree is cleared and the nodes are built under tnRoot before it is attached, all
        ' within BeginUpdate so nothing repaints in between. strDatabase acts as the parent ID, so
        ' the first level holds the tasks whose Predecessor equals it.
        tv.Nodes.Clear()
        BuildTaskTree(strDatabase, tnRoot)
        tv.Nodes.Add(tnRoot)
        ' After Clear, tnRoot is the only top-level node, so Item(0) is tnRoot.
        tv.Nodes.Item(0).Expand()
        tv.EndUpdate()
        tv.Focus()
    End Sub
    ''' <summary>
    ''' Child to the parent to not-moved TreeNode.
    ''' </summary>
    Public Shared Function CanMoveNode(ByVal tv As System.Windows.Forms.TreeView, ByVal tnMoved As TaskNode, ByVal tnTarget As TaskNode) As Boolean
        ' A node with no parent ID, such as the root, is never moved.
        If tnMoved.GetParentID() = String.Empty Then
            Return False
        End If

        If tnMoved.Equals(tnTarget) Then
            Return False
        End If

        ' The move is refused when tnTarget's current parent is tnMoved itself or any node below
        ' it.
        If IsOnPath(tnMoved, tnTarget) Then
            Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' Does the path for target tree.
    ''' </summary>
    Private Shared Function IsOnPath(ByVal tnNode As TaskNode, ByVal nodeTo As TaskNode) As Boolean
        ' Example: the moved node M has a child C, and the target T sits under C. T's parent ID
        ' equals C's ID, so Count becomes 1 and the move is refused.
        Dim Count As Integer
        Dim bRet As Boolean = False

        Count = 0
        CountMatches(Count, tnNode, nodeTo)

        If Count = 0 Then
            bRet = False
        Else
            bRet = True
        End If

        Return bRet
    End Function
    ''' <summary>
    ''' Child TreeNode ID == parent ID.
    ''' </summary>
    Private Shared Sub CountMatches(ByRef Count As Integer, ByVal tnNode As TaskNode, ByVal tnTarget As TaskNode)
        Dim tn As TaskNode

        ' tnNode is the subtree being walked, itself included; tnTarget stays fixed and only its
        ' parent ID is compared.
        If tnTarget.GetParentID() = tnNode.GetID() Then
            Count += 1
        End If

        For Each tn In tnNode.Nodes
            CountMatches(Count, tn, tnTarget)
        Next
    End Sub
End Class
