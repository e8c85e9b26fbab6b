' Stand-in for National Instruments Measurement Studio's scatter graph (NationalInstruments.UI),
' which no registry here serves. It holds only the members TrackAlyzer uses: plots of appended
' (x, y) points, axes whose range follows the data, a cursor that snaps to its plot's points and
' follows the left mouse button, and the Date/Double conversion of the date-time axis.
Imports System.ComponentModel

Namespace NationalInstruments

    ''' <summary>
    ''' Plots keep parallel X and Y lists trimmed to HistoryCapacity, and each axis derives its
    ''' range from the plots attached to it through ScatterPlot's XAxis or YAxis setter. EndInit
    ''' links the plots present at that moment to the graph, so later PlotXYAppend and ClearData
    ''' calls raise PlotDataChanged and repaint. The graph draws against its first X and Y axis with
    ''' five labels each, formatted through FormatString, whose DateTime mode turns a value back
    ''' into a Date through DataConverter. A left-button press or drag sets the first cursor's
    ''' XPosition, which in ToPlot mode snaps to the nearest point in x and takes that point's y.
    ''' </summary>
    Public NotInheritable Class DataConverter
        ''' <summary>A Date becomes the seconds since 1.1.0001; a Double becomes that Date, to the second.</summary>
        Public Shared Function Convert(value As Object, conversionType As Type) As Object
            If TypeOf value Is Date AndAlso conversionType Is GetType(Double) Then
                Return CDbl(CDate(value).Ticks \ TimeSpan.TicksPerSecond)
            End If
            If conversionType Is GetType(Date) Then
                Return Date.MinValue.AddSeconds(Math.Round(System.Convert.ToDouble(value)))
            End If
            Return System.Convert.ChangeType(value, conversionType)
        End Function
    End Class

End Namespace

Namespace NationalInstruments.UI

    Public Enum FormatStringMode
        Numeric
        DateTime
    End Enum

    Public Enum ColorPrecedence
        UserColor
    End Enum

    Public Enum CursorSnapMode
        Floating = 0
        ToPlot = 2
    End Enum

    Public Class XYPlotDataChangedEventArgs
        Inherits EventArgs
    End Class

    Public Class FormatString
        Private ReadOnly mMode As FormatStringMode
        Private ReadOnly mFormat As String

        Public Sub New(mode As FormatStringMode, format As String)
            mMode = mode
            mFormat = format
        End Sub

        Friend Function FormatValue(value As Double) As String
            If mMode = FormatStringMode.DateTime Then
                Return CDate(DataConverter.Convert(value, GetType(Date))).ToString(mFormat)
            End If
            Return value.ToString(mFormat)
        End Function
    End Class

    Public Class MajorDivisions
        Public Property LabelFormat As New FormatString(FormatStringMode.Numeric, "G5")
    End Class

    Public Class Range
        Public Sub New(minimum As Double, maximum As Double)
            Me.Minimum = minimum
            Me.Maximum = maximum
        End Sub

        Public ReadOnly Property Minimum As Double
        Public ReadOnly Property Maximum As Double
    End Class

    Public MustInherit Class Axis
        Friend ReadOnly Plots As New List(Of ScatterPlot)
        Public Property Caption As String = ""
        Public ReadOnly Property MajorDivisions As New MajorDivisions

        Friend MustOverride Function Values(p As ScatterPlot) As List(Of Double)

        ''' <summary>Minimum and maximum of the data of the plots on this axis; 0 to 10 without data.</summary>
        Public ReadOnly Property Range As Range
            Get
                Dim min As Double = Double.MaxValue, max As Double = Double.MinValue
                For Each p As ScatterPlot In Plots
                    For Each v As Double In Values(p)
                        min = Math.Min(min, v)
                        max = Math.Max(max, v)
                    Next
                Next
                If min > max Then Return New Range(0, 10)
                If min = max Then Return New Range(min - 1, max + 1)
                Return New Range(min, max)
            End Get
        End Property
    End Class

    Public Class XAxis
        Inherits Axis

        Friend Overrides Function Values(p As ScatterPlot) As List(Of Double)
            Return p.X
        End Function
    End Class

    Public Class YAxis
        Inherits Axis

        Friend Overrides Function Values(p As ScatterPlot) As List(Of Double)
            Return p.Y
        End Function
    End Class

    Public Class ScatterPlot
        Friend ReadOnly X As New List(Of Double)
        Friend ReadOnly Y As New List(Of Double)
        Friend Graph As WindowsForms.ScatterGraph
        Private mXAxis As XAxis
        Private mYAxis As YAxis
        Private mCapacity As Integer = 1000

        Public Property LineColor As Color = Color.Red
        Public Property LineColorPrecedence As ColorPrecedence
        Public Property PointColor As Color

        Public Property XAxis As XAxis
            Get
                Return mXAxis
            End Get
            Set(value As XAxis)
                If mXAxis IsNot Nothing Then mXAxis.Plots.Remove(Me)
                mXAxis = value
                If value IsNot Nothing Then value.Plots.Add(Me)
            End Set
        End Property

        Public Property YAxis As YAxis
            Get
                Return mYAxis
            End Get
            Set(value As YAxis)
                If mYAxis IsNot Nothing Then mYAxis.Plots.Remove(Me)
                mYAxis = value
                If value IsNot Nothing Then value.Plots.Add(Me)
            End Set
        End Property

        ''' <summary>The number of points kept; the oldest beyond it are dropped.</summary>
        Public Property HistoryCapacity As Integer
            Get
                Return mCapacity
            End Get
            Set(value As Integer)
                mCapacity = value
                Trim()
            End Set
        End Property

        Public Sub PlotXYAppend(xValue As Double, yValue As Double)
            X.Add(xValue)
            Y.Add(yValue)
            Trim()
            Changed()
        End Sub

        Public Sub ClearData()
            X.Clear()
            Y.Clear()
            Changed()
        End Sub

        Private Sub Trim()
            If X.Count > mCapacity Then
                X.RemoveRange(0, X.Count - mCapacity)
                Y.RemoveRange(0, Y.Count - mCapacity)
            End If
        End Sub

        Private Sub Changed()
            If Graph IsNot Nothing Then Graph.OnPlotDataChanged()
        End Sub
    End Class

    Public Class XYCursor
        Implements ISupportInitialize

        Private mX As Double
        Private mY As Double
        Private mIndex As Integer = -1

        Public Property Color As Color = Color.Gray
        Public Property LabelVisible As Boolean
        Public Property Plot As ScatterPlot
        Public Property SnapMode As CursorSnapMode

        ''' <summary>With SnapMode ToPlot the cursor moves to the plot point nearest in x.</summary>
        Public Property XPosition As Double
            Get
                Return mX
            End Get
            Set(value As Double)
                mX = value
                mIndex = -1
                If SnapMode = CursorSnapMode.ToPlot AndAlso Plot IsNot Nothing AndAlso Plot.X.Count > 0 Then
                    Dim best As Integer = 0
                    For i As Integer = 1 To Plot.X.Count - 1
                        If Math.Abs(Plot.X(i) - value) < Math.Abs(Plot.X(best) - value) Then best = i
                    Next
                    mIndex = best
                    mX = Plot.X(best)
                    mY = Plot.Y(best)
                End If
            End Set
        End Property

        Public Property YPosition As Double
            Get
                Return mY
            End Get
            Set(value As Double)
                If mIndex < 0 Then mY = value
            End Set
        End Property

        ''' <summary>The index of the plot point the cursor sits on, -1 when it sits on none.</summary>
        Public Function GetCurrentIndex() As Integer
            If Plot Is Nothing OrElse mIndex >= Plot.X.Count Then Return -1
            Return mIndex
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace NationalInstruments.UI.WindowsForms

    Public Class ScatterGraph
        Inherits Control
        Implements ISupportInitialize

        Private Const MarginLeft As Integer = 60, MarginRight As Integer = 15, MarginTop As Integer = 10, MarginBottom As Integer = 40

        Public ReadOnly Property Plots As New List(Of ScatterPlot)
        Public ReadOnly Property Cursors As New List(Of XYCursor)
        Public ReadOnly Property XAxes As New List(Of XAxis)
        Public ReadOnly Property YAxes As New List(Of YAxis)
        Public Property PlotAreaColor As Color = Color.White
        Public Property UseColorGenerator As Boolean

        Public Event PlotDataChanged(sender As Object, e As XYPlotDataChangedEventArgs)

        Public Sub New()
            DoubleBuffered = True
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            For Each p As ScatterPlot In Plots
                p.Graph = Me
            Next
        End Sub

        Friend Sub OnPlotDataChanged()
            RaiseEvent PlotDataChanged(Me, New XYPlotDataChangedEventArgs)
            Invalidate()
        End Sub

        Private ReadOnly Property Area As Rectangle
            Get
                Return New Rectangle(MarginLeft, MarginTop, Math.Max(1, Width - MarginLeft - MarginRight), Math.Max(1, Height - MarginTop - MarginBottom))
            End Get
        End Property

        Private Function ToPixel(xv As Double, yv As Double, xr As Range, yr As Range) As PointF
            Dim a As Rectangle = Area
            Return New PointF(CSng(a.Left + (xv - xr.Minimum) / (xr.Maximum - xr.Minimum) * a.Width),
                              CSng(a.Bottom - (yv - yr.Minimum) / (yr.Maximum - yr.Minimum) * a.Height))
        End Function

        Public Function ToImage() As Image
            Dim bmp As New Bitmap(Math.Max(1, Width), Math.Max(1, Height))
            Using g As Graphics = Graphics.FromImage(bmp)
                Render(g)
            End Using
            Return bmp
        End Function

        Private Sub Render(g As Graphics)
            g.Clear(BackColor)
            Dim a As Rectangle = Area
            Using b As New SolidBrush(PlotAreaColor)
                g.FillRectangle(b, a)
            End Using
            g.DrawRectangle(Pens.Black, a)
            If XAxes.Count = 0 OrElse YAxes.Count = 0 Then Exit Sub
            Dim xa As XAxis = XAxes(0), ya As YAxis = YAxes(0)
            Dim xr As Range = xa.Range, yr As Range = ya.Range
            For i As Integer = 0 To 4
                Dim xv As Double = xr.Minimum + (xr.Maximum - xr.Minimum) * i / 4
                Dim yv As Double = yr.Minimum + (yr.Maximum - yr.Minimum) * i / 4
                Dim px As PointF = ToPixel(xv, yv, xr, yr)
                g.DrawString(xa.MajorDivisions.LabelFormat.FormatValue(xv), Font, Brushes.Black, px.X - 30, a.Bottom + 2)
                g.DrawString(ya.MajorDivisions.LabelFormat.FormatValue(yv), Font, Brushes.Black, 2, px.Y - 6)
            Next
            g.DrawString(xa.Caption, Font, Brushes.Black, a.Left + a.Width \ 2 - 20, a.Bottom + 20)
            g.DrawString(ya.Caption, Font, Brushes.Black, a.Left + 2, a.Top + 2)
            For Each p As ScatterPlot In Plots
                If p.X.Count < 2 OrElse p.XAxis Is Nothing OrElse p.YAxis Is Nothing Then Continue For
                Dim pts(p.X.Count - 1) As PointF
                For i As Integer = 0 To p.X.Count - 1
                    pts(i) = ToPixel(p.X(i), p.Y(i), p.XAxis.Range, p.YAxis.Range)
                Next
                Using pen As New Pen(p.LineColor)
                    g.DrawLines(pen, pts)
                End Using
            Next
            For Each c As XYCursor In Cursors
                Dim pc As PointF = ToPixel(c.XPosition, c.YPosition, xr, yr)
                Using pen As New Pen(c.Color)
                    If pc.X >= a.Left AndAlso pc.X <= a.Right Then g.DrawLine(pen, pc.X, a.Top, pc.X, a.Bottom)
                    If pc.Y >= a.Top AndAlso pc.Y <= a.Bottom Then g.DrawLine(pen, a.Left, pc.Y, a.Right, pc.Y)
                End Using
            Next
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Render(e.Graphics)
            MyBase.OnPaint(e)
        End Sub

        ''' <summary>The left button moves the first cursor to the mouse before the form's handlers run.</summary>
        Private Sub MoveCursor(e As MouseEventArgs)
            If e.Button <> MouseButtons.Left OrElse Cursors.Count = 0 OrElse XAxes.Count = 0 Then Exit Sub
            Dim xr As Range = XAxes(0).Range
            Dim a As Rectangle = Area
            Cursors(0).XPosition = xr.Minimum + (e.X - a.Left) / a.Width * (xr.Maximum - xr.Minimum)
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MoveCursor(e)
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MoveCursor(e)
            MyBase.OnMouseMove(e)
        End Sub
    End Class

End Namespace
