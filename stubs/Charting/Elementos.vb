' Stand-in for the chart elements of System.Windows.Forms.DataVisualization.Charting (.NET
' Framework 4.x): ChartArea, Legend, Series, Title, DataPoint, their collections and the enums
' GraficoMapa uses, with the .NET values of those enums. Only the members WeldaVex calls.
Imports System.Collections.ObjectModel

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Point = 0
        Line = 3
        Bar = 7
        Column = 10
        Area = 13
        Pie = 17
        Doughnut = 18
    End Enum

    Public Enum LightStyle
        None = 0
        Simplistic = 1
        Realistic = 2
    End Enum

    Public Enum ChartColorPalette
        None = 0
        Bright = 1
        Grayscale = 2
        Excel = 3
        Light = 4
        Pastel = 5
        EarthTones = 6
        SemiTransparent = 7
        Berry = 8
        Chocolate = 9
        Fire = 10
        SeaGreen = 11
        BrightPastel = 12
    End Enum

    Public MustInherit Class ChartElement
    End Class

    Public MustInherit Class ChartNamedElement
        Inherits ChartElement

        Public Overridable Property Name As String = ""
    End Class

    Public Class ChartArea3DStyle
        Public Property Enable3D As Boolean
        Public Property Inclination As Integer = 30
        Public Property Rotation As Integer = 30
        Public Property Perspective As Integer
        Public Property LightStyle As LightStyle = LightStyle.Simplistic
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement

        Private ReadOnly _Area3DStyle As New ChartArea3DStyle

        Public Overrides Property Name As String

        Public ReadOnly Property Area3DStyle As ChartArea3DStyle
            Get
                Return _Area3DStyle
            End Get
        End Property
    End Class

    Public Class Legend
        Inherits ChartNamedElement

        Public Overrides Property Name As String
    End Class

    Public Class Title
        Inherits ChartNamedElement

        Public Property Text As String = ""
    End Class

    Public Class DataPointCustomProperties
        Inherits ChartNamedElement

        Public Property IsValueShownAsLabel As Boolean
    End Class

    Public Class DataPoint
        Inherits DataPointCustomProperties

        Public Property XValue As Double
        Public Property AxisLabel As String = ""
        Public Property YValues As Double() = {0}
    End Class

    Public Class Series
        Inherits DataPointCustomProperties

        Private ReadOnly _Points As New DataPointCollection(Me)
        Friend Grafico As Chart

        Public Overrides Property Name As String
        Public Property ChartArea As String = ""
        Public Property Legend As String = ""
        Public Property ChartType As SeriesChartType = SeriesChartType.Column

        Public ReadOnly Property Points As DataPointCollection
            Get
                Return _Points
            End Get
        End Property
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        Private ReadOnly _Serie As Series

        Friend Sub New(ByVal serie As Series)
            _Serie = serie
        End Sub

        ''' <summary>
        ''' One point per X value: text X values become the point's label (X = its position), numbers
        ''' its X value; each Y list gives the point's Y values in turn. Earlier points are dropped.
        ''' </summary>
        Public Sub DataBindXY(ByVal xValue As IEnumerable, ByVal ParamArray yValues As IEnumerable())
            Clear()
            Dim xs As New List(Of Object)
            For Each x In xValue
                xs.Add(x)
            Next
            Dim ys As New List(Of List(Of Double))
            For Each lista In yValues
                Dim valores As New List(Of Double)
                For Each y In lista
                    valores.Add(If(y Is Nothing, 0, Convert.ToDouble(y)))
                Next
                ys.Add(valores)
            Next
            For i = 0 To xs.Count - 1
                Dim p As New DataPoint
                If TypeOf xs(i) Is String OrElse xs(i) Is Nothing Then
                    p.XValue = i + 1
                    p.AxisLabel = If(CStr(xs(i)), "")
                Else
                    p.XValue = Convert.ToDouble(xs(i))
                End If
                Dim valores(ys.Count - 1) As Double
                For j = 0 To ys.Count - 1
                    If i < ys(j).Count Then valores(j) = ys(j)(i)
                Next
                p.YValues = valores
                Add(p)
            Next
            If _Serie.Grafico IsNot Nothing Then _Serie.Grafico.Invalidate()
        End Sub
    End Class

    Public Class ChartAreaCollection
        Inherits Collection(Of ChartArea)
    End Class

    Public Class LegendCollection
        Inherits Collection(Of Legend)
    End Class

    Public Class SeriesCollection
        Inherits Collection(Of Series)

        Private ReadOnly _Grafico As Chart

        Friend Sub New(ByVal grafico As Chart)
            _Grafico = grafico
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Series)
            item.Grafico = _Grafico
            MyBase.InsertItem(index, item)
            _Grafico.Invalidate()
        End Sub
    End Class

    Public Class TitleCollection
        Inherits Collection(Of Title)

        Private ReadOnly _Grafico As Chart

        Friend Sub New(ByVal grafico As Chart)
            _Grafico = grafico
        End Sub

        Public Overloads Function Add(ByVal text As String) As Title
            Dim t As New Title With {.Text = text}
            Add(t)
            Return t
        End Function

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Title)
            MyBase.InsertItem(index, item)
            _Grafico.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            _Grafico.Invalidate()
        End Sub
    End Class

End Namespace
