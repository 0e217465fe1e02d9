' Edits one clsTASK through the form's controls. The caller must set Task and Mode before the form
' loads, because Load picks the title and button text from Mode and then copies Task into the
' controls through GetTask. Accepting, by button or by Enter in the subject box, copies the
' controls back through SetTask and refuses an empty subject. It then adds the task or searches
' the list by ID, depending on Mode, saves the database and closes the form.
Imports bririRex.QUAVEVIO.clsCLASSES

Friend Class TaskEditForm

    ''' <summary>
    ''' Mode is compared with two looked-up strings. Any other value leaves the title unchanged and
    ''' makes accepting only save.
    ''' </summary>
    Public Task As New clsTASK, Mode As String


    ''' <summary>
    ''' If no priority button is checked, Task.Priority keeps its earlier value.
    ''' </summary>
    Private Sub SetTask()
        Task.Predecessor = tbPREDECESSOR.Text
        Task.Subject = tbSUBJECT.Text

        If rbPRIORITY_H.Checked Then
            Task.Priority = clsTASK.PNSI.PRIORITY.HIGH
        ElseIf rbPRIORITY_N.Checked Then
            Task.Priority = clsTASK.PNSI.PRIORITY.NORMAL
        ElseIf rbPRIORITY_L.Checked Then
            Task.Priority = clsTASK.PNSI.PRIORITY.LOW
        End If

        Task.Progress = tbPROGRESS.Value

    End Sub

    ''' <summary>
    ''' A priority matching none of the three values leaves the radio buttons as they were.
    ''' </summary>
    Private Sub GetTask()
        tbPREDECESSOR.Text = Task.Predecessor
        tbSUBJECT.Text = Task.Subject

        If Task.Priority = clsTASK.PNSI.PRIORITY.HIGH Then
            rbPRIORITY_H.Checked = True
            rbPRIORITY_N.Checked = False
            rbPRIORITY_L.Checked = False
        ElseIf Task.Priority = clsTASK.PNSI.PRIORITY.NORMAL Then
            rbPRIORITY_H.Checked = False
            rbPRIORITY_N.Checked = True
            rbPRIORITY_L.Checked = False
        ElseIf Task.Priority = clsTASK.PNSI.PRIORITY.LOW Then
            rbPRIORITY_H.Checked = False
            rbPRIORITY_N.Checked = False
            rbPRIORITY_L.Checked = True
        End If

        ' The TrackBar throws if Progress lies outside its Minimum to Maximum range.
        tbPROGRESS.Value = Task.Progress
        ' The label is set here because a programmatic Value change does not raise Scroll.
        lbPROGRESS.Text = tbPROGRESS.Value.ToString & StringLookup.GetString(-221896517)

    End Sub


    ''' <summary>
    ''' This keeps the label in step while dragging; a value of 40 shows "40" followed by the
    ''' looked-up suffix.
    ''' </summary>
    Private Sub tbPROGRESS_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPROGRESS.Scroll
        lbPROGRESS.Text = tbPROGRESS.Value.ToString & StringLookup.GetString(-221896517)
    End Sub

    Private Sub TaskEditForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = AppResources.GetIcon()
        System.Windows.Forms.Application.DoEvents()
        If Mode = StringLookup.GetString(-221895734) Then
            Me.Text = AppUtilities.BuildHomeUrl() & StringLookup.GetString(-221888527)
            btACCEPT.Text = StringLookup.GetString(-221895074)
        ElseIf Mode = StringLookup.GetString(-221895848) Then
            Me.Text = AppUtilities.BuildHomeUrl() & StringLookup.GetString(-221888993)
            btACCEPT.Text = StringLookup.GetString(-221889012)
        End If
        ' This runs after Mode is handled, so Task must already hold the values to show.
        Call GetTask()
    End Sub

    Private Sub TaskEditForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub btACCEPT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btACCEPT.Click
        Call AcceptTask()
    End Sub

    Private Sub AcceptTask()
        Call SetTask()

        ' An empty subject keeps the form open, turns the box red and focuses it for correction.
        If Task.Subject <> String.Empty Then

            If Mode = StringLookup.GetString(-221895734) Then
                AppState.nsDBTask.TaskAdd(Task)
            ElseIf Mode = StringLookup.GetString(-221895848) Then
                ' This walks Tasks and stops at the first entry whose ID equals Task.ID.
                For Each _tk As clsTASK In AppState.nsDBTask.Tasks
                    If _tk.ID = Task.ID Then
                        _tk = Task
                        Exit For
                    End If
                Next
            End If

            ' The save runs for either mode and also when Mode matched neither string.
            AppUtilities.SaveDatabase(AppState.nsFileToDBXML, AppState.nsDBTask)
            Me.Close()
        Else
            tbSUBJECT.BackColor = Color.Red
            tbSUBJECT.Select()
        End If
    End Sub

    Private Sub tbSUBJECT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbSUBJECT.KeyPress
        If e.KeyChar = ControlChars.Cr Then Call AcceptTask()
    End Sub

    Private Sub tbSUBJECT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUBJECT.TextChanged
        ' Red while empty matches the colour AcceptTask sets, and typing any character restores
        ' white.
        If tbSUBJECT.TextLength = 0 Then
            tbSUBJECT.BackColor = Color.Red
        Else
            tbSUBJECT.BackColor = Color.White
        End If
    End Sub

End Class
