''' <summary>
''' Shows two blocks of text that the caller stores in InfoText and DetailsText before displaying
''' the form. On load it copies them into rtbINFO and rtbDETAILS after setting the icon and title,
''' and it disposes itself once closed.
''' </summary>
Friend Class ErrorReportForm
    Public InfoText As String = String.Empty
    Public DetailsText As String = String.Empty

    Private Sub ErrorReportForm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.Icon = AppResources.GetIcon()
        Me.Text = AppUtilities.BuildHomeUrl() & " - RESULTS"
        Me.MaximizeBox = False : Me.MinimizeBox = False : Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable

        Application.DoEvents()
        rtbINFO.Text = InfoText ' INFORMATION RTB
        rtbDETAILS.Text = DetailsText ' DETAILS RTB
    End Sub

    Private Sub ErrorReportForm_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub
End Class
