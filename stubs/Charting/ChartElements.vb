' Stand-in for the parts of a System.Windows.Forms.DataVisualization chart (areas, axes, legends,
' series, points, titles), written for DallaNix from its callers (statistichenew.vb,
' statistichenew.Designer.vb). They only hold what the Chart control draws.
Namespace System.Windows.Forms.DataVisualization.Charting

    ''' <summary>
    ''' Only two of the library's chart types exist in this stub.
    ''' </summary>
    Public Enum SeriesChartType
        Column
        Pie
    End Enum

    Public Enum ChartColorPalette
        None
        Pastel
    End Enum

    ''' <summary>A collection that redraws its chart when it changes.</summary>
    Public Class ChartElementCollection(Of T)
        Inherits Collection(Of T)

        Private ReadOnly _chart As Chart

        Friend Sub New(chart As Chart)
            _chart = chart
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            _chart.Invalidate()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As T)
            MyBase.SetItem(index, item)
            _chart.Invalidate()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            _chart.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            _chart.Invalidate()
        End Sub
    End Class

    Public Class TitleCollection
        Inherits ChartElementCollection(Of Title)

        Friend Sub New(chart As Chart)
            MyBase.New(chart)
        End Sub

        Public Overloads Function Add(text As String) As Title
            Dim t As New Title With {.Text = text}
            Add(t)
            Return t
        End Function
    End Class

    Public Class Title
        Public Property Text As String
    End Class

    Public Class Legend
        Public Property Name As String
    End Class

    Public Class Grid
        Public Property LineColor As Color = Color.Black
    End Class

    Public Class Axis
        Public Property LineColor As Color = Color.Black
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property MajorTickMark As New Grid
        Public ReadOnly Property MinorGrid As New Grid
    End Class

    Public Class ChartArea
        Public Property Name As String
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis

        ''' <summary>The scale is worked out from the points each time the chart is drawn.</summary>
        Public Sub RecalculateAxesScale()
        End Sub
    End Class

    Public Class Series
        Public Property Name As String
        Public Property ChartArea As String
        Public Property Legend As String
        Public Property Color As Color
        Public Property ChartType As SeriesChartType = SeriesChartType.Column
        ''' <summary>
        ''' A plain list, unlike the library's DataPointCollection, so AddXY and AddY are absent
        ''' here.
        ''' </summary>
        Public ReadOnly Property Points As New List(Of DataPoint)
    End Class

    Public Class DataPoint
        Public Property YValues As Double() = {0}
        Public Property AxisLabel As String
        Public Property Label As String
        Public Property Color As Color
        Public Property LabelForeColor As Color = Color.Black
    End Class

End Namespace
