<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TaskEditForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TaskEditForm))
        Me.tbSUBJECT = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.rbPRIORITY_H = New System.Windows.Forms.RadioButton
        Me.rbPRIORITY_N = New System.Windows.Forms.RadioButton
        Me.rbPRIORITY_L = New System.Windows.Forms.RadioButton
        Me.tbPROGRESS = New System.Windows.Forms.TrackBar
        Me.lbPROGRESS = New System.Windows.Forms.Label
        Me.tbPREDECESSOR = New System.Windows.Forms.TextBox
        Me.btACCEPT = New ImageButton
        CType(Me.tbPROGRESS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbSUBJECT
        '
        Me.tbSUBJECT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSUBJECT.Font = New System.Drawing.Font(StringLookup.GetString(-221893284), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSUBJECT.Location = New System.Drawing.Point(83, 12)
        Me.tbSUBJECT.Name = StringLookup.GetString(-221896526)
        Me.tbSUBJECT.Size = New System.Drawing.Size(526, 23)
        Me.tbSUBJECT.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 17)
        Me.Label1.Name = StringLookup.GetString(-221896542)
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = StringLookup.GetString(-221896491)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 55)
        Me.Label2.Name = StringLookup.GetString(-221896507)
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = StringLookup.GetString(-221896456)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 138)
        Me.Label6.Name = StringLookup.GetString(-221896473)
        Me.Label6.Size = New System.Drawing.Size(66, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = StringLookup.GetString(-221888742)
        '
        'rbPRIORITY_H
        '
        Me.rbPRIORITY_H.AutoSize = True
        Me.rbPRIORITY_H.Location = New System.Drawing.Point(83, 53)
        Me.rbPRIORITY_H.Name = StringLookup.GetString(-221888759)
        Me.rbPRIORITY_H.Size = New System.Drawing.Size(50, 17)
        Me.rbPRIORITY_H.TabIndex = 1
        Me.rbPRIORITY_H.TabStop = True
        Me.rbPRIORITY_H.Text = StringLookup.GetString(-221888714)
        Me.rbPRIORITY_H.UseVisualStyleBackColor = True
        '
        'rbPRIORITY_N
        '
        Me.rbPRIORITY_N.AutoSize = True
        Me.rbPRIORITY_N.Location = New System.Drawing.Point(83, 76)
        Me.rbPRIORITY_N.Name = StringLookup.GetString(-221888725)
        Me.rbPRIORITY_N.Size = New System.Drawing.Size(66, 17)
        Me.rbPRIORITY_N.TabIndex = 2
        Me.rbPRIORITY_N.TabStop = True
        Me.rbPRIORITY_N.Text = StringLookup.GetString(-221888680)
        Me.rbPRIORITY_N.UseVisualStyleBackColor = True
        '
        'rbPRIORITY_L
        '
        Me.rbPRIORITY_L.AutoSize = True
        Me.rbPRIORITY_L.Location = New System.Drawing.Point(83, 99)
        Me.rbPRIORITY_L.Name = StringLookup.GetString(-221888693)
        Me.rbPRIORITY_L.Size = New System.Drawing.Size(47, 17)
        Me.rbPRIORITY_L.TabIndex = 3
        Me.rbPRIORITY_L.TabStop = True
        Me.rbPRIORITY_L.Text = StringLookup.GetString(-221888648)
        Me.rbPRIORITY_L.UseVisualStyleBackColor = True
        '
        'tbPROGRESS
        '
        Me.tbPROGRESS.LargeChange = 25
        Me.tbPROGRESS.Location = New System.Drawing.Point(71, 125)
        Me.tbPROGRESS.Maximum = 100
        Me.tbPROGRESS.Name = StringLookup.GetString(-221888658)
        Me.tbPROGRESS.Size = New System.Drawing.Size(196, 45)
        Me.tbPROGRESS.SmallChange = 25
        Me.tbPROGRESS.TabIndex = 6
        Me.tbPROGRESS.TickFrequency = 25
        Me.tbPROGRESS.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'lbPROGRESS
        '
        Me.lbPROGRESS.AutoSize = True
        Me.lbPROGRESS.Location = New System.Drawing.Point(274, 138)
        Me.lbPROGRESS.Name = StringLookup.GetString(-221888611)
        Me.lbPROGRESS.Size = New System.Drawing.Size(19, 13)
        Me.lbPROGRESS.TabIndex = 15
        Me.lbPROGRESS.Text = StringLookup.GetString(-221888628)
        '
        'tbPREDECESSOR
        '
        Me.tbPREDECESSOR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPREDECESSOR.BackColor = System.Drawing.Color.White
        Me.tbPREDECESSOR.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbPREDECESSOR.Font = New System.Drawing.Font(StringLookup.GetString(-221893284), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbPREDECESSOR.Location = New System.Drawing.Point(512, 41)
        Me.tbPREDECESSOR.Name = StringLookup.GetString(-221888636)
        Me.tbPREDECESSOR.ReadOnly = True
        Me.tbPREDECESSOR.Size = New System.Drawing.Size(97, 14)
        Me.tbPREDECESSOR.TabIndex = 19
        Me.tbPREDECESSOR.Visible = False
        '
        'btACCEPT
        '
        Me.btACCEPT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btACCEPT.BorderColor = System.Drawing.Color.DarkGray
        Me.btACCEPT.Font = New System.Drawing.Font(StringLookup.GetString(-221893284), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btACCEPT.Image = CType(resources.GetObject(StringLookup.GetString(-221888592)), System.Drawing.Image)
        Me.btACCEPT.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btACCEPT.LightingColorEnabled = System.Drawing.Color.DarkGray
        Me.btACCEPT.Location = New System.Drawing.Point(469, 119)
        Me.btACCEPT.Name = StringLookup.GetString(-221888549)
        Me.btACCEPT.ShineColorLeft = System.Drawing.Color.Transparent
        Me.btACCEPT.Size = New System.Drawing.Size(140, 52)
        Me.btACCEPT.TabIndex = 18
        Me.btACCEPT.Text = StringLookup.GetString(-221888564)
        Me.btACCEPT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TaskEditForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(621, 183)
        Me.Controls.Add(Me.tbPREDECESSOR)
        Me.Controls.Add(Me.btACCEPT)
        Me.Controls.Add(Me.lbPROGRESS)
        Me.Controls.Add(Me.tbPROGRESS)
        Me.Controls.Add(Me.rbPRIORITY_L)
        Me.Controls.Add(Me.rbPRIORITY_N)
        Me.Controls.Add(Me.rbPRIORITY_H)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tbSUBJECT)
        Me.Font = New System.Drawing.Font(StringLookup.GetString(-221893284), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimumSize = New System.Drawing.Size(629, 217)
        Me.Name = StringLookup.GetString(-221888513)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = StringLookup.GetString(-221888513)
        CType(Me.tbPROGRESS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbSUBJECT As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents rbPRIORITY_H As System.Windows.Forms.RadioButton
    Friend WithEvents rbPRIORITY_N As System.Windows.Forms.RadioButton
    Friend WithEvents rbPRIORITY_L As System.Windows.Forms.RadioButton
    Friend WithEvents tbPROGRESS As System.Windows.Forms.TrackBar
    Friend WithEvents lbPROGRESS As System.Windows.Forms.Label
    Friend WithEvents btACCEPT As ImageButton
    Friend WithEvents tbPREDECESSOR As System.Windows.Forms.TextBox

End Class
