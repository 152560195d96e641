' Stands in for System.Windows.Forms.DataVisualization.Charting (the Chart control and the chart areas,
' legends, series and data points it holds), whose Chart throws NotImplementedException under Mono, so
' no voucher form that lays one out could be built. The forms put one chart area, one legend and a
' series in the designer, then clear the series and add a "Balance" series with one point per month
' (X = 1, 2, 3 ...) plus one empty series per month whose name labels that point in the legend.
' This control paints that plainly: every series' points as columns scaled into the chart area, and a
' legend with each series' name beside it.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly m_Areas As ChartAreaCollection
        Private ReadOnly m_Legends As LegendCollection
        Private ReadOnly m_Series As SeriesCollection

        Friend Shared ReadOnly Palette As Color() = {Color.SteelBlue, Color.DarkOrange, Color.SeaGreen, Color.Firebrick,
            Color.MediumPurple, Color.Goldenrod, Color.Teal, Color.Orchid, Color.OliveDrab, Color.SlateGray}

        Public Sub New()
            BackColor = Color.White
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
            m_Areas = New ChartAreaCollection(Me)
            m_Legends = New LegendCollection(Me)
            m_Series = New SeriesCollection(Me)
        End Sub

        Public ReadOnly Property ChartAreas As ChartAreaCollection
            Get
                Return m_Areas
            End Get
        End Property

        Public ReadOnly Property Legends As LegendCollection
            Get
                Return m_Legends
            End Get
        End Property

        Public ReadOnly Property Series As SeriesCollection
            Get
                Return m_Series
            End Get
        End Property

        ' The designer wraps its settings in BeginInit/EndInit; every change already just repaints.
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim plot As Rectangle = ClientRectangle
            plot.Inflate(-6, -6)

            If m_Legends.Count > 0 AndAlso m_Series.Count > 0 Then
                plot.Width -= PaintLegend(g, plot)
            End If
            If m_Areas.Count > 0 Then PaintArea(g, plot)
        End Sub

        ' Draws the legend at the right of the bounds (one coloured box and name per series); returns
        ' the width it took.
        Private Function PaintLegend(ByVal g As Graphics, ByVal bounds As Rectangle) As Integer
            Dim lineH As Integer = Font.Height + 2
            Dim box As Integer = Font.Height - 4
            Dim textW As Integer = 0
            For Each s As Series In m_Series
                textW = Math.Max(textW, TextRenderer.MeasureText(g, s.Name, Font).Width)
            Next
            Dim w As Integer = Math.Min(box + 6 + textW + 8, bounds.Width \ 2)
            Dim x As Integer = bounds.Right - w
            Dim y As Integer = bounds.Top
            For i As Integer = 0 To m_Series.Count - 1
                If y + lineH > bounds.Bottom Then Exit For
                Using br As New SolidBrush(Palette(i Mod Palette.Length))
                    g.FillRectangle(br, x + 4, y + (lineH - box) \ 2, box, box)
                End Using
                TextRenderer.DrawText(g, m_Series(i).Name, Font, New Rectangle(x + box + 8, y, w - box - 8, lineH), ForeColor,
                                      TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
                y += lineH
            Next
            Return w
        End Function

        ' Draws the axes and every series' points as columns, the value axis running from the lowest
        ' value (or 0) to the highest (or 0) and the X axis from the lowest X to the highest.
        Private Sub PaintArea(ByVal g As Graphics, ByVal bounds As Rectangle)
            Dim yMin As Double = 0, yMax As Double = 0, xMin As Double = Double.MaxValue, xMax As Double = Double.MinValue
            Dim filled As Integer = 0
            For Each s As Series In m_Series
                If s.Points.Count > 0 Then filled += 1
                For Each p As DataPoint In s.Points
                    yMin = Math.Min(yMin, p.YValue) : yMax = Math.Max(yMax, p.YValue)
                    xMin = Math.Min(xMin, p.XValue) : xMax = Math.Max(xMax, p.XValue)
                Next
            Next
            If yMax = yMin Then yMax = yMin + 1

            Dim labelW As Integer = Math.Max(TextRenderer.MeasureText(g, yMax.ToString("N0"), Font).Width,
                                             TextRenderer.MeasureText(g, yMin.ToString("N0"), Font).Width) + 4
            Dim area As New Rectangle(bounds.Left + labelW, bounds.Top + Font.Height \ 2, bounds.Width - labelW - 4, bounds.Height - Font.Height * 2)
            If area.Width < 10 OrElse area.Height < 10 Then Return

            Dim yOf = Function(v As Double) CInt(area.Bottom - (v - yMin) / (yMax - yMin) * area.Height)
            Using gridPen As New Pen(Color.Gainsboro)
                For k As Integer = 0 To 4
                    Dim v As Double = yMin + (yMax - yMin) * k / 4
                    Dim y As Integer = yOf(v)
                    g.DrawLine(gridPen, area.Left, y, area.Right, y)
                    TextRenderer.DrawText(g, v.ToString("N0"), Font, New Rectangle(bounds.Left, y - Font.Height \ 2, labelW - 2, Font.Height),
                                          ForeColor, TextFormatFlags.Right)
                Next
            End Using
            g.DrawLine(Pens.Black, area.Left, area.Top, area.Left, area.Bottom)
            g.DrawLine(Pens.Black, area.Left, yOf(0), area.Right, yOf(0))
            If filled = 0 Then Return

            ' One slot per X step; the series with points share each slot side by side.
            Dim slots As Integer = CInt(Math.Max(1, Math.Round(xMax - xMin) + 1))
            Dim slotW As Double = area.Width / slots
            Dim colW As Double = slotW * 0.7 / filled
            Dim n As Integer = 0
            For i As Integer = 0 To m_Series.Count - 1
                Dim s As Series = m_Series(i)
                If s.Points.Count = 0 Then Continue For
                Using br As New SolidBrush(Palette(i Mod Palette.Length))
                    For Each p As DataPoint In s.Points
                        Dim left As Double = area.Left + (p.XValue - xMin) * slotW + slotW * 0.15 + n * colW
                        Dim y0 As Integer = yOf(0), y1 As Integer = yOf(p.YValue)
                        g.FillRectangle(br, CInt(left), Math.Min(y0, y1), Math.Max(1, CInt(colW)), Math.Max(1, Math.Abs(y1 - y0)))
                    Next
                End Using
                n += 1
            Next
            For k As Integer = 0 To slots - 1
                Dim x As Double = xMin + k
                Dim r As New Rectangle(CInt(area.Left + k * slotW), area.Bottom + 2, CInt(slotW), Font.Height)
                TextRenderer.DrawText(g, x.ToString("G"), Font, r, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.EndEllipsis)
            Next
        End Sub
    End Class

    Public Class ChartArea
        Inherits NamedElement
    End Class

    Public Class Legend
        Inherits NamedElement
    End Class

    Public Class Series
        Inherits NamedElement

        Private ReadOnly m_Points As DataPointCollection

        Public Sub New()
            m_Points = New DataPointCollection(Me)
        End Sub

        ''' <summary>The name of the chart area the series is drawn in (this stand-in has one area).</summary>
        Public Property ChartArea As String = ""

        ''' <summary>The name of the legend the series is listed in (this stand-in has one legend).</summary>
        Public Property Legend As String = ""

        Public ReadOnly Property Points As DataPointCollection
            Get
                Return m_Points
            End Get
        End Property
    End Class

    Public Class DataPoint
        Friend XValue As Double
        Friend YValue As Double

        ''' <summary>Sets the point's X value and its (first) Y value.</summary>
        Public Sub SetValueXY(ByVal xValue As Object, ByVal ParamArray yValue As Object())
            Me.XValue = Convert.ToDouble(xValue)
            If yValue IsNot Nothing AndAlso yValue.Length > 0 Then Me.YValue = Convert.ToDouble(yValue(0))
            If Owner IsNot Nothing Then Owner.Changed()
        End Sub

        Friend Owner As Series
    End Class

    ''' <summary>What the chart's areas, legends and series have in common: a name, and the chart they are in.</summary>
    Public MustInherit Class NamedElement
        Public Property Name As String = ""

        Friend Chart As Chart

        Friend Sub Changed()
            If Chart IsNot Nothing Then Chart.Invalidate()
        End Sub
    End Class

    ''' <summary>A chart's areas, legends or series: the names are unique, and every change repaints the chart.</summary>
    Public Class NamedElementCollection(Of T As NamedElement)
        Inherits Collection(Of T)

        Private ReadOnly m_Chart As Chart

        Friend Sub New(ByVal chart As Chart)
            m_Chart = chart
        End Sub

        ''' <summary>The element of that name; ArgumentException when there is none.</summary>
        Default Public Overloads ReadOnly Property Item(ByVal name As String) As T
            Get
                For Each el As T In Me
                    If el.Name = name Then Return el
                Next
                Throw New ArgumentException("There is no chart element named '" & name & "'.")
            End Get
        End Property

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As T)
            If item Is Nothing Then Throw New ArgumentNullException(NameOf(item))
            For Each el As T In Me
                If el.Name = item.Name Then Throw New ArgumentException("A chart element named '" & item.Name & "' already exists.")
            Next
            item.Chart = m_Chart
            MyBase.InsertItem(index, item)
            m_Chart.Invalidate()
        End Sub

        Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As T)
            item.Chart = m_Chart
            MyBase.SetItem(index, item)
            m_Chart.Invalidate()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            Me.Items(index).Chart = Nothing
            MyBase.RemoveItem(index)
            m_Chart.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each el As T In Me
                el.Chart = Nothing
            Next
            MyBase.ClearItems()
            m_Chart.Invalidate()
        End Sub
    End Class

    Public Class ChartAreaCollection
        Inherits NamedElementCollection(Of ChartArea)

        Friend Sub New(ByVal chart As Chart)
            MyBase.New(chart)
        End Sub
    End Class

    Public Class LegendCollection
        Inherits NamedElementCollection(Of Legend)

        Friend Sub New(ByVal chart As Chart)
            MyBase.New(chart)
        End Sub
    End Class

    Public Class SeriesCollection
        Inherits NamedElementCollection(Of Series)

        Friend Sub New(ByVal chart As Chart)
            MyBase.New(chart)
        End Sub

        ''' <summary>Adds a new, empty series of that name at the end and returns it.</summary>
        Public Overloads Function Add(ByVal name As String) As Series
            Dim s As New Series()
            s.Name = name
            Add(s)
            Return s
        End Function
    End Class

    ''' <summary>A series' points, in the order added; every change repaints the chart.</summary>
    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        Private ReadOnly m_Series As Series

        Friend Sub New(ByVal series As Series)
            m_Series = series
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As DataPoint)
            If item Is Nothing Then Throw New ArgumentNullException(NameOf(item))
            item.Owner = m_Series
            MyBase.InsertItem(index, item)
            m_Series.Changed()
        End Sub

        Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As DataPoint)
            item.Owner = m_Series
            MyBase.SetItem(index, item)
            m_Series.Changed()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            m_Series.Changed()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            m_Series.Changed()
        End Sub
    End Class

End Namespace
