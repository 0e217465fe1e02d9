''' <summary>
''' Shows a window with the shared application icon and a title built from the home URL text plus a
''' looked-up string, and disposes itself once closed.
''' </summary>
Friend Class HelpForm

    Private Sub HelpForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = AppResources.GetIcon()
        Me.Text = AppUtilities.BuildHomeUrl() & StringLookup.GetString(-221889083)
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub HelpForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
