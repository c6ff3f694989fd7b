' STAND-IN for System.Windows.Forms.DataVisualization.Charting, whose Mono build throws
' NotImplementedException on ChartAreas.Add. It holds only the members that Chart.vb and Form1's
' designer call, and paints plainly: each chart area a band, each series a polyline (a Range series
' a filled band, a Point series dots), the cursors as red lines.
Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Point
        Line
        Range
    End Enum

    Public Class Chart
        Inherits Control
        Public ReadOnly Property ChartAreas As New ChartAreaCollection
        Public ReadOnly Property Series As New ObjectModel.Collection(Of Series)
        ''' <summary>
        ''' Series without a colour take these seven fixed colours in turn, unlike the library,
        ''' whose default palette is BrightPastel.
        ''' </summary>
        Private ReadOnly Palette() As Color = {Color.Blue, Color.Red, Color.Green, Color.Orange, Color.Purple, Color.Teal, Color.Brown}

        Public Sub New()
            ChartAreas.Owner = Me
            DoubleBuffered = True
            BackColor = Color.White
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If ChartAreas.Count = 0 Then Return
            Dim band As Integer = Height \ ChartAreas.Count
            For a As Integer = 0 To ChartAreas.Count - 1
                Dim area As ChartArea = ChartAreas(a)
                Dim shown = Series.Where(Function(s) s.ChartArea = area.Name OrElse (s.ChartArea = "" AndAlso area Is ChartAreas(0))).ToList()
                area.Paint(e.Graphics, New Rectangle(45, a * band + 8, Width - 75, band - 30), shown, Function(s) If(s.Color.IsEmpty, Palette(Series.IndexOf(s) Mod Palette.Length), s.Color))
            Next
        End Sub
    End Class

    Public Class ChartAreaCollection
        Inherits ObjectModel.Collection(Of ChartArea)
        Friend Owner As Chart
        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As ChartArea)
            item.Owner = Owner
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    Public Class ChartArea
        Public Property Name As String = ""
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property CursorX As New Cursor With {.Area = Me}
        Public ReadOnly Property CursorY As New Cursor With {.Area = Me}
        Friend Owner As Chart

        ''' <summary>
        ''' Here this only repaints the chart. The library's RecalculateAxesScale recomputes the
        ''' automatic axis limits.
        ''' </summary>
        Public Sub RecalculateAxesScale()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub

        Friend Sub Paint(ByVal g As Graphics, ByVal r As Rectangle, ByVal shown As List(Of Series), ByVal colorOf As Func(Of Series, Color))
            g.DrawRectangle(Pens.Gray, r)
            Dim pts = shown.SelectMany(Function(s) s.Points).Where(Function(p) IsFinite(AxisX.Scaled(p.XValue))).ToList()
            Dim ys = pts.SelectMany(Function(p) p.YValues).Where(AddressOf IsFinite).ToList()
            If ys.Count = 0 OrElse r.Width < 1 OrElse r.Height < 1 Then Return
            Dim x0 As Double = AxisX.Scaled(If(Double.IsNaN(AxisX.Minimum), pts.Min(Function(p) p.XValue), AxisX.Minimum))
            Dim x1 As Double = AxisX.Scaled(If(Double.IsNaN(AxisX.Maximum), pts.Max(Function(p) p.XValue), AxisX.Maximum))
            Dim y0 As Double = If(Double.IsNaN(AxisY.Minimum), ys.Min(), AxisY.Minimum)
            Dim y1 As Double = If(Double.IsNaN(AxisY.Maximum), ys.Max(), AxisY.Maximum)
            If x1 <= x0 Then x1 = x0 + 1
            If y1 <= y0 Then y1 = y0 + 1
            Dim px As Func(Of Double, Single) = Function(x) CSng(r.Left + (x - x0) / (x1 - x0) * r.Width)
            Dim py As Func(Of Double, Single) = Function(y) CSng(r.Bottom - (y - y0) / (y1 - y0) * r.Height)
            Dim map As Func(Of Double, Double, PointF) = Function(x, y) New PointF(px(AxisX.Scaled(x)), py(y))

            ' Grid and scale: decades on a logarithmic axis, else the interval or five steps.
            Dim stepX As Double = If(AxisX.IsLogarithmic, 1, (x1 - x0) / 5)
            For v As Double = Math.Ceiling(x0 / stepX) * stepX To x1 + stepX / 1000 Step stepX
                g.DrawLine(Pens.Gainsboro, px(v), r.Top, px(v), r.Bottom)
                g.DrawString(CStr(Math.Round(If(AxisX.IsLogarithmic, 10 ^ v, v), 3)), SystemFonts.DefaultFont, Brushes.Black, px(v) - 10, r.Bottom + 2)
            Next
            Dim stepY As Double = If(Double.IsNaN(AxisY.Interval), (y1 - y0) / 5, AxisY.Interval)
            For v As Double = y0 To y1 + stepY / 1000 Step stepY
                g.DrawLine(Pens.Gainsboro, r.Left, py(v), r.Right, py(v))
                g.DrawString(CStr(Math.Round(v, 1)), SystemFonts.DefaultFont, Brushes.Black, 0, py(v) - 6)
            Next

            g.SetClip(r)
            For Each s In shown.OrderBy(Function(x) If(x.ChartType = SeriesChartType.Range, 0, 1))
                Dim valid = s.Points.Where(Function(p) IsFinite(AxisX.Scaled(p.XValue)) AndAlso p.YValues.All(AddressOf IsFinite)).ToList()
                If valid.Count = 0 Then Continue For
                Dim c As Color = colorOf(s)
                Select Case s.ChartType
                    Case SeriesChartType.Range
                        Dim band = valid.Select(Function(p) map(p.XValue, p.YValues(0))).Concat(valid.AsEnumerable().Reverse().Select(Function(p) map(p.XValue, p.YValues(p.YValues.Length - 1))))
                        Using b As New SolidBrush(Color.FromArgb(60, c))
                            g.FillPolygon(b, band.ToArray())
                        End Using
                    Case SeriesChartType.Point
                        Using b As New SolidBrush(c)
                            For Each p In valid
                                Dim q As PointF = map(p.XValue, p.YValues(0))
                                g.FillEllipse(b, q.X - 4, q.Y - 4, 8, 8)
                            Next
                        End Using
                    Case Else
                        Using pen As New Pen(c, 2)
                            If valid.Count > 1 Then g.DrawLines(pen, valid.Select(Function(p) map(p.XValue, p.YValues(0))).ToArray())
                        End Using
                End Select
            Next
            ' The X cursor's position is in axis units: log10 of the frequency on a logarithmic axis.
            If IsFinite(CursorX.Position) Then g.DrawLine(Pens.Red, px(CursorX.Position), r.Top, px(CursorX.Position), r.Bottom)
            If IsFinite(CursorY.Position) Then g.DrawLine(Pens.Red, r.Left, py(CursorY.Position), r.Right, py(CursorY.Position))
            g.ResetClip()
        End Sub

        Private Shared Function IsFinite(ByVal v As Double) As Boolean
            Return Not Double.IsNaN(v) AndAlso Not Double.IsInfinity(v)
        End Function
    End Class

    Public Class Axis
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
        Public Property Interval As Double = Double.NaN
        Public Property IsLogarithmic As Boolean

        Friend Function Scaled(ByVal v As Double) As Double
            If IsLogarithmic Then Return If(v > 0, Math.Log10(v), Double.NaN)
            Return v
        End Function
    End Class

    Public Class Cursor
        Private PositionVal As Double = Double.NaN
        Friend Area As ChartArea
        Public Property Position As Double
            Get
                Return PositionVal
            End Get
            Set(ByVal value As Double)
                PositionVal = value
                Area.RecalculateAxesScale()
            End Set
        End Property
    End Class

    Public Class Series
        Public Property Name As String = ""
        Public Property ChartArea As String = ""
        ''' <summary>
        ''' A new series draws as a line here, whereas the library's default ChartType is Column.
        ''' </summary>
        Public Property ChartType As SeriesChartType = SeriesChartType.Line
        Public Property Color As Color
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double()
    End Class

    Public Class DataPointCollection
        Inherits List(Of DataPoint)

        ''' <summary>
        ''' This AddXY returns nothing, while the library's returns the index of the added point.
        ''' </summary>
        Public Sub AddXY(ByVal xValue As Double, ByVal ParamArray yValue() As Double)
            Add(New DataPoint With {.XValue = xValue, .YValues = yValue})
        End Sub

        ''' <summary>
        ''' Only one Y source is taken here; the library's DataBindXY accepts several.
        ''' </summary>
        Public Sub DataBindXY(ByVal xValue As IEnumerable, ByVal yValue As IEnumerable)
            Clear()
            Dim ys As List(Of Object) = yValue.Cast(Of Object)().ToList()
            Dim i As Integer = 0
            For Each x In xValue
                AddXY(CDbl(x), CDbl(ys(i)))
                i += 1
            Next
        End Sub
    End Class

End Namespace
