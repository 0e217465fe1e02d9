Partial Class TaskLogForm

    Private Sub TaskLogForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Icon = AppResources.GetIcon()

        Text = AppUtilities.BuildHomeUrl() + " TASKLISTLOG"

        ' Pumps pending window messages so the form can paint before ShowTasks fills the box.
        System.Windows.Forms.Application.DoEvents()

        ShowTasks()


    End Sub

    Private Sub ShowTasks()

        ' Clearing first makes a repeated call rebuild the list rather than append a second copy.
        tbOUTPUT.Clear()

        Dim iRow As Integer = 0


        ' Rows count from zero, and each task takes four lines: number and subject, ID,
        ' predecessor, then a blank line.
        For Each tTASK In AppState.nsDBTask.Tasks

            ' iRow counts positions in Tasks, not anything stored in the task.
            tbOUTPUT.AppendText(iRow.ToString() + ": " + tTASK.Subject + System.Environment.NewLine)
            tbOUTPUT.AppendText("ID: " + tTASK.ID + System.Environment.NewLine)
            tbOUTPUT.AppendText("PREDECESSOR: " + tTASK.Predecessor + System.Environment.NewLine)
            tbOUTPUT.AppendText(System.Environment.NewLine)
            iRow = iRow + 1
        Next



    End Sub

    Private Sub TaskLogForm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Disposes the form on close; the debug test checks IsDisposed right after Close.
        Dispose()
    End Sub
End Class
