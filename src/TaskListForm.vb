' Loads every task from AppState.nsDBTask into a grid, one row each with ID, predecessor and
' subject, then disposes the form on close.
Imports bririRex.QUAVEVIO.clsCLASSES

Friend NotInheritable Class TaskListForm

    Private Sub RefreshList()
        Dim _rowINDEX As Integer = 0
        ' Suspending layout while rows are cleared and re-added avoids a relayout per row.
        Me.dgvLIST.SuspendLayout()
        Me.dgvLIST.Rows.Clear()

        For Each task As clsTASK In AppState.nsDBTask.Tasks
            ' Rows.Add returns the new row's index, which addresses its cells.
            _rowINDEX = Me.dgvLIST.Rows.Add
            Me.dgvLIST.Rows(_rowINDEX).Cells(ID.Name).Value = task.ID
            Me.dgvLIST.Rows(_rowINDEX).Cells(Predecessor.Name).Value = task.Predecessor
            Me.dgvLIST.Rows(_rowINDEX).Cells(Subject.Name).Value = task.Subject
        Next

        Me.dgvLIST.ResumeLayout()

        dgvLIST.DefaultCellStyle.SelectionBackColor = Color.FromArgb(100, 139, 203)
        dgvLIST.DefaultCellStyle.SelectionForeColor = Color.White
    End Sub

    Private Sub TaskListForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub TaskListForm_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Me.Icon = AppResources.GetIcon()
        Me.Text = AppUtilities.BuildHomeUrl() & " BY: "
        ' Pending messages run so icon and title paint before the list fills.
        System.Windows.Forms.Application.DoEvents()
        RefreshList()
    End Sub

End Class
