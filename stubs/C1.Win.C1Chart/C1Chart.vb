' Stand-in for the outside library C1.Win.C1Chart: C1Chart draws the series of its first chart group as filled areas scaled to the control.

Namespace C1.Win.C1Chart

    Public Enum AnnotationMethodEnum
        Values
        ValueLabels
    End Enum

    ''' <summary>
    ''' A chart with one group of two series. Each series is drawn as an area from the zero line to
    ''' its (X, Y) points, in FillStyle.Color1, over an X axis labelled by value or by ValueLabels.
    ''' </summary>
    Public Class C1Chart
        Inherits Control

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
            ChartGroups = New ChartGroups(Me)
            ChartArea = New Area(Me)
        End Sub

        Public ReadOnly Property ChartGroups As ChartGroups
        Public ReadOnly Property ChartArea As Area

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            Dim plot As New Rectangle(40, 10, Width - 50, Height - 35)
            If plot.Width <= 0 OrElse plot.Height <= 0 Then Return
            g.DrawLines(SystemPens.ControlDarkDark, {New Point(plot.Left, plot.Top), New Point(plot.Left, plot.Bottom), New Point(plot.Right, plot.Bottom)})
            Dim series = ChartGroups.ChartGroupsCollection(0).ChartData.SeriesList
            Dim xs = series.SelectMany(Function(s) s.X.Values).ToList()
            Dim ys = series.SelectMany(Function(s) s.Y.Values).ToList()
            If xs.Count = 0 OrElse ys.Count = 0 Then Return
            Dim x0 = xs.Min(), xSpan = Math.Max(xs.Max() - x0, 1.0F)
            Dim y0 = Math.Min(ys.Min(), 0.0F), ySpan = Math.Max(ys.Max() - y0, 1.0F)
            Dim px = Function(x As Single) plot.Left + (x - x0) / xSpan * plot.Width
            Dim py = Function(y As Single) plot.Bottom - (y - y0) / ySpan * plot.Height
            For Each s In series
                Dim n = Math.Min(s.X.Values.Length, s.Y.Values.Length)
                If n < 2 Then Continue For
                Dim pts As New List(Of PointF) From {New PointF(px(s.X.Values(0)), py(0))}
                For i = 0 To n - 1
                    pts.Add(New PointF(px(s.X.Values(i)), py(s.Y.Values(i))))
                Next
                pts.Add(New PointF(px(s.X.Values(n - 1)), py(0)))
                Using b As New SolidBrush(Color.FromArgb(160, s.FillStyle.Color1)), p As New Pen(s.FillStyle.Color1)
                    g.FillPolygon(b, pts.ToArray())
                    g.DrawLines(p, pts.ToArray())
                End Using
            Next
            Dim axis = ChartArea.AxisX
            Dim labels = If(axis.AnnoMethod = AnnotationMethodEnum.ValueLabels, axis.ValueLabels.ToList(),
                New List(Of KeyValuePair(Of Double, String)) From {New KeyValuePair(Of Double, String)(x0, x0.ToString()), New KeyValuePair(Of Double, String)(x0 + xSpan, (x0 + xSpan).ToString())})
            Dim lastRight = Integer.MinValue
            For Each l In labels
                ' A label that would overlap the one before is left out.
                Dim w = TextRenderer.MeasureText(l.Value, Font).Width
                Dim x = CInt(px(CSng(l.Key))) - w \ 2
                If x < lastRight Then Continue For
                TextRenderer.DrawText(g, l.Value, Font, New Point(x, plot.Bottom + 2), ForeColor)
                lastRight = x + w + 2
            Next
            TextRenderer.DrawText(g, (y0 + ySpan).ToString("0.##"), Font, New Rectangle(0, plot.Top, 38, 20), ForeColor, TextFormatFlags.Right)
            TextRenderer.DrawText(g, y0.ToString("0.##"), Font, New Rectangle(0, plot.Bottom - 14, 38, 20), ForeColor, TextFormatFlags.Right)
        End Sub
    End Class

    Public Class ChartGroups
        Friend Sub New(owner As Control)
            ChartGroupsCollection.Add(New ChartGroup(owner))
        End Sub

        Public ReadOnly Property ChartGroupsCollection As New List(Of ChartGroup)
    End Class

    Public Class ChartGroup
        Friend Sub New(owner As Control)
            ChartData = New ChartData(owner)
        End Sub

        Public ReadOnly Property ChartData As ChartData
    End Class

    Public Class ChartData
        Friend Sub New(owner As Control)
            SeriesList.Add(New ChartDataSeries(owner, Color.SteelBlue))
            SeriesList.Add(New ChartDataSeries(owner, Color.Orange))
        End Sub

        Public ReadOnly Property SeriesList As New List(Of ChartDataSeries)
    End Class

    Public Class ChartDataSeries
        Friend Sub New(owner As Control, colour As Color)
            X = New ChartDataArray(owner)
            Y = New ChartDataArray(owner)
            FillStyle = New FillStyle(owner)
            FillStyle.Color1 = colour
        End Sub

        Public ReadOnly Property X As ChartDataArray
        Public ReadOnly Property Y As ChartDataArray
        Public ReadOnly Property FillStyle As FillStyle
    End Class

    Public Class ChartDataArray
        Private ReadOnly mOwner As Control
        Friend Values As Single() = {}

        Friend Sub New(owner As Control)
            mOwner = owner
        End Sub

        ''' <summary>Takes a copy of the numbers in data, an array.</summary>
        Public Sub CopyDataIn(data As Object)
            Values = CType(data, IEnumerable).Cast(Of Object)().Select(Function(v) CSng(v)).ToArray()
            mOwner.Invalidate()
        End Sub
    End Class

    Public Class FillStyle
        Private ReadOnly mOwner As Control
        Private mColor1 As Color

        Friend Sub New(owner As Control)
            mOwner = owner
        End Sub

        Public Property Color1 As Color
            Get
                Return mColor1
            End Get
            Set(value As Color)
                mColor1 = value
                mOwner.Invalidate()
            End Set
        End Property
    End Class

    Public Class Area
        Friend Sub New(owner As Control)
            AxisX = New Axis(owner)
        End Sub

        Public ReadOnly Property AxisX As Axis
    End Class

    Public Class Axis
        Private ReadOnly mOwner As Control
        Private mAnnoMethod As AnnotationMethodEnum

        Friend Sub New(owner As Control)
            mOwner = owner
            ValueLabels = New ValueLabelsCollection(owner)
        End Sub

        Public ReadOnly Property ValueLabels As ValueLabelsCollection

        Public Property AnnoMethod As AnnotationMethodEnum
            Get
                Return mAnnoMethod
            End Get
            Set(value As AnnotationMethodEnum)
                mAnnoMethod = value
                mOwner.Invalidate()
            End Set
        End Property
    End Class

    ''' <summary>Axis labels by value; adding a label for a value already labelled replaces it.</summary>
    Public Class ValueLabelsCollection
        Inherits SortedDictionary(Of Double, String)

        Private ReadOnly mOwner As Control

        Friend Sub New(owner As Control)
            mOwner = owner
        End Sub

        Public Shadows Sub Add(value As Double, text As String)
            Me(value) = text
            mOwner.Invalidate()
        End Sub
    End Class

End Namespace
