<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(StringLookup.GetString(-221893712))
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(StringLookup.GetString(-221893724))
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(StringLookup.GetString(-221893672))
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(StringLookup.GetString(-221893684), New System.Windows.Forms.TreeNode() {TreeNode2, TreeNode3})
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(StringLookup.GetString(-221893696))
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(StringLookup.GetString(-221893644))
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(StringLookup.GetString(-221893656), New System.Windows.Forms.TreeNode() {TreeNode6})
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(StringLookup.GetString(-221894116))
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(StringLookup.GetString(-221894129))
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(StringLookup.GetString(-221894142))
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(StringLookup.GetString(-221894091))
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(StringLookup.GetString(-221894104), New System.Windows.Forms.TreeNode() {TreeNode9, TreeNode10, TreeNode11})
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(StringLookup.GetString(-221894053))
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(StringLookup.GetString(-221894066))
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(StringLookup.GetString(-221894079))
        Dim TreeNode16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(StringLookup.GetString(-221894028), New System.Windows.Forms.TreeNode() {TreeNode8, TreeNode12, TreeNode13, TreeNode14, TreeNode15})
        Dim TreeNode17 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(StringLookup.GetString(-221894040), New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode4, TreeNode5, TreeNode7, TreeNode16})
        Me.MainStatus = New System.Windows.Forms.StatusStrip()
        Me.DateTimeLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MessageLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MessageLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckUpdatesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileSeparatorB = New System.Windows.Forms.ToolStripSeparator()
        Me.BugMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.WebsiteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileSeparatorA = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SiteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DebugMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.DebugTasksMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DebugSeparatorA = New System.Windows.Forms.ToolStripSeparator()
        Me.DebugXmlMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DebugUserXmlMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DebugSeparatorB = New System.Windows.Forms.ToolStripSeparator()
        Me.DebugExceptionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DebugSeparatorC = New System.Windows.Forms.ToolStripSeparator()
        Me.DebugGanttMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DebugListMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DebugSeparatorD = New System.Windows.Forms.ToolStripSeparator()
        Me.ReloadMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainToolStrip = New System.Windows.Forms.ToolStrip()
        Me.NewTaskButton = New System.Windows.Forms.ToolStripButton()
        Me.PrintButton = New System.Windows.Forms.ToolStripButton()
        Me.SearchTextBox = New System.Windows.Forms.ToolStripTextBox()
        Me.SearchButton = New System.Windows.Forms.ToolStripButton()
        Me.HideButton = New System.Windows.Forms.ToolStripButton()
        Me.MonitorButton = New System.Windows.Forms.ToolStripButton()
        Me.TrayIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.TaskTree = New System.Windows.Forms.TreeView()
        Me.TreeContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OpenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreeImages = New System.Windows.Forms.ImageList(Me.components)
        Me.RefreshTimer = New System.Windows.Forms.Timer(Me.components)
        Me.MainStatus.SuspendLayout()
        Me.MainMenu.SuspendLayout()
        Me.MainToolStrip.SuspendLayout()
        Me.TreeContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainStatus
        '
        Me.MainStatus.Font = New System.Drawing.Font(StringLookup.GetString(-221893284), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateTimeLabel, Me.MessageLabel, Me.MessageLabel2})
        Me.MainStatus.Location = New System.Drawing.Point(0, 344)
        Me.MainStatus.Name = StringLookup.GetString(-221893988)
        Me.MainStatus.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MainStatus.Size = New System.Drawing.Size(789, 22)
        Me.MainStatus.TabIndex = 0
        Me.MainStatus.Text = StringLookup.GetString(-221893398)
        '
        'DateTimeLabel
        '
        Me.DateTimeLabel.Name = StringLookup.GetString(-221894001)
        Me.DateTimeLabel.Size = New System.Drawing.Size(22, 17)
        Me.DateTimeLabel.Text = StringLookup.GetString(-221893879)
        '
        'MessageLabel
        '
        Me.MessageLabel.Name = StringLookup.GetString(-221893865)
        Me.MessageLabel.Size = New System.Drawing.Size(22, 17)
        Me.MessageLabel.Text = StringLookup.GetString(-221893879)
        '
        'MessageLabel2
        '
        Me.MessageLabel2.Name = StringLookup.GetString(-221894014)
        Me.MessageLabel2.Size = New System.Drawing.Size(22, 17)
        Me.MessageLabel2.Text = StringLookup.GetString(-221893879)
        '
        'MainMenu
        '
        Me.MainMenu.BackColor = System.Drawing.Color.Gainsboro
        Me.MainMenu.Font = New System.Drawing.Font(StringLookup.GetString(-221893284), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.HelpMenu, Me.SiteMenuItem, Me.DebugMenu})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = StringLookup.GetString(-221893965)
        Me.MainMenu.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MainMenu.Size = New System.Drawing.Size(789, 24)
        Me.MainMenu.TabIndex = 1
        Me.MainMenu.Text = StringLookup.GetString(-221893978)
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitMenuItem})
        Me.FileMenu.Name = StringLookup.GetString(-221893931)
        Me.FileMenu.Size = New System.Drawing.Size(38, 20)
        Me.FileMenu.Text = StringLookup.GetString(-221893946)
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.Name = StringLookup.GetString(-221893894)
        Me.ExitMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.ExitMenuItem.Text = StringLookup.GetString(-221893914)
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CheckUpdatesMenuItem, Me.FileSeparatorB, Me.BugMenuItem, Me.HelpSeparator, Me.WebsiteMenuItem, Me.FileSeparatorA, Me.AboutMenuItem})
        Me.HelpMenu.Name = StringLookup.GetString(-221894373)
        Me.HelpMenu.Size = New System.Drawing.Size(25, 20)
        Me.HelpMenu.Text = StringLookup.GetString(-221894388)
        '
        'CheckUpdatesMenuItem
        '
        Me.CheckUpdatesMenuItem.Name = StringLookup.GetString(-221894396)
        Me.CheckUpdatesMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.CheckUpdatesMenuItem.Text = StringLookup.GetString(-221894360)
        '
        'FileSeparatorB
        '
        Me.FileSeparatorB.Name = StringLookup.GetString(-221894321)
        Me.FileSeparatorB.Size = New System.Drawing.Size(227, 6)
        '
        'BugMenuItem
        '
        Me.BugMenuItem.Name = StringLookup.GetString(-221894282)
        Me.BugMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.BugMenuItem.Text = StringLookup.GetString(-221894301)
        '
        'HelpSeparator
        '
        Me.HelpSeparator.Name = StringLookup.GetString(-221894256)
        Me.HelpSeparator.Size = New System.Drawing.Size(227, 6)
        '
        'WebsiteMenuItem
        '
        Me.WebsiteMenuItem.Name = StringLookup.GetString(-221894217)
        Me.WebsiteMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.WebsiteMenuItem.Text = StringLookup.GetString(-221894240)
        '
        'FileSeparatorA
        '
        Me.FileSeparatorA.Name = StringLookup.GetString(-221894205)
        Me.FileSeparatorA.Size = New System.Drawing.Size(227, 6)
        '
        'AboutMenuItem
        '
        Me.AboutMenuItem.Name = StringLookup.GetString(-221894166)
        Me.AboutMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.AboutMenuItem.Text = StringLookup.GetString(-221894635)
        '
        'SiteMenuItem
        '
        Me.SiteMenuItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.SiteMenuItem.ForeColor = System.Drawing.Color.DodgerBlue
        Me.SiteMenuItem.Name = StringLookup.GetString(-221894647)
        Me.SiteMenuItem.Size = New System.Drawing.Size(123, 20)
        Me.SiteMenuItem.Text = StringLookup.GetString(-221894598)
        '
        'DebugMenu
        '
        Me.DebugMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DebugTasksMenuItem, Me.DebugSeparatorA, Me.DebugXmlMenuItem, Me.DebugUserXmlMenuItem, Me.DebugSeparatorB, Me.DebugExceptionMenuItem, Me.DebugSeparatorC, Me.DebugGanttMenuItem, Me.DebugListMenuItem, Me.DebugSeparatorD, Me.ReloadMenuItem})
        Me.DebugMenu.ForeColor = System.Drawing.Color.Red
        Me.DebugMenu.Name = StringLookup.GetString(-221894621)
        Me.DebugMenu.Size = New System.Drawing.Size(104, 20)
        Me.DebugMenu.Text = StringLookup.GetString(-221894573)
        '
        'DebugTasksMenuItem
        '
        Me.DebugTasksMenuItem.Name = StringLookup.GetString(-221894591)
        Me.DebugTasksMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.DebugTasksMenuItem.Text = StringLookup.GetString(-221894549)
        '
        'DebugSeparatorA
        '
        Me.DebugSeparatorA.Name = StringLookup.GetString(-221894505)
        Me.DebugSeparatorA.Size = New System.Drawing.Size(232, 6)
        '
        'DebugXmlMenuItem
        '
        Me.DebugXmlMenuItem.Name = StringLookup.GetString(-221894466)
        Me.DebugXmlMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.DebugXmlMenuItem.Text = StringLookup.GetString(-221894488)
        '
        'DebugUserXmlMenuItem
        '
        Me.DebugUserXmlMenuItem.Name = StringLookup.GetString(-221894455)
        Me.DebugUserXmlMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.DebugUserXmlMenuItem.Text = StringLookup.GetString(-221894415)
        '
        'DebugSeparatorB
        '
        Me.DebugSeparatorB.Name = StringLookup.GetString(-221894890)
        Me.DebugSeparatorB.Size = New System.Drawing.Size(232, 6)
        '
        'DebugExceptionMenuItem
        '
        Me.DebugExceptionMenuItem.Name = StringLookup.GetString(-221894851)
        Me.DebugExceptionMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.DebugExceptionMenuItem.Text = StringLookup.GetString(-221894877)
        '
        'DebugSeparatorC
        '
        Me.DebugSeparatorC.Name = StringLookup.GetString(-221894829)
        Me.DebugSeparatorC.Size = New System.Drawing.Size(232, 6)
        '
        'DebugGanttMenuItem
        '
        Me.DebugGanttMenuItem.Name = StringLookup.GetString(-221894790)
        Me.DebugGanttMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.DebugGanttMenuItem.Text = StringLookup.GetString(-221894816)
        '
        'DebugListMenuItem
        '
        Me.DebugListMenuItem.Name = StringLookup.GetString(-221894769)
        Me.DebugListMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.DebugListMenuItem.Text = StringLookup.GetString(-221894730)
        '
        'DebugSeparatorD
        '
        Me.DebugSeparatorD.Name = StringLookup.GetString(-221894746)
        Me.DebugSeparatorD.Size = New System.Drawing.Size(232, 6)
        '
        'ReloadMenuItem
        '
        Me.ReloadMenuItem.Name = StringLookup.GetString(-221894707)
        Me.ReloadMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.ReloadMenuItem.Text = StringLookup.GetString(-221894666)
        '
        'MainToolStrip
        '
        Me.MainToolStrip.AutoSize = False
        Me.MainToolStrip.BackColor = System.Drawing.Color.Gainsboro
        Me.MainToolStrip.Font = New System.Drawing.Font(StringLookup.GetString(-221893284), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainToolStrip.GripMargin = New System.Windows.Forms.Padding(5)
        Me.MainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewTaskButton, Me.PrintButton, Me.SearchTextBox, Me.SearchButton, Me.HideButton, Me.MonitorButton})
        Me.MainToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.MainToolStrip.Name = StringLookup.GetString(-221894682)
        Me.MainToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MainToolStrip.Size = New System.Drawing.Size(789, 48)
        Me.MainToolStrip.TabIndex = 2
        Me.MainToolStrip.Text = StringLookup.GetString(-221895143)
        '
        'NewTaskButton
        '
        Me.NewTaskButton.AutoSize = False
        Me.NewTaskButton.Font = New System.Drawing.Font(StringLookup.GetString(-221893284), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewTaskButton.ForeColor = System.Drawing.Color.DimGray
        Me.NewTaskButton.Image = CType(resources.GetObject(StringLookup.GetString(-221895160)), System.Drawing.Image)
        Me.NewTaskButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.NewTaskButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewTaskButton.Name = StringLookup.GetString(-221895120)
        Me.NewTaskButton.Size = New System.Drawing.Size(60, 40)
        Me.NewTaskButton.Text = StringLookup.GetString(-221895074)
        Me.NewTaskButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'PrintButton
        '
        Me.PrintButton.AutoSize = False
        Me.PrintButton.Font = New System.Drawing.Font(StringLookup.GetString(-221893284), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrintButton.ForeColor = System.Drawing.Color.DimGray
        Me.PrintButton.Image = CType(resources.GetObject(StringLookup.GetString(-221895089)), System.Drawing.Image)
        Me.PrintButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PrintButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintButton.Name = StringLookup.GetString(-221895046)
        Me.PrintButton.Size = New System.Drawing.Size(60, 40)
        Me.PrintButton.Text = StringLookup.GetString(-221893447)
        Me.PrintButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'SearchTextBox
        '
        Me.SearchTextBox.Font = New System.Drawing.Font(StringLookup.GetString(-221893284), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchTextBox.Name = StringLookup.GetString(-221895061)
        Me.SearchTextBox.Size = New System.Drawing.Size(170, 48)
        '
        'SearchButton
        '
        Me.SearchButton.AutoSize = False
        Me.SearchButton.Font = New System.Drawing.Font(StringLookup.GetString(-221893284), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchButton.ForeColor = System.Drawing.Color.DimGray
        Me.SearchButton.Image = CType(resources.GetObject(StringLookup.GetString(-221895014)), System.Drawing.Image)
        Me.SearchButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SearchButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SearchButton.Name = StringLookup.GetString(-221894977)
        Me.SearchButton.Size = New System.Drawing.Size(60, 40)
        Me.SearchButton.Text = StringLookup.GetString(-221894998)
        Me.SearchButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'HideButton
        '
        Me.HideButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.HideButton.AutoSize = False
        Me.HideButton.Font = New System.Drawing.Font(StringLookup.GetString(-221893284), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HideButton.ForeColor = System.Drawing.Color.DimGray
        Me.HideButton.Image = CType(resources.GetObject(StringLookup.GetString(-221894947)), System.Drawing.Image)
        Me.HideButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.HideButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HideButton.Name = StringLookup.GetString(-221894967)
        Me.HideButton.Size = New System.Drawing.Size(60, 40)
        Me.HideButton.Text = StringLookup.GetString(-221894917)
        Me.HideButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'MonitorButton
        '
        Me.MonitorButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.MonitorButton.AutoSize = False
        Me.MonitorButton.Font = New System.Drawing.Font(StringLookup.GetString(-221893284), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MonitorButton.ForeColor = System.Drawing.Color.DimGray
        Me.MonitorButton.Image = CType(resources.GetObject(StringLookup.GetString(-221894928)), System.Drawing.Image)
        Me.MonitorButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MonitorButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MonitorButton.Name = StringLookup.GetString(-221895399)
        Me.MonitorButton.Size = New System.Drawing.Size(60, 40)
        Me.MonitorButton.Text = StringLookup.GetString(-221895416)
        Me.MonitorButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TrayIcon
        '
        Me.TrayIcon.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.TrayIcon.BalloonTipText = StringLookup.GetString(-221895366)
        Me.TrayIcon.BalloonTipTitle = StringLookup.GetString(-221895381)
        Me.TrayIcon.Text = StringLookup.GetString(-221895333)
        Me.TrayIcon.Visible = True
        '
        'TaskTree
        '
        Me.TaskTree.AllowDrop = True
        Me.TaskTree.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TaskTree.ContextMenuStrip = Me.TreeContextMenu
        Me.TaskTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TaskTree.Font = New System.Drawing.Font(StringLookup.GetString(-221893284), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TaskTree.FullRowSelect = True
        Me.TaskTree.HideSelection = False
        Me.TaskTree.ImageIndex = 0
        Me.TaskTree.ImageList = Me.TreeImages
        Me.TaskTree.Indent = 25
        Me.TaskTree.ItemHeight = 22
        Me.TaskTree.LineColor = System.Drawing.Color.Gray
        Me.TaskTree.Location = New System.Drawing.Point(0, 72)
        Me.TaskTree.Name = StringLookup.GetString(-221895344)
        TreeNode1.Name = StringLookup.GetString(-221893712)
        TreeNode1.Tag = StringLookup.GetString(-221895357)
        TreeNode1.Text = StringLookup.GetString(-221893712)
        TreeNode2.Name = StringLookup.GetString(-221893724)
        TreeNode2.Text = StringLookup.GetString(-221893724)
        TreeNode3.Name = StringLookup.GetString(-221893672)
        TreeNode3.Text = StringLookup.GetString(-221893672)
        TreeNode4.Name = StringLookup.GetString(-221893684)
        TreeNode4.Text = StringLookup.GetString(-221893684)
        TreeNode5.ImageIndex = 1
        TreeNode5.Name = StringLookup.GetString(-221893696)
        TreeNode5.Text = StringLookup.GetString(-221893696)
        TreeNode6.Name = StringLookup.GetString(-221893644)
        TreeNode6.Text = StringLookup.GetString(-221893644)
        TreeNode7.ImageIndex = 2
        TreeNode7.Name = StringLookup.GetString(-221893656)
        TreeNode7.Text = StringLookup.GetString(-221893656)
        TreeNode8.Name = StringLookup.GetString(-221894116)
        TreeNode8.Text = StringLookup.GetString(-221894116)
        TreeNode9.Name = StringLookup.GetString(-221894129)
        TreeNode9.Text = StringLookup.GetString(-221894129)
        TreeNode10.Name = StringLookup.GetString(-221894142)
        TreeNode10.Text = StringLookup.GetString(-221894142)
        TreeNode11.Name = StringLookup.GetString(-221894091)
        TreeNode11.Text = StringLookup.GetString(-221894091)
        TreeNode12.Name = StringLookup.GetString(-221894104)
        TreeNode12.Text = StringLookup.GetString(-221894104)
        TreeNode13.Name = StringLookup.GetString(-221894053)
        TreeNode13.Text = StringLookup.GetString(-221894053)
        TreeNode14.Name = StringLookup.GetString(-221894066)
        TreeNode14.Text = StringLookup.GetString(-221894066)
        TreeNode15.Name = StringLookup.GetString(-221894079)
        TreeNode15.Text = StringLookup.GetString(-221894079)
        TreeNode16.ImageIndex = 3
        TreeNode16.Name = StringLookup.GetString(-221894028)
        TreeNode16.Text = StringLookup.GetString(-221894028)
        TreeNode17.Name = StringLookup.GetString(-221894040)
        TreeNode17.Text = StringLookup.GetString(-221894040)
        Me.TaskTree.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode17})
        Me.TaskTree.SelectedImageIndex = 0
        Me.TaskTree.Size = New System.Drawing.Size(789, 272)
        Me.TaskTree.TabIndex = 3
        '
        'TreeContextMenu
        '
        Me.TreeContextMenu.Font = New System.Drawing.Font(StringLookup.GetString(-221893284), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenMenuItem, Me.AddMenuItem, Me.ContextSeparator, Me.DeleteMenuItem})
        Me.TreeContextMenu.Name = StringLookup.GetString(-221895308)
        Me.TreeContextMenu.Size = New System.Drawing.Size(179, 76)
        '
        'OpenMenuItem
        '
        Me.OpenMenuItem.Name = StringLookup.GetString(-221895320)
        Me.OpenMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.OpenMenuItem.Text = StringLookup.GetString(-221895271)
        '
        'AddMenuItem
        '
        Me.AddMenuItem.Name = StringLookup.GetString(-221895291)
        Me.AddMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.AddMenuItem.Text = StringLookup.GetString(-221895241)
        '
        'ContextSeparator
        '
        Me.ContextSeparator.Name = StringLookup.GetString(-221895262)
        Me.ContextSeparator.Size = New System.Drawing.Size(175, 6)
        '
        'DeleteMenuItem
        '
        Me.DeleteMenuItem.Name = StringLookup.GetString(-221895224)
        Me.DeleteMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.DeleteMenuItem.Text = StringLookup.GetString(-221895174)
        '
        'TreeImages
        '
        Me.TreeImages.ImageStream = CType(resources.GetObject(StringLookup.GetString(-221895187)), System.Windows.Forms.ImageListStreamer)
        Me.TreeImages.TransparentColor = System.Drawing.Color.Transparent
        Me.TreeImages.Images.SetKeyName(0, StringLookup.GetString(-221895658))
        Me.TreeImages.Images.SetKeyName(1, StringLookup.GetString(-221895676))
        Me.TreeImages.Images.SetKeyName(2, StringLookup.GetString(-221895635))
        Me.TreeImages.Images.SetKeyName(3, StringLookup.GetString(-221895596))
        Me.TreeImages.Images.SetKeyName(4, StringLookup.GetString(-221895554))
        Me.TreeImages.Images.SetKeyName(5, StringLookup.GetString(-221895571))
        Me.TreeImages.Images.SetKeyName(6, StringLookup.GetString(-221895527))
        '
        'RefreshTimer
        '
        Me.RefreshTimer.Interval = 30000
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(789, 366)
        Me.Controls.Add(Me.TaskTree)
        Me.Controls.Add(Me.MainToolStrip)
        Me.Controls.Add(Me.MainStatus)
        Me.Controls.Add(Me.MainMenu)
        Me.Font = New System.Drawing.Font(StringLookup.GetString(-221893284), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMenuStrip = Me.MainMenu
        Me.Name = StringLookup.GetString(-221895551)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = StringLookup.GetString(-221895551)
        Me.MainStatus.ResumeLayout(False)
        Me.MainStatus.PerformLayout()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.MainToolStrip.ResumeLayout(False)
        Me.MainToolStrip.PerformLayout()
        Me.TreeContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MainStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents NewTaskButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents DateTimeLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SiteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents SearchButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents HideButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents TrayIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents TaskTree As System.Windows.Forms.TreeView
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents MonitorButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents TreeImages As System.Windows.Forms.ImageList
    Friend WithEvents BugMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebsiteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileSeparatorA As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FileSeparatorB As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents DebugMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DebugTasksMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DebugXmlMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DebugExceptionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MessageLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TreeContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents OpenMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DebugGanttMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DebugListMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DebugUserXmlMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DebugSeparatorA As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DebugSeparatorB As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DebugSeparatorC As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MessageLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents DebugSeparatorD As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ReloadMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckUpdatesMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
