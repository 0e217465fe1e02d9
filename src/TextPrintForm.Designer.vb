<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class TextPrintForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TextPrintForm))
        Me.tbOUTPUT = New System.Windows.Forms.TextBox()
        Me.BtSAVE = New System.Windows.Forms.Button()
        Me.btPRINT = New System.Windows.Forms.Button()
        Me.btLOAD = New System.Windows.Forms.Button()
        Me.prnDOC = New System.Drawing.Printing.PrintDocument()
        Me.prnPrevDiag = New System.Windows.Forms.PrintPreviewDialog()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tsslMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbOUTPUT
        '
        Me.tbOUTPUT.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbOUTPUT.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbOUTPUT.Location = New System.Drawing.Point(5, 5)
        Me.tbOUTPUT.Multiline = True
        Me.tbOUTPUT.Name = "tbOUTPUT"
        Me.tbOUTPUT.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tbOUTPUT.Size = New System.Drawing.Size(699, 286)
        Me.tbOUTPUT.TabIndex = 0
        '
        'BtSAVE
        '
        Me.BtSAVE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtSAVE.Location = New System.Drawing.Point(708, 5)
        Me.BtSAVE.Name = "BtSAVE"
        Me.BtSAVE.Size = New System.Drawing.Size(65, 43)
        Me.BtSAVE.TabIndex = 1
        Me.BtSAVE.Text = "&SAVE"
        Me.BtSAVE.UseVisualStyleBackColor = True
        '
        'btPRINT
        '
        Me.btPRINT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btPRINT.Location = New System.Drawing.Point(708, 54)
        Me.btPRINT.Name = "btPRINT"
        Me.btPRINT.Size = New System.Drawing.Size(65, 43)
        Me.btPRINT.TabIndex = 2
        Me.btPRINT.Text = "&PRINT"
        Me.btPRINT.UseVisualStyleBackColor = True
        '
        'btLOAD
        '
        Me.btLOAD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btLOAD.Location = New System.Drawing.Point(708, 103)
        Me.btLOAD.Name = "btLOAD"
        Me.btLOAD.Size = New System.Drawing.Size(65, 43)
        Me.btLOAD.TabIndex = 3
        Me.btLOAD.Text = "&LOAD"
        Me.btLOAD.UseVisualStyleBackColor = True
        '
        'prnDOC
        '
        Me.prnDOC.DocumentName = ""
        '
        'prnPrevDiag
        '
        Me.prnPrevDiag.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.prnPrevDiag.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.prnPrevDiag.ClientSize = New System.Drawing.Size(400, 300)
        Me.prnPrevDiag.Document = Me.prnDOC
        Me.prnPrevDiag.Enabled = True
        Me.prnPrevDiag.Icon = CType(resources.GetObject("prnPrevDiag.Icon"), System.Drawing.Icon)
        Me.prnPrevDiag.Name = "prnPrevDiag"
        Me.prnPrevDiag.UseAntiAlias = True
        Me.prnPrevDiag.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 296)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(785, 22)
        Me.StatusStrip1.TabIndex = 4
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tsslMSG
        '
        Me.tsslMSG.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsslMSG.Name = "tsslMSG"
        Me.tsslMSG.Size = New System.Drawing.Size(20, 17)
        Me.tsslMSG.Text = "---"
        '
        'TextPrintForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(785, 318)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btLOAD)
        Me.Controls.Add(Me.btPRINT)
        Me.Controls.Add(Me.BtSAVE)
        Me.Controls.Add(Me.tbOUTPUT)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmLOG"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmLOG"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbOUTPUT As System.Windows.Forms.TextBox
    Friend WithEvents BtSAVE As System.Windows.Forms.Button
    Friend WithEvents btPRINT As System.Windows.Forms.Button
    Friend WithEvents btLOAD As System.Windows.Forms.Button
    Friend WithEvents prnDOC As System.Drawing.Printing.PrintDocument
    Friend WithEvents prnPrevDiag As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslMSG As System.Windows.Forms.ToolStripStatusLabel
End Class
