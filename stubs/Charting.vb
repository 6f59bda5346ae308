' Stand-in for the chart control of System.Windows.Forms.DataVisualization, which Mono cannot make.
' It holds only the members that Entrada uses, and paints the first series as columns scaled to
' their values, each in its point's colour with its axis label under it, in the order of the points.
Namespace Global.System.Windows.Forms.DataVisualization.Charting

    Public Class Chart
        Inherits Control
        Implements Global.System.ComponentModel.ISupportInitialize

        Public ReadOnly Property ChartAreas As New List(Of ChartArea)
        Public ReadOnly Property Series As SeriesCollection

        Public Sub New()
            Series = New SeriesCollection(Me)
        End Sub

        Public Sub BeginInit() Implements Global.System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements Global.System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' Only the first series is painted, as plain columns scaled to its largest value, with no
        ''' axes or grid; the real Chart draws every series in its chart area by its chart type.
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Series.Count = 0 OrElse Series(0).Points.Count = 0 Then Return

            Dim puntos As DataPointCollection = Series(0).Points
            Dim maximo As Double = puntos.Max(Function(p) p.YValues(0))
            Dim altoEtiqueta As Integer = Font.Height + 4
            Dim altoColumnas As Integer = ClientSize.Height - altoEtiqueta
            Dim ancho As Single = CSng(ClientSize.Width / puntos.Count)

            For i As Integer = 0 To puntos.Count - 1
                Dim alto As Integer = If(maximo > 0, CInt(altoColumnas * puntos(i).YValues(0) / maximo), 0)
                Using pincel As New SolidBrush(puntos(i).Color)
                    e.Graphics.FillRectangle(pincel, i * ancho + ancho / 4, altoColumnas - alto, ancho / 2, alto)
                End Using
                TextRenderer.DrawText(e.Graphics, puntos(i).AxisLabel, Font, New Rectangle(CInt(i * ancho), altoColumnas, CInt(ancho), altoEtiqueta), ForeColor)
            Next
        End Sub
    End Class

    Public Class ChartArea
        Public Property Name As String
        Public ReadOnly Property AxisX As New Axis
    End Class

    Public Class Axis
        Public Property LabelAutoFitMaxFontSize As Integer
        Public Property TitleFont As Font
    End Class

    Public Class Series
        Public Property ChartArea As String
        Public Property Font As Font
        Public Property Name As String
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    ''' <summary>Hands each series the chart that repaints when its points change.</summary>
    Public Class SeriesCollection
        Inherits ObjectModel.Collection(Of Series)

        Private ReadOnly mGrafico As Chart

        Friend Sub New(ByVal grafico As Chart)
            mGrafico = grafico
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Series)
            item.Points.Grafico = mGrafico
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    Public Class DataPointCollection
        Inherits ObjectModel.Collection(Of DataPoint)

        Friend Grafico As Chart

        ''' <summary>
        ''' The x value is dropped here, unlike the real collection, which keeps it as the point's
        ''' XValue.
        ''' </summary>
        Public Sub AddXY(ByVal xValue As Double, ByVal yValue As Double)
            Add(New DataPoint With {.YValues = {yValue}})
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As DataPoint)
            MyBase.InsertItem(index, item)
            Grafico?.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Grafico?.Invalidate()
        End Sub
    End Class

    Public Class DataPoint
        Public Property YValues As Double()
        Public Property AxisLabel As String
        Public Property Color As Color
    End Class

    Public Class StripLine
        Public Property BorderColor As Color
        Public Property IntervalOffset As Double
    End Class

End Namespace
