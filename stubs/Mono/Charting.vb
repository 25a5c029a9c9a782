' Stand-in for System.Windows.Forms.DataVisualization.Charting, which throws NotImplementedException
' under Mono. The chart draws each series' points as plain bars, labelled with their X values,
' and lists the series in a legend when the chart has one.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing

Namespace Global.System.Windows.Forms.DataVisualization.Charting

    Friend MustInherit Class ChartNamedElement
        Public Property Name As String
        Friend Chart As Chart
    End Class

    Friend Class ChartArea
        Inherits ChartNamedElement
    End Class

    Friend Class Legend
        Inherits ChartNamedElement
    End Class

    Friend Class Series
        Inherits ChartNamedElement

        Public Property ChartArea As String
        Public Property Legend As String
        Public ReadOnly Property Points As DataPointCollection

        Public Sub New()
            Points = New DataPointCollection(Me)
        End Sub
    End Class

    Friend Class DataPoint
        Public Property AxisLabel As String
        Public Property YValue As Double
    End Class

    Friend Class DataPointCollection
        Inherits Collection(Of DataPoint)

        Private ReadOnly _series As Series

        Friend Sub New(series As Series)
            _series = series
        End Sub

        Public Function AddXY(xValue As Object, yValue As Object) As Integer
            Add(New DataPoint With {.AxisLabel = Convert.ToString(xValue), .YValue = Convert.ToDouble(yValue)})
            Return Count - 1
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As DataPoint)
            MyBase.InsertItem(index, item)
            _series.Chart?.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            _series.Chart?.Invalidate()
        End Sub
    End Class

    Friend Class ChartNamedElementCollection(Of T As ChartNamedElement)
        Inherits Collection(Of T)

        Private ReadOnly _chart As Chart

        Friend Sub New(chart As Chart)
            _chart = chart
        End Sub

        Default Public Overloads ReadOnly Property Item(name As String) As T
            Get
                Dim found = Me.FirstOrDefault(Function(e) e.Name = name)
                If found Is Nothing Then Throw New ArgumentException("No chart element named " & name)
                Return found
            End Get
        End Property

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            item.Chart = _chart
            MyBase.InsertItem(index, item)
            _chart.Invalidate()
        End Sub
    End Class

    Friend Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As ChartNamedElementCollection(Of ChartArea)
        Public ReadOnly Property Legends As ChartNamedElementCollection(Of Legend)
        Public ReadOnly Property Series As ChartNamedElementCollection(Of Series)

        Public Sub New()
            ChartAreas = New ChartNamedElementCollection(Of ChartArea)(Me)
            Legends = New ChartNamedElementCollection(Of Legend)(Me)
            Series = New ChartNamedElementCollection(Of Series)(Me)
            BackColor = Color.White
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim colors = {Color.SteelBlue, Color.DarkOrange, Color.SeaGreen, Color.IndianRed, Color.MediumPurple}
            Dim g = e.Graphics
            Dim legendWidth = If(Legends.Count > 0, Series.Select(Function(s) TextRenderer.MeasureText(s.Name, Font).Width).DefaultIfEmpty(0).Max() + 30, 0)
            Dim plot = New Rectangle(40, 10, Width - 50 - legendWidth, Height - 20 - 2 * Font.Height)
            If plot.Width <= 0 OrElse plot.Height <= 0 Then Return
            g.DrawLine(Pens.Black, plot.Left, plot.Top, plot.Left, plot.Bottom)
            g.DrawLine(Pens.Black, plot.Left, plot.Bottom, plot.Right, plot.Bottom)
            Dim maxY = Series.SelectMany(Function(s) s.Points).Select(Function(p) p.YValue).DefaultIfEmpty(0).Max()
            Dim slots = Series.Select(Function(s) s.Points.Count).DefaultIfEmpty(0).Max()
            If maxY > 0 AndAlso slots > 0 Then
                TextRenderer.DrawText(g, maxY.ToString(), Font, New Drawing.Point(2, plot.Top), ForeColor)
                Dim slot = plot.Width / slots
                Dim barWidth = slot * 0.8 / Series.Count
                For s = 0 To Series.Count - 1
                    Using fill As New SolidBrush(colors(s Mod colors.Length))
                        For i = 0 To Series(s).Points.Count - 1
                            Dim h = CSng(plot.Height * Series(s).Points(i).YValue / maxY)
                            g.FillRectangle(fill, CSng(plot.Left + i * slot + slot * 0.1 + s * barWidth), plot.Bottom - h, CSng(barWidth), h)
                            If s = 0 Then
                                TextRenderer.DrawText(g, Series(s).Points(i).AxisLabel, Font, New Rectangle(CInt(plot.Left + i * slot), plot.Bottom + 2, CInt(slot), Font.Height * 2), ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.WordBreak)
                            End If
                        Next
                    End Using
                Next
            End If
            If Legends.Count > 0 Then
                For s = 0 To Series.Count - 1
                    Dim y = plot.Top + s * (Font.Height + 4)
                    Using fill As New SolidBrush(colors(s Mod colors.Length))
                        g.FillRectangle(fill, plot.Right + 10, y + 2, 12, Font.Height - 4)
                    End Using
                    TextRenderer.DrawText(g, Series(s).Name, Font, New Drawing.Point(plot.Right + 26, y), ForeColor)
                Next
            End If
        End Sub
    End Class
End Namespace
