' Working replacement for National Instruments Measurement Studio's WaveformGraph, which cannot be
' had here. Only what the Graph window (src/Graph.vb, src/Graph.Designer.vb) calls: a Windows Forms
' control that paints its plots against one X and one Y axis, with manual or loosely auto-scaled
' ranges, captions and grid lines.
Imports System.Drawing
Imports System.Windows.Forms

Namespace NationalInstruments.UI

    ''' <summary>
    ''' Paints every visible plot in Plots as a line against the first X and first Y axis, over a
    ''' frame of eleven lines each way with tick labels and captions. Plots and axes reach the graph
    ''' only through AddRange, and from then on a change to them repaints it. An axis keeps a fixed
    ''' range once Range is set. Otherwise it takes the data's extent widened to a power of ten:
    ''' samples from 3 to 47 span 44, so the step is 10 and the axis runs from 0 to 50.
    ''' </summary>
    Public Enum AxisMode
        ManualScale
        AutoScaleLoose
    End Enum

    Public Class Range
        Public ReadOnly Minimum As Double
        Public ReadOnly Maximum As Double
        Public Sub New(ByVal minimum As Double, ByVal maximum As Double)
            Me.Minimum = minimum
            Me.Maximum = maximum
        End Sub
    End Class

    Public Class ScaleMajorDivisions
        Public Property GridVisible As Boolean
    End Class

    Public Class Scale
        Friend Owner As Control
        Private rangeValue As New Range(0, 10)
        Public Property Caption As String = ""
        Public Property CaptionFont As Font = Control.DefaultFont
        Public ReadOnly Property MajorDivisions As New ScaleMajorDivisions
        Public Property Mode As AxisMode = AxisMode.AutoScaleLoose
        ''' <summary>Setting the range makes the scale manual.</summary>
        Public Property Range As Range
            Get
                Return rangeValue
            End Get
            Set(ByVal value As Range)
                rangeValue = value
                Mode = AxisMode.ManualScale
                If Owner IsNot Nothing Then Owner.Invalidate()
            End Set
        End Property
    End Class

    Public Class XAxis
        Inherits Scale
    End Class

    Public Class YAxis
        Inherits Scale
    End Class

    Public Class WaveformPlot
        Friend Owner As Control
        Private visibleValue As Boolean = True
        Friend Data() As Double = {}
        Friend Start As Double
        Friend Increment As Double = 1
        Public Property LineColor As Color = Color.White
        Public Property XAxis As XAxis
        Public Property YAxis As YAxis
        Public Property Visible As Boolean
            Get
                Return visibleValue
            End Get
            Set(ByVal value As Boolean)
                visibleValue = value
                If Owner IsNot Nothing Then Owner.Invalidate()
            End Set
        End Property

        ''' <summary>Sample i stands at x = start + i * increment.</summary>
        Public Sub PlotY(ByVal yData() As Double, ByVal start As Double, ByVal increment As Double)
            Data = CType(yData.Clone(), Double())
            Me.Start = start
            Me.Increment = increment
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub
    End Class

    ''' <summary>The designer's Plots, XAxes and YAxes: lists that hand their items the graph.</summary>
    Public Class GraphItems(Of T)
        Inherits List(Of T)
        Private ReadOnly owner As Control
        Friend Sub New(ByVal owner As Control)
            Me.owner = owner
        End Sub
        Public Overloads Sub AddRange(ByVal items() As T)
            For Each item As Object In items
                If TypeOf item Is Scale Then CType(item, Scale).Owner = owner Else CType(item, WaveformPlot).Owner = owner
            Next
            MyBase.AddRange(items)
            owner.Invalidate()
        End Sub
    End Class

End Namespace

Namespace NationalInstruments.UI.WindowsForms

    Public Class WaveformGraph
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public ReadOnly Property Plots As GraphItems(Of WaveformPlot)
        Public ReadOnly Property XAxes As GraphItems(Of XAxis)
        Public ReadOnly Property YAxes As GraphItems(Of YAxis)

        Public Sub New()
            Plots = New GraphItems(Of WaveformPlot)(Me)
            XAxes = New GraphItems(Of XAxis)(Me)
            YAxes = New GraphItems(Of YAxis)(Me)
            BackColor = Color.Black
            ForeColor = Color.White
            DoubleBuffered = True
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        ''' <summary>A manual scale's range, or the data's extent widened to whole divisions.</summary>
        Private Function Limits(ByVal axis As Scale, ByVal low As Double, ByVal high As Double) As Range
            If axis.Mode = AxisMode.ManualScale OrElse low > high Then Return axis.Range
            If high = low Then high = low + 1
            Dim stepSize As Double = Math.Pow(10, Math.Floor(Math.Log10(high - low)))
            Return New Range(Math.Floor(low / stepSize) * stepSize, Math.Ceiling(high / stepSize) * stepSize)
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If XAxes.Count = 0 Or YAxes.Count = 0 Then Exit Sub
            Dim xAxis As Scale = XAxes(0), yAxis As Scale = YAxes(0)
            Dim xLow As Double = Double.MaxValue, xHigh As Double = Double.MinValue
            Dim yLow As Double = Double.MaxValue, yHigh As Double = Double.MinValue
            For Each plot As WaveformPlot In Plots
                If plot.Visible And plot.Data.Length > 0 Then
                    xLow = Math.Min(xLow, plot.Start)
                    xHigh = Math.Max(xHigh, plot.Start + (plot.Data.Length - 1) * plot.Increment)
                    yLow = Math.Min(yLow, plot.Data.Min())
                    yHigh = Math.Max(yHigh, plot.Data.Max())
                End If
            Next
            Dim xRange As Range = Limits(xAxis, xLow, xHigh), yRange As Range = Limits(yAxis, yLow, yHigh)
            Dim area As New Rectangle(60, 10, Math.Max(1, Width - 75), Math.Max(1, Height - 55))
            Dim g As Graphics = e.Graphics
            Using pen As New Pen(Color.DimGray), brush As New SolidBrush(ForeColor)
                For i As Integer = 0 To 10
                    Dim x As Single = area.Left + i * area.Width / 10.0F, y As Single = area.Top + i * area.Height / 10.0F
                    If xAxis.MajorDivisions.GridVisible Or i = 0 Or i = 10 Then g.DrawLine(pen, x, area.Top, x, area.Bottom)
                    If yAxis.MajorDivisions.GridVisible Or i = 0 Or i = 10 Then g.DrawLine(pen, area.Left, y, area.Right, y)
                    g.DrawString((xRange.Minimum + i * (xRange.Maximum - xRange.Minimum) / 10).ToString("G4"), Font, brush, x - 12, area.Bottom + 3)
                    g.DrawString((yRange.Maximum - i * (yRange.Maximum - yRange.Minimum) / 10).ToString("G4"), Font, brush, 2, y - 6)
                Next
                g.DrawString(xAxis.Caption, xAxis.CaptionFont, brush, area.Left + area.Width \ 2 - 30, area.Bottom + 18)
                g.DrawString(yAxis.Caption, yAxis.CaptionFont, brush, 2, area.Top + area.Height + 22)
            End Using
            If xRange.Maximum = xRange.Minimum Or yRange.Maximum = yRange.Minimum Then Exit Sub
            g.SetClip(area)
            For Each plot As WaveformPlot In Plots
                If plot.Visible And plot.Data.Length > 1 Then
                    Dim points(plot.Data.Length - 1) As PointF
                    For i As Integer = 0 To plot.Data.Length - 1
                        points(i) = New PointF(CSng(area.Left + (plot.Start + i * plot.Increment - xRange.Minimum) / (xRange.Maximum - xRange.Minimum) * area.Width),
                                               CSng(area.Bottom - (plot.Data(i) - yRange.Minimum) / (yRange.Maximum - yRange.Minimum) * area.Height))
                    Next
                    Using pen As New Pen(plot.LineColor)
                        g.DrawLines(pen, points)
                    End Using
                End If
            Next
        End Sub
    End Class

End Namespace
