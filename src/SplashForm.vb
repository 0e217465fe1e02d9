''' <summary>
''' Shows a splash screen whose progress bar a timer advances one step per tick, from zero up to
''' TOTALCOUNT, and closes the form once the count is reached.
''' </summary>
Friend Class SplashForm

    Private TOTALCOUNT As Integer = 0
    Private CHANGEPOINT As Integer = 0

#Region "Private Events"
    Private Sub SplashForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = AppResources.GetIcon()
        Me.Text = AppUtilities.BuildHomeUrl() & " - GIỚI THIỆU"

        Application.DoEvents()

        TOTALCOUNT = 3

        Me.tmrCOUNTDOWN.Start()

        Me.lbSW_STATUS.Text = "TRIAL"
        Me.lbSW_FULLVERSION.Text = "(v2012.1.2)"
        Me.lbSW_EDITION.Text = "ENTERPRISE"

        Me.pbLOAD.Minimum = 0
        Me.pbLOAD.Maximum = TOTALCOUNT
        Me.pbLOAD.Value = CHANGEPOINT
    End Sub

    Private Sub tmrCOUNTDOWN_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrCOUNTDOWN.Tick
        ' With TOTALCOUNT at 3 the bar shows 1, 2 and then 3, and the third tick closes the form.
        CHANGEPOINT = CHANGEPOINT + 1

        Me.pbLOAD.Value = CHANGEPOINT
        Me.pbLOAD.Refresh()
        Me.Invalidate()

        If CHANGEPOINT = TOTALCOUNT Then
            ' Stopping the timer first means no further ticks arrive once the form closes and is
            ' disposed.
            Me.tmrCOUNTDOWN.Stop()
            Me.Close()
        End If
    End Sub

    Private Sub SplashForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

#End Region

End Class
