''' <summary>
''' Sets up the about window on load, filling its title, labels and credits and licence text from
''' AppResources, disposes it after closing, and opens any clicked link in either text box through
''' Process.Start.
''' </summary>
Friend NotInheritable Class AboutForm

#Region "███████████████████████████████████████████████████[ LOAD / CLOSE ]"
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = AppResources.GetIcon()
        Me.Text = AppUtilities.BuildHomeUrl() + " | ABOUT"
        ' Processes queued window messages so the new icon and title are handled before the rest
        ' is filled.
        Application.DoEvents()
        With Me
            StatusLabel.Text = "(PORTABLE)"
            FullVersionLabel.Text = "GREAT AND NEW FEATURES ARE COMING SOON..."
            EditionLabel.Text = "OPTIMIZED EDITION"
            CreditsText.Rtf = AppResources.ABOUT_CREDITS
            EulaText.Rtf = AppResources.ABOUT_EULA
        End With
    End Sub
    Private Sub Form_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Frees the form once closed, so this instance cannot be shown again.
        Call Dispose()
    End Sub
#End Region

#Region "███████████████████████████████████████████████████[ LINK CLICKED ]"
    Private Sub CreditsText_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles CreditsText.LinkClicked
        ' The link text goes straight to the shell, which opens it with its default handler.
        Process.Start(e.LinkText)
    End Sub
    Private Sub EulaText_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles EulaText.LinkClicked
        Process.Start(e.LinkText)
    End Sub
#End Region

End Class
