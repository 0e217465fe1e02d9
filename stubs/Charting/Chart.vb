' Stand-in for the chart control of System.Windows.Forms.DataVisualization, used off Windows
' where Mono's own chart throws on ChartAreas.Add. It has only the members that ChartForm and its
' designer call, and draws each series' points as range bars between AxisY.Minimum and
' AxisY.Maximum, one row per X value, labelled with the points' axis labels.
Imports System.Collections.ObjectModel

Namespace Global.System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        RangeBar = 8
    End Enum

    Public Enum ChartDashStyle
        Solid = 5
    End Enum

    Public Enum Docking
        Bottom = 2
    End Enum

    Public Enum LegendStyle
        Row = 1
    End Enum

    Public MustInherit Class ChartNamedElement
        Public Property Name As String = String.Empty
    End Class

    ''' <summary>Elements that can also be found by name.</summary>
    Public Class NamedCollection(Of T As ChartNamedElement)
        Inherits Collection(Of T)

        Public Overloads Default ReadOnly Property Item(ByVal name As String) As T
            Get
                For Each element As T In Me
                    If element.Name = name Then Return element
                Next
                Throw New ArgumentException("No chart element named " & name)
            End Get
        End Property
    End Class

    Public Class Axis
        ''' <summary>
        ''' Both start at zero in this stub, and OnPaint draws nothing unless Maximum is above
        ''' Minimum; in the library they start as NaN and the axis then scales itself to the data.
        ''' </summary>
        Public Property Minimum As Double
        Public Property Maximum As Double
    End Class

    Public Class ChartArea3DStyle
        Public Property Enable3D As Boolean
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement
        Public Property BorderColor As Color
        Public Property BorderDashStyle As ChartDashStyle
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property Area3DStyle As New ChartArea3DStyle
    End Class

    Public Class Legend
        Inherits ChartNamedElement
        Public Property Alignment As StringAlignment
        Public Property Docking As Docking
        Public Property Font As Font
        Public Property IsTextAutoFit As Boolean
        Public Property LegendStyle As LegendStyle
    End Class

    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double()
        Public Property AxisLabel As String = String.Empty
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        ''' <summary>Adds a point; dates are kept as OLE Automation values.</summary>
        Public Function AddXY(ByVal xValue As Object, ByVal ParamArray yValue As Object()) As Integer
            Dim point As New DataPoint With {.XValue = ToDouble(xValue)}
            point.YValues = Array.ConvertAll(yValue, AddressOf ToDouble)
            Add(point)
            Return Count - 1
        End Function

        Private Shared Function ToDouble(ByVal value As Object) As Double
            If TypeOf value Is Date Then Return CDate(value).ToOADate()
            Return Convert.ToDouble(value, Globalization.CultureInfo.InvariantCulture)
        End Function
    End Class

    Public Class Series
        Inherits ChartNamedElement
        ''' <summary>
        ''' Values set through Item are kept here apart from the CustomProperties string, so neither
        ''' shows the other; in the library both read and write the same set of custom properties.
        ''' </summary>
        Private ReadOnly customValues As New Dictionary(Of String, String)

        Public Property BorderColor As Color
        Public Property ChartArea As String
        Public Property ChartType As SeriesChartType
        Public Property Color As Color
        Public Property CustomProperties As String
        Public Property Font As Font
        Public Property Legend As String
        Public Property YValuesPerPoint As Integer = 1
        Public ReadOnly Property Points As New DataPointCollection

        ''' <summary>A custom property, such as BarMode.</summary>
        Default Public Property Item(ByVal name As String) As String
            Get
                Dim value As String = Nothing
                customValues.TryGetValue(name, value)
                Return value
            End Get
            Set(ByVal value As String)
                customValues(name) = value
            End Set
        End Property
    End Class

    Public Class Chart
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private Shared ReadOnly Palette As Color() = {Color.FromArgb(65, 140, 240), Color.FromArgb(252, 180, 65), Color.FromArgb(224, 64, 10)}

        Public Property BackSecondaryColor As Color
        Public Property BorderlineWidth As Integer
        Public ReadOnly Property ChartAreas As New NamedCollection(Of ChartArea)
        Public ReadOnly Property Legends As New NamedCollection(Of Legend)
        Public ReadOnly Property Series As New NamedCollection(Of Series)

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ''' <summary>
        ''' Only the first chart area is drawn, every series goes into it as range bars whatever its
        ''' ChartArea, ChartType or Legend names, and the legend is always a row under the plot in
        ''' the control's font; the library honours each of these settings.
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If ChartAreas.Count = 0 Then Return
            Dim axisY As Axis = ChartAreas(0).AxisY
            If axisY.Maximum <= axisY.Minimum Then Return

            ' One row per X value, in ascending order.
            Dim rows As New List(Of Double)
            For Each s As Series In Series
                For Each p As DataPoint In s.Points
                    If Not rows.Contains(p.XValue) Then rows.Add(p.XValue)
                Next
            Next
            rows.Sort()

            Dim legendHeight As Integer = Font.Height + 8
            Dim plot As New Rectangle(90, 10, ClientSize.Width - 100, ClientSize.Height - 20 - legendHeight)
            If rows.Count = 0 OrElse plot.Width <= 0 OrElse plot.Height <= 0 Then Return
            Dim rowHeight As Single = CSng(plot.Height / rows.Count)
            Dim scale As Double = plot.Width / (axisY.Maximum - axisY.Minimum)

            Using border As New Pen(ChartAreas(0).BorderColor)
                e.Graphics.DrawRectangle(border, plot)
            End Using

            For index As Integer = 0 To Series.Count - 1
                Dim s As Series = Series(index)
                Dim fill As Color = If(s.Color.IsEmpty, Palette(index Mod Palette.Length), s.Color)
                Using brush As New SolidBrush(fill), outline As New Pen(If(s.BorderColor.IsEmpty, fill, s.BorderColor))
                    For Each p As DataPoint In s.Points
                        Dim top As Single = plot.Top + rows.IndexOf(p.XValue) * rowHeight + rowHeight / 4
                        Dim left As Single = CSng(plot.Left + (p.YValues(0) - axisY.Minimum) * scale)
                        Dim width As Single = CSng((p.YValues(p.YValues.Length - 1) - p.YValues(0)) * scale)
                        e.Graphics.FillRectangle(brush, left, top, width, rowHeight / 2)
                        e.Graphics.DrawRectangle(outline, left, top, width, rowHeight / 2)
                        If p.AxisLabel <> String.Empty Then
                            e.Graphics.DrawString(p.AxisLabel, Font, Brushes.Black, 2, top)
                        End If
                    Next
                End Using

                ' The legend: a swatch and the series name, side by side below the plot.
                Dim legendX As Integer = plot.Left + index * 200
                Using brush As New SolidBrush(fill)
                    e.Graphics.FillRectangle(brush, legendX, plot.Bottom + 10, 12, 12)
                End Using
                e.Graphics.DrawString(s.Name, Font, Brushes.Black, legendX + 16, plot.Bottom + 8)
            Next
        End Sub
    End Class

End Namespace
