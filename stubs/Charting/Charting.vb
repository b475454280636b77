' Stand-in for System.Windows.Forms.DataVisualization.Charting: Mono's own throws
' NotImplementedException at Chart.BeginInit and at DataPointCollection.AddXY. Only the members
' that frmMain uses. The chart keeps its points and draws each series as a line against its axis,
' with the axis titles and a legend of the series names.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum AxisEnabled
        Auto
        [True]
    End Enum

    Public Enum IntervalAutoMode
        FixedCount
        VariableCount
    End Enum

    Public Enum Docking
        Top
    End Enum

    Public Enum ChartColorPalette
        None
        SemiTransparent
    End Enum

    Public Enum SeriesChartType
        Line
    End Enum

    Public Enum AxisType
        Primary
        Secondary
    End Enum

    Public Class Axis
        Public Property Title As String = ""
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
        Public Property IsLabelAutoFit As Boolean = True
        Public Property LabelAutoFitMinFontSize As Integer
        Public Property Enabled As AxisEnabled
        Public Property IntervalAutoMode As IntervalAutoMode
    End Class

    Public Class ChartArea
        Public Property Name As String
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property AxisY2 As New Axis
    End Class

    Public Class Legend
        Public Property Name As String
        Public Property Alignment As StringAlignment
        Public Property Docking As Docking
        Public Property IsDockedInsideChartArea As Boolean = True
    End Class

    Public Class DataPoint
        ''' <summary>
        ''' The real DataPoint keeps its values in XValue and the array YValues; this stub has only
        ''' the two fields X and Y, and the tests read X.
        ''' </summary>
        Public ReadOnly X As Double
        Public ReadOnly Y As Double

        Public Sub New(ByVal xValue As Double, ByVal yValue As Double)
            X = xValue
            Y = yValue
        End Sub
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)
        Private ReadOnly _series As Series

        Friend Sub New(ByVal series As Series)
            _series = series
        End Sub

        Public Sub AddXY(ByVal xValue As Double, ByVal yValue As Double)
            Add(New DataPoint(xValue, yValue))
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As DataPoint)
            MyBase.InsertItem(index, item)
            If _series.Chart IsNot Nothing Then _series.Chart.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            If _series.Chart IsNot Nothing Then _series.Chart.Invalidate()
        End Sub
    End Class

    Public Class Series
        Friend Chart As Chart
        Public Property Name As String
        Public Property ChartArea As String
        Public Property ChartType As SeriesChartType
        Public Property Legend As String
        Public Property YAxisType As AxisType
        Public ReadOnly Property Points As DataPointCollection

        Public Sub New()
            Points = New DataPointCollection(Me)
        End Sub
    End Class

    Public Class SeriesCollection
        Inherits Collection(Of Series)
        Private ReadOnly _chart As Chart

        Friend Sub New(ByVal chart As Chart)
            _chart = chart
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Series)
            item.Chart = _chart
            MyBase.InsertItem(index, item)
            _chart.Invalidate()
        End Sub
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        ''' <summary>
        ''' Palette is never read here: each series takes one of these three colours by its index,
        ''' where the real Chart picks series colours from its Palette.
        ''' </summary>
        Private Shared ReadOnly Colors As Color() = {Color.FromArgb(160, Color.Blue), Color.FromArgb(160, Color.Red), Color.FromArgb(160, Color.Green)}

        Public ReadOnly Property ChartAreas As New Collection(Of ChartArea)
        Public ReadOnly Property Legends As New Collection(Of Legend)
        Public ReadOnly Property Series As SeriesCollection
        Public Property Palette As ChartColorPalette

        Public Sub New()
            Series = New SeriesCollection(Me)
            BackColor = Color.White
            DoubleBuffered = True
            ResizeRedraw = True
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If ChartAreas.Count = 0 Then Return
            Dim g As Graphics = e.Graphics
            ' Only the first chart area is drawn, and each series' ChartArea and Legend names are
            ' ignored, as are the Legend's Docking and Alignment; the real Chart places series and
            ' legends by those names and settings.
            Dim area As ChartArea = ChartAreas(0)

            ' Legend: the series names along the top.
            Dim x As Single = 10
            For i As Integer = 0 To Series.Count - 1
                Using pen As New Pen(Colors(i Mod Colors.Length), 3)
                    g.DrawLine(pen, x, 10, x + 16, 10)
                End Using
                g.DrawString(Series(i).Name, Font, Brushes.Black, x + 20, 3)
                x += 30 + g.MeasureString(Series(i).Name, Font).Width
            Next

            Dim plot As New Rectangle(50, 30, Width - 100, Height - 70)
            If plot.Width <= 0 OrElse plot.Height <= 0 Then Return
            g.DrawRectangle(Pens.Black, plot)

            ' The X axis runs from its Minimum to its Maximum, or to the last point.
            Dim xMin As Double = If(Double.IsNaN(area.AxisX.Minimum), 0, area.AxisX.Minimum)
            Dim xMax As Double = area.AxisX.Maximum
            If Double.IsNaN(xMax) Then
                xMax = xMin + 1
                For Each s As Series In Series
                    For Each p As DataPoint In s.Points
                        xMax = Math.Max(xMax, p.X)
                    Next
                Next
            End If
            DrawLabel(g, area.AxisX.Title, plot.Left + plot.Width \ 2, plot.Bottom + 22, False)
            DrawLabel(g, xMin.ToString(), plot.Left, plot.Bottom + 8, False)
            DrawLabel(g, xMax.ToString(), plot.Right, plot.Bottom + 8, False)
            DrawLabel(g, area.AxisY.Title, plot.Left - 35, plot.Top + plot.Height \ 2, True)
            DrawLabel(g, area.AxisY.Minimum.ToString(), plot.Left - 15, plot.Bottom, False)
            DrawLabel(g, area.AxisY.Maximum.ToString(), plot.Left - 15, plot.Top, False)
            DrawLabel(g, area.AxisY2.Title, plot.Right + 35, plot.Top + plot.Height \ 2, True)
            DrawLabel(g, area.AxisY2.Minimum.ToString(), plot.Right + 15, plot.Bottom, False)
            DrawLabel(g, area.AxisY2.Maximum.ToString(), plot.Right + 15, plot.Top, False)

            g.SetClip(plot)
            For i As Integer = 0 To Series.Count - 1
                Dim s As Series = Series(i)
                If s.Points.Count < 2 Then Continue For
                ' The Y axes are not fitted to the data: a series on an axis whose Minimum or
                ' Maximum is unset gets NaN positions here, where the real Chart scales that axis
                ' to its points.
                Dim axis As Axis = If(s.YAxisType = AxisType.Secondary, area.AxisY2, area.AxisY)
                Dim pts(s.Points.Count - 1) As PointF
                For k As Integer = 0 To s.Points.Count - 1
                    Dim p As DataPoint = s.Points(k)
                    pts(k) = New PointF(CSng(plot.Left + (p.X - xMin) / (xMax - xMin) * plot.Width), _
                                        CSng(plot.Bottom - (p.Y - axis.Minimum) / (axis.Maximum - axis.Minimum) * plot.Height))
                Next
                Using pen As New Pen(Colors(i Mod Colors.Length), 2)
                    g.DrawLines(pen, pts)
                End Using
            Next
            g.ResetClip()
        End Sub

        ' Draws a text centred on a point, turned upright for a Y axis title.
        Private Sub DrawLabel(ByVal g As Graphics, ByVal text As String, ByVal x As Single, ByVal y As Single, ByVal vertical As Boolean)
            Dim size As SizeF = g.MeasureString(text, Font)
            Dim state = g.Save()
            g.TranslateTransform(x, y)
            If vertical Then g.RotateTransform(-90)
            g.DrawString(text, Font, Brushes.Black, -size.Width / 2, -size.Height / 2)
            g.Restore(state)
        End Sub
    End Class

End Namespace
