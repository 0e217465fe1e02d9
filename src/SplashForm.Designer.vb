<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SplashForm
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
        Me.tmrCOUNTDOWN = New System.Windows.Forms.Timer(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbSW_STATUS = New System.Windows.Forms.Label()
        Me.lbSW_EDITION = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbSW_FULLVERSION = New System.Windows.Forms.Label()
        Me.pbLOAD = New System.Windows.Forms.ProgressBar()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmrCOUNTDOWN
        '
        Me.tmrCOUNTDOWN.Interval = 1000
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(123, 214)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(308, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Chúc các bạn có những phút giây giải trí và nghỉ ngơi vui vẻ."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label3.Location = New System.Drawing.Point(320, 227)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(111, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Minh Khoa >> Tran Binh"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lbSW_STATUS)
        Me.Panel1.Controls.Add(Me.lbSW_EDITION)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.lbSW_FULLVERSION)
        Me.Panel1.Controls.Add(Me.pbLOAD)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(444, 258)
        Me.Panel1.TabIndex = 4
        '
        'lbSW_STATUS
        '
        Me.lbSW_STATUS.AutoSize = True
        Me.lbSW_STATUS.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSW_STATUS.ForeColor = System.Drawing.Color.Red
        Me.lbSW_STATUS.Location = New System.Drawing.Point(330, 140)
        Me.lbSW_STATUS.Name = "lbSW_STATUS"
        Me.lbSW_STATUS.Size = New System.Drawing.Size(32, 16)
        Me.lbSW_STATUS.TabIndex = 6
        Me.lbSW_STATUS.Text = "TRIAL"
        Me.lbSW_STATUS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbSW_EDITION
        '
        Me.lbSW_EDITION.AutoSize = True
        Me.lbSW_EDITION.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSW_EDITION.Location = New System.Drawing.Point(8, 140)
        Me.lbSW_EDITION.Name = "lbSW_EDITION"
        Me.lbSW_EDITION.Size = New System.Drawing.Size(78, 16)
        Me.lbSW_EDITION.TabIndex = 5
        Me.lbSW_EDITION.Text = "ENTERPRISE"
        Me.lbSW_EDITION.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(AppResources.SPLASH(), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(3, 11)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(434, 101)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'lbSW_FULLVERSION
        '
        Me.lbSW_FULLVERSION.AutoSize = True
        Me.lbSW_FULLVERSION.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSW_FULLVERSION.Location = New System.Drawing.Point(8, 124)
        Me.lbSW_FULLVERSION.Name = "lbSW_FULLVERSION"
        Me.lbSW_FULLVERSION.Size = New System.Drawing.Size(74, 16)
        Me.lbSW_FULLVERSION.TabIndex = 4
        Me.lbSW_FULLVERSION.Text = "(v2012.1.2)"
        Me.lbSW_FULLVERSION.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pbLOAD
        '
        Me.pbLOAD.Location = New System.Drawing.Point(11, 174)
        Me.pbLOAD.Name = "pbLOAD"
        Me.pbLOAD.Size = New System.Drawing.Size(420, 20)
        Me.pbLOAD.TabIndex = 2
        '
        'frmSPLASH
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(444, 258)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSPLASH"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmSPLASH"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tmrCOUNTDOWN As System.Windows.Forms.Timer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pbLOAD As System.Windows.Forms.ProgressBar
    Friend WithEvents lbSW_FULLVERSION As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbSW_EDITION As System.Windows.Forms.Label
    Friend WithEvents lbSW_STATUS As System.Windows.Forms.Label

End Class
