<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrintPreviewForm
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrintPreviewForm))
        Me.PrnPgSetupDiag = New System.Windows.Forms.PageSetupDialog()
        Me.PrnDoc = New System.Drawing.Printing.PrintDocument()
        Me.PrnDiag = New System.Windows.Forms.PrintDialog()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PrnPreViewDoc = New System.Windows.Forms.PrintPreviewControl()
        Me.btPGDN = New ImageButton()
        Me.btPGUP = New ImageButton()
        Me.btZOOMIN = New ImageButton()
        Me.btZOOM = New ImageButton()
        Me.btZOOMOUT = New ImageButton()
        Me.gbPRN_SETUP = New ImageButton()
        Me.gbPRN_PRINT = New ImageButton()
        Me.RTB = New LinkTextBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PrnPgSetupDiag
        '
        Me.PrnPgSetupDiag.AllowMargins = False
        Me.PrnPgSetupDiag.AllowPrinter = False
        Me.PrnPgSetupDiag.Document = Me.PrnDoc
        Me.PrnPgSetupDiag.EnableMetric = True
        '
        'PrnDoc
        '
        Me.PrnDoc.DocumentName = StringLookup.GetString(-221892893)
        '
        'PrnDiag
        '
        Me.PrnDiag.AllowCurrentPage = True
        Me.PrnDiag.AllowPrintToFile = False
        Me.PrnDiag.AllowSelection = True
        Me.PrnDiag.AllowSomePages = True
        Me.PrnDiag.Document = Me.PrnDoc
        Me.PrnDiag.UseEXDialog = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.PrnPreViewDoc)
        Me.Panel1.ForeColor = System.Drawing.Color.Gray
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = StringLookup.GetString(-221895969)
        Me.Panel1.Size = New System.Drawing.Size(677, 292)
        Me.Panel1.TabIndex = 4
        '
        'PrnPreViewDoc
        '
        Me.PrnPreViewDoc.AutoZoom = False
        Me.PrnPreViewDoc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PrnPreViewDoc.Location = New System.Drawing.Point(0, 0)
        Me.PrnPreViewDoc.Name = StringLookup.GetString(-221895982)
        Me.PrnPreViewDoc.Size = New System.Drawing.Size(675, 290)
        Me.PrnPreViewDoc.TabIndex = 1
        Me.PrnPreViewDoc.UseAntiAlias = True
        Me.PrnPreViewDoc.Zoom = 0.75R
        '
        'btPGDN
        '
        Me.btPGDN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btPGDN.SetBorderColor(System.Drawing.Color.Silver)
        Me.btPGDN.SetTextColor(System.Drawing.Color.Black)
        Me.btPGDN.Image = CType(resources.GetObject(StringLookup.GetString(-221895938)), System.Drawing.Image)
        Me.btPGDN.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btPGDN.SetBackgroundColor(System.Drawing.Color.Transparent)
        Me.btPGDN.Location = New System.Drawing.Point(370, 310)
        Me.btPGDN.Name = StringLookup.GetString(-221895957)
        Me.btPGDN.SetHoverColor(System.Drawing.Color.DarkGray)
        Me.btPGDN.Size = New System.Drawing.Size(43, 43)
        Me.btPGDN.TabIndex = 9
        Me.btPGDN.Text = StringLookup.GetString(-221896418)
        Me.btPGDN.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btPGUP
        '
        Me.btPGUP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btPGUP.SetBorderColor(System.Drawing.Color.Silver)
        Me.btPGUP.SetTextColor(System.Drawing.Color.Black)
        Me.btPGUP.Image = CType(resources.GetObject(StringLookup.GetString(-221896427)), System.Drawing.Image)
        Me.btPGUP.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btPGUP.SetBackgroundColor(System.Drawing.Color.Transparent)
        Me.btPGUP.Location = New System.Drawing.Point(321, 310)
        Me.btPGUP.Name = StringLookup.GetString(-221896446)
        Me.btPGUP.SetHoverColor(System.Drawing.Color.DarkGray)
        Me.btPGUP.Size = New System.Drawing.Size(43, 43)
        Me.btPGUP.TabIndex = 8
        Me.btPGUP.Text = StringLookup.GetString(-221896395)
        Me.btPGUP.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btZOOMIN
        '
        Me.btZOOMIN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btZOOMIN.SetBorderColor(System.Drawing.Color.Silver)
        Me.btZOOMIN.SetTextColor(System.Drawing.Color.Black)
        Me.btZOOMIN.Image = CType(resources.GetObject(StringLookup.GetString(-221896404)), System.Drawing.Image)
        Me.btZOOMIN.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btZOOMIN.SetBackgroundColor(System.Drawing.Color.Transparent)
        Me.btZOOMIN.Location = New System.Drawing.Point(235, 310)
        Me.btZOOMIN.Name = StringLookup.GetString(-221896362)
        Me.btZOOMIN.SetHoverColor(System.Drawing.Color.DarkGray)
        Me.btZOOMIN.Size = New System.Drawing.Size(43, 43)
        Me.btZOOMIN.TabIndex = 7
        Me.btZOOMIN.Text = StringLookup.GetString(-221896378)
        Me.btZOOMIN.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btZOOM
        '
        Me.btZOOM.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btZOOM.SetBorderColor(System.Drawing.Color.Silver)
        Me.btZOOM.SetTextColor(System.Drawing.Color.Black)
        Me.btZOOM.Image = CType(resources.GetObject(StringLookup.GetString(-221896322)), System.Drawing.Image)
        Me.btZOOM.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btZOOM.SetBackgroundColor(System.Drawing.Color.Transparent)
        Me.btZOOM.Location = New System.Drawing.Point(186, 310)
        Me.btZOOM.Name = StringLookup.GetString(-221896341)
        Me.btZOOM.SetHoverColor(System.Drawing.Color.DarkGray)
        Me.btZOOM.Size = New System.Drawing.Size(43, 43)
        Me.btZOOM.TabIndex = 6
        Me.btZOOM.Text = StringLookup.GetString(-221896290)
        Me.btZOOM.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btZOOMOUT
        '
        Me.btZOOMOUT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btZOOMOUT.SetBorderColor(System.Drawing.Color.Silver)
        Me.btZOOMOUT.SetTextColor(System.Drawing.Color.Black)
        Me.btZOOMOUT.Image = CType(resources.GetObject(StringLookup.GetString(-221896300)), System.Drawing.Image)
        Me.btZOOMOUT.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btZOOMOUT.SetBackgroundColor(System.Drawing.Color.Transparent)
        Me.btZOOMOUT.Location = New System.Drawing.Point(137, 310)
        Me.btZOOMOUT.Name = StringLookup.GetString(-221896257)
        Me.btZOOMOUT.SetHoverColor(System.Drawing.Color.DarkGray)
        Me.btZOOMOUT.Size = New System.Drawing.Size(43, 43)
        Me.btZOOMOUT.TabIndex = 5
        Me.btZOOMOUT.Text = StringLookup.GetString(-221896272)
        Me.btZOOMOUT.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'gbPRN_SETUP
        '
        Me.gbPRN_SETUP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gbPRN_SETUP.SetBorderColor(System.Drawing.Color.Silver)
        Me.gbPRN_SETUP.SetTextColor(System.Drawing.Color.Black)
        Me.gbPRN_SETUP.Image = CType(resources.GetObject(StringLookup.GetString(-221896280)), System.Drawing.Image)
        Me.gbPRN_SETUP.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.gbPRN_SETUP.SetBackgroundColor(System.Drawing.Color.Transparent)
        Me.gbPRN_SETUP.Location = New System.Drawing.Point(12, 310)
        Me.gbPRN_SETUP.Name = StringLookup.GetString(-221896240)
        Me.gbPRN_SETUP.SetHoverColor(System.Drawing.Color.DarkGray)
        Me.gbPRN_SETUP.Size = New System.Drawing.Size(75, 43)
        Me.gbPRN_SETUP.TabIndex = 2
        Me.gbPRN_SETUP.Text = StringLookup.GetString(-221896194)
        Me.gbPRN_SETUP.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'gbPRN_PRINT
        '
        Me.gbPRN_PRINT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPRN_PRINT.SetBorderColor(System.Drawing.Color.Silver)
        Me.gbPRN_PRINT.SetTextColor(System.Drawing.Color.Black)
        Me.gbPRN_PRINT.Image = CType(resources.GetObject(StringLookup.GetString(-221896206)), System.Drawing.Image)
        Me.gbPRN_PRINT.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.gbPRN_PRINT.SetBackgroundColor(System.Drawing.Color.Transparent)
        Me.gbPRN_PRINT.Location = New System.Drawing.Point(614, 310)
        Me.gbPRN_PRINT.Name = StringLookup.GetString(-221896678)
        Me.gbPRN_PRINT.SetHoverColor(System.Drawing.Color.DarkGray)
        Me.gbPRN_PRINT.Size = New System.Drawing.Size(75, 43)
        Me.gbPRN_PRINT.TabIndex = 1
        Me.gbPRN_PRINT.Text = StringLookup.GetString(-221893447)
        Me.gbPRN_PRINT.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'RTB
        '
        Me.RTB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RTB.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RTB.Font = New System.Drawing.Font(StringLookup.GetString(-221893298), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB.Location = New System.Drawing.Point(575, 326)
        Me.RTB.Name = StringLookup.GetString(-221896696)
        Me.RTB.Size = New System.Drawing.Size(33, 27)
        Me.RTB.TabIndex = 0
        Me.RTB.Text = ""
        Me.RTB.Visible = False
        '
        'PrintPreviewForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(701, 365)
        Me.Controls.Add(Me.btPGDN)
        Me.Controls.Add(Me.btPGUP)
        Me.Controls.Add(Me.btZOOMIN)
        Me.Controls.Add(Me.btZOOM)
        Me.Controls.Add(Me.btZOOMOUT)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.gbPRN_SETUP)
        Me.Controls.Add(Me.gbPRN_PRINT)
        Me.Controls.Add(Me.RTB)
        Me.Font = New System.Drawing.Font(StringLookup.GetString(-221893284), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = StringLookup.GetString(-221896642)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = StringLookup.GetString(-221896658)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gbPRN_PRINT As ImageButton 'PRINT REPORT BUTTON
    Friend WithEvents PrnPgSetupDiag As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrnDoc As System.Drawing.Printing.PrintDocument 'REPORT PRINT DOC
    Friend WithEvents PrnDiag As System.Windows.Forms.PrintDialog
    Friend WithEvents gbPRN_SETUP As ImageButton 'PAGE SETYP BUTTON
    Friend WithEvents Panel1 As System.Windows.Forms.Panel 'PRINT PREVIEW PANEL
    Friend WithEvents RTB As LinkTextBox
    Friend WithEvents PrnPreViewDoc As System.Windows.Forms.PrintPreviewControl
    Friend WithEvents btZOOMOUT As ImageButton 'ZOOM OUT BUTTON
    Friend WithEvents btZOOM As ImageButton
    Friend WithEvents btZOOMIN As ImageButton 'ZOOM IN BUTTON
    Friend WithEvents btPGDN As ImageButton
    Friend WithEvents btPGUP As ImageButton

End Class
