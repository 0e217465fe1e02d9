''' <summary>
''' Shows a chart of fixed date ranges relative to today: the load handler sets the icon and title,
''' then RefreshChart adds horizontal range bars to two named series and bounds the date axis around
''' them.
''' </summary>
Friend Class ChartForm

#Region "Private Functions"
    Private Sub RefreshChart()
        Dim TODAY As Date = Date.Now.Date

        ' Each point is (row, start, end): x picks the bar's row and the two Y values are the
        ' interval's dates, so this bar on row 1 spans today to today+5.
        Me.CRT.Series("Appointment Incomplete").Points.AddXY(1, TODAY, TODAY.AddDays(5))
        Me.CRT.Series("Appointment Incomplete").Points.AddXY(2, TODAY.AddDays(5), TODAY.AddDays(7))
        Me.CRT.Series("Appointment Incomplete").Points.AddXY(3, TODAY.AddDays(7), TODAY.AddDays(10))
        ' Reusing x=1 puts a second bar on the same row, covering days 10 to 15.
        Me.CRT.Series("Appointment Incomplete").Points.AddXY(1, TODAY.AddDays(10), TODAY.AddDays(15))
        Me.CRT.Series("Appointment Incomplete").Points.AddXY(4, TODAY.AddDays(15), TODAY.AddDays(20))
        Me.CRT.Series("Appointment Incomplete").Points.AddXY(2, TODAY.AddDays(20), TODAY.AddDays(27))

        Me.CRT.Series("Appointment Completed").Points.AddXY(1, TODAY, TODAY.AddDays(5))
        Me.CRT.Series("Appointment Completed").Points.AddXY(2, TODAY.AddDays(5), TODAY.AddDays(7))
        Me.CRT.Series("Appointment Completed").Points.AddXY(3, TODAY.AddDays(7), TODAY.AddDays(10))
        Me.CRT.Series("Appointment Completed").Points.AddXY(1, TODAY.AddDays(10), TODAY.AddDays(13))

        ' Labels are set by point index in insertion order, so index 4 is the bar added with x=4.
        Me.CRT.Series("Appointment Incomplete").Points(0).AxisLabel = "01/10 - Mon"
        Me.CRT.Series("Appointment Incomplete").Points(1).AxisLabel = "02/10 - Tue"
        Me.CRT.Series("Appointment Incomplete").Points(2).AxisLabel = "03/01 - Wed"
        Me.CRT.Series("Appointment Incomplete").Points(4).AxisLabel = "29/10 - Sat"

        Me.CRT.Series("Appointment Incomplete").ChartType = DataVisualization.Charting.SeriesChartType.RangeBar
        Me.CRT.Series("Appointment Completed").ChartType = DataVisualization.Charting.SeriesChartType.RangeBar

        Me.CRT.Series("Appointment Incomplete")("BarMode") = "Overlapped"
        Me.CRT.Series("Appointment Completed")("BarMode") = "Overlapped"
        Me.CRT.Series("Appointment Completed")("DrawingStyle") = "Cylinder"

        ' Dates are held on the axis as OLE Automation doubles, hence ToOADate; the range of one
        ' day before today to today+28 leaves a margin around the latest end date, today+27.
        Me.CRT.ChartAreas("ChartArea1").AxisY.Minimum = TODAY.AddDays(-1).ToOADate
        Me.CRT.ChartAreas("ChartArea1").AxisY.Maximum = TODAY.AddDays(28).ToOADate
        Me.CRT.ChartAreas("ChartArea1").Area3DStyle.Enable3D = False
    End Sub

#End Region

#Region "Private Events"

    Private Sub ChartForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = AppResources.GetIcon()
        Me.Text = AppUtilities.BuildHomeUrl() & " - LỊCH BIỂU"

        ' Lets pending messages run so the icon and title show before the chart is filled.
        Application.DoEvents()

        RefreshChart()
    End Sub

    Private Sub ChartForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

#End Region

End Class
