<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso Not (components Is Nothing) Then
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
        Me.MainTabControl = New System.Windows.Forms.TabControl
        Me.GeneralTab = New System.Windows.Forms.TabPage
        Me.StatusLabel = New System.Windows.Forms.Label
        Me.EditionLabel = New System.Windows.Forms.Label
        Me.FullVersionLabel = New System.Windows.Forms.Label
        Me.WebsiteLabel = New System.Windows.Forms.Label
        Me.CopyrightLabel = New System.Windows.Forms.Label
        Me.LogoBox = New System.Windows.Forms.PictureBox
        Me.EulaTab = New System.Windows.Forms.TabPage
        Me.EulaText = New LinkTextBox
        Me.CreditsTab = New System.Windows.Forms.TabPage
        Me.CreditsText = New LinkTextBox
        Me.EulaPanel = New System.Windows.Forms.Panel
        Me.CreditsPanel = New System.Windows.Forms.Panel
        Me.MainTabControl.SuspendLayout()
        Me.GeneralTab.SuspendLayout()
        CType(Me.LogoBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EulaTab.SuspendLayout()
        Me.CreditsTab.SuspendLayout()
        Me.EulaPanel.SuspendLayout()
        Me.CreditsPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainTabControl
        '
        Me.MainTabControl.Controls.Add(Me.GeneralTab)
        Me.MainTabControl.Controls.Add(Me.EulaTab)
        Me.MainTabControl.Controls.Add(Me.CreditsTab)
        Me.MainTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainTabControl.Location = New System.Drawing.Point(0, 0)
        Me.MainTabControl.Name = "TabControl1"
        Me.MainTabControl.SelectedIndex = 0
        Me.MainTabControl.Size = New System.Drawing.Size(454, 330)
        Me.MainTabControl.TabIndex = 0
        '
        'GeneralTab
        '
        Me.GeneralTab.Controls.Add(Me.StatusLabel)
        Me.GeneralTab.Controls.Add(Me.EditionLabel)
        Me.GeneralTab.Controls.Add(Me.FullVersionLabel)
        Me.GeneralTab.Controls.Add(Me.WebsiteLabel)
        Me.GeneralTab.Controls.Add(Me.CopyrightLabel)
        Me.GeneralTab.Controls.Add(Me.LogoBox)
        Me.GeneralTab.Location = New System.Drawing.Point(4, 22)
        Me.GeneralTab.Name = "TabPage1"
        Me.GeneralTab.Padding = New System.Windows.Forms.Padding(3)
        Me.GeneralTab.Size = New System.Drawing.Size(446, 304)
        Me.GeneralTab.TabIndex = 0
        Me.GeneralTab.Text = "APP INFO"
        Me.GeneralTab.UseVisualStyleBackColor = True
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.Red
        Me.StatusLabel.Location = New System.Drawing.Point(330, 141)
        Me.StatusLabel.Name = "lbSW_STATUS"
        Me.StatusLabel.Size = New System.Drawing.Size(32, 16)
        Me.StatusLabel.TabIndex = 14
        Me.StatusLabel.Text = "XX"
        Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EditionLabel
        '
        Me.EditionLabel.AutoSize = True
        Me.EditionLabel.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditionLabel.Location = New System.Drawing.Point(8, 141)
        Me.EditionLabel.Name = "lbSW_EDITION"
        Me.EditionLabel.Size = New System.Drawing.Size(78, 16)
        Me.EditionLabel.TabIndex = 13
        Me.EditionLabel.Text = "EDITION:"
        Me.EditionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FullVersionLabel
        '
        Me.FullVersionLabel.AutoSize = True
        Me.FullVersionLabel.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FullVersionLabel.Location = New System.Drawing.Point(8, 125)
        Me.FullVersionLabel.Name = "lbSW_FULLVERSION"
        Me.FullVersionLabel.Size = New System.Drawing.Size(74, 16)
        Me.FullVersionLabel.TabIndex = 12
        Me.FullVersionLabel.Text = "STATUS:"
        Me.FullVersionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'WebsiteLabel
        '
        Me.WebsiteLabel.AutoSize = True
        Me.WebsiteLabel.ForeColor = System.Drawing.Color.DodgerBlue
        Me.WebsiteLabel.Location = New System.Drawing.Point(320, 270)
        Me.WebsiteLabel.Name = "Label3"
        Me.WebsiteLabel.Size = New System.Drawing.Size(111, 13)
        Me.WebsiteLabel.TabIndex = 8
        Me.WebsiteLabel.Text = "PORTABLE EDITION"
        '
        'CopyrightLabel
        '
        Me.CopyrightLabel.AutoSize = True
        Me.CopyrightLabel.Location = New System.Drawing.Point(123, 257)
        Me.CopyrightLabel.Name = "Label2"
        Me.CopyrightLabel.Size = New System.Drawing.Size(308, 13)
        Me.CopyrightLabel.TabIndex = 7
        Me.CopyrightLabel.Text = "Advanced Taskbar == ONLY HARD LINK > SHOW AS QUICK ACCESS"
        '
        'LogoBox
        '
        Me.LogoBox.Image = AppResources.LOGO
        Me.LogoBox.Location = New System.Drawing.Point(6, 6)
        Me.LogoBox.Name = "PictureBox1"
        Me.LogoBox.Size = New System.Drawing.Size(434, 101)
        Me.LogoBox.TabIndex = 6
        Me.LogoBox.TabStop = False
        '
        'EulaTab
        '
        Me.EulaTab.Controls.Add(Me.EulaPanel)
        Me.EulaTab.Location = New System.Drawing.Point(4, 22)
        Me.EulaTab.Name = "TabPage2"
        Me.EulaTab.Padding = New System.Windows.Forms.Padding(3)
        Me.EulaTab.Size = New System.Drawing.Size(446, 304)
        Me.EulaTab.TabIndex = 1
        Me.EulaTab.Text = "LICENSE"
        Me.EulaTab.UseVisualStyleBackColor = True
        '
        'EulaText
        '
        Me.EulaText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EulaText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EulaText.Location = New System.Drawing.Point(0, 0)
        Me.EulaText.Name = "rtbEULA"
        Me.EulaText.Size = New System.Drawing.Size(438, 296)
        Me.EulaText.TabIndex = 0
        Me.EulaText.Text = ""
        '
        'CreditsTab
        '
        Me.CreditsTab.Controls.Add(Me.CreditsPanel)
        Me.CreditsTab.Location = New System.Drawing.Point(4, 22)
        Me.CreditsTab.Name = "TabPage3"
        Me.CreditsTab.Padding = New System.Windows.Forms.Padding(3)
        Me.CreditsTab.Size = New System.Drawing.Size(446, 304)
        Me.CreditsTab.TabIndex = 2
        Me.CreditsTab.Text = "CREDITS"
        Me.CreditsTab.UseVisualStyleBackColor = True
        '
        'CreditsText
        '
        Me.CreditsText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CreditsText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CreditsText.Location = New System.Drawing.Point(0, 0)
        Me.CreditsText.Name = "rtbCREDITS"
        Me.CreditsText.Size = New System.Drawing.Size(438, 296)
        Me.CreditsText.TabIndex = 0
        Me.CreditsText.Text = ""
        '
        'EulaPanel
        '
        Me.EulaPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EulaPanel.Controls.Add(Me.EulaText)
        Me.EulaPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EulaPanel.Location = New System.Drawing.Point(3, 3)
        Me.EulaPanel.Name = "Panel1"
        Me.EulaPanel.Size = New System.Drawing.Size(440, 298)
        Me.EulaPanel.TabIndex = 1
        '
        'CreditsPanel
        '
        Me.CreditsPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CreditsPanel.Controls.Add(Me.CreditsText)
        Me.CreditsPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CreditsPanel.Location = New System.Drawing.Point(3, 3)
        Me.CreditsPanel.Name = "Panel2"
        Me.CreditsPanel.Size = New System.Drawing.Size(440, 298)
        Me.CreditsPanel.TabIndex = 1
        '
        'AboutForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(454, 330)
        Me.Controls.Add(Me.MainTabControl)
        Me.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fABOUTnorremexSW"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "fABOUTnorremexSW"
        Me.TopMost = True
        Me.MainTabControl.ResumeLayout(False)
        Me.GeneralTab.ResumeLayout(False)
        Me.GeneralTab.PerformLayout()
        CType(Me.LogoBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EulaTab.ResumeLayout(False)
        Me.CreditsTab.ResumeLayout(False)
        Me.EulaPanel.ResumeLayout(False)
        Me.CreditsPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainTabControl As System.Windows.Forms.TabControl
    Friend WithEvents GeneralTab As System.Windows.Forms.TabPage
    Friend WithEvents EulaTab As System.Windows.Forms.TabPage
    Friend WithEvents LogoBox As System.Windows.Forms.PictureBox
    Friend WithEvents CreditsTab As System.Windows.Forms.TabPage
    Friend WithEvents CreditsText As LinkTextBox
    Friend WithEvents EulaText As LinkTextBox
    Friend WithEvents WebsiteLabel As System.Windows.Forms.Label
    Friend WithEvents CopyrightLabel As System.Windows.Forms.Label
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents EditionLabel As System.Windows.Forms.Label
    Friend WithEvents FullVersionLabel As System.Windows.Forms.Label
    Friend WithEvents EulaPanel As System.Windows.Forms.Panel
    Friend WithEvents CreditsPanel As System.Windows.Forms.Panel
End Class
