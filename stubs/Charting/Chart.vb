' Stand-in for System.Windows.Forms.DataVisualization.Charting.Chart (.NET Framework 4.x), whose
' Mono build throws NotImplementedException. Only the members WeldaVex calls (GraficoMapa): the
' collections of chart areas, legends, series and titles, the palette and Printing.PrintPreview.
' It draws its series plainly: the first title on top, the first series as a flat pie (3-D settings
' are kept, not drawn), the values as labels when asked, and a legend with the X values.
Imports System.ComponentModel
Imports System.Drawing.Printing

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly _ChartAreas As New ChartAreaCollection
        Private ReadOnly _Legends As New LegendCollection
        Private ReadOnly _Series As SeriesCollection
        Private ReadOnly _Titles As TitleCollection
        Private ReadOnly _Printing As PrintingManager
        Private _Palette As ChartColorPalette = ChartColorPalette.BrightPastel

        ' The BrightPastel colours, in order; the stand-in draws every palette with them.
        Private Shared ReadOnly Cores() As Color = {
            Color.FromArgb(65, 140, 240), Color.FromArgb(252, 180, 65), Color.FromArgb(224, 64, 10),
            Color.FromArgb(5, 100, 146), Color.FromArgb(191, 191, 191), Color.FromArgb(26, 59, 105),
            Color.FromArgb(255, 227, 130), Color.FromArgb(18, 156, 221), Color.FromArgb(202, 107, 75),
            Color.FromArgb(0, 92, 219), Color.FromArgb(243, 210, 136), Color.FromArgb(80, 99, 129),
            Color.FromArgb(241, 185, 168), Color.FromArgb(224, 131, 10), Color.FromArgb(120, 147, 190)}

        Public Sub New()
            _Series = New SeriesCollection(Me)
            _Titles = New TitleCollection(Me)
            _Printing = New PrintingManager(Me)
            BackColor = Color.White
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public ReadOnly Property ChartAreas As ChartAreaCollection
            Get
                Return _ChartAreas
            End Get
        End Property

        Public ReadOnly Property Legends As LegendCollection
            Get
                Return _Legends
            End Get
        End Property

        Public ReadOnly Property Series As SeriesCollection
            Get
                Return _Series
            End Get
        End Property

        Public ReadOnly Property Titles As TitleCollection
            Get
                Return _Titles
            End Get
        End Property

        Public ReadOnly Property Printing As PrintingManager
            Get
                Return _Printing
            End Get
        End Property

        Public Property Palette As ChartColorPalette
            Get
                Return _Palette
            End Get
            Set(ByVal value As ChartColorPalette)
                _Palette = value
                Invalidate()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Desenhar(e.Graphics, ClientRectangle)
        End Sub

        ''' <summary>Draws the chart into area (the control, or a printed page).</summary>
        Friend Sub Desenhar(ByVal g As Graphics, ByVal area As Rectangle)
            g.FillRectangle(Brushes.White, area)
            Dim topo = area.Top + 10
            If _Titles.Count > 0 Then
                Using fonte As New Font("Arial", 12, FontStyle.Bold)
                    Dim tam = g.MeasureString(_Titles(0).Text, fonte, area.Width)
                    g.DrawString(_Titles(0).Text, fonte, Brushes.Black, New RectangleF(area.Left, topo, area.Width, tam.Height),
                                 New StringFormat With {.Alignment = StringAlignment.Center})
                    topo += CInt(tam.Height) + 10
                End Using
            End If
            If _Series.Count = 0 Then Return

            ' Only positive values are slices, as in a pie of .NET's chart.
            Dim pontos As New List(Of DataPoint)
            Dim total As Double = 0
            For Each p As DataPoint In _Series(0).Points
                If p.YValues.Length > 0 AndAlso p.YValues(0) > 0 Then
                    pontos.Add(p)
                    total += p.YValues(0)
                End If
            Next
            If total <= 0 Then Return

            Dim largLegenda = area.Width \ 3
            Dim lado = Math.Max(10, Math.Min(area.Width - largLegenda - 30, area.Bottom - topo - 10))
            Dim pizza As New Rectangle(area.Left + 10, topo, lado, lado)
            Dim inicio As Single = -90
            Using fonte As New Font("Arial", 8)
                For i = 0 To pontos.Count - 1
                    Dim angulo = CSng(pontos(i).YValues(0) / total * 360)
                    Using pincel As New SolidBrush(Cores(i Mod Cores.Length))
                        g.FillPie(pincel, pizza, inicio, angulo)
                    End Using
                    g.DrawPie(Pens.White, pizza, inicio, angulo)
                    If _Series(0).IsValueShownAsLabel Then
                        Dim meio = (inicio + angulo / 2) * Math.PI / 180
                        Dim x = pizza.Left + lado / 2 + Math.Cos(meio) * lado * 0.33
                        Dim y = pizza.Top + lado / 2 + Math.Sin(meio) * lado * 0.33
                        Dim texto = pontos(i).YValues(0).ToString
                        Dim tam = g.MeasureString(texto, fonte)
                        g.DrawString(texto, fonte, Brushes.Black, CSng(x - tam.Width / 2), CSng(y - tam.Height / 2))
                    End If
                    inicio += angulo
                Next

                ' Legend: one line per slice with its colour and its X value.
                Dim yLeg = topo
                ' The legend is drawn whether or not Legends holds an entry; the .NET chart shows
                ' a legend only for a Legend added to that collection.
                For i = 0 To pontos.Count - 1
                    Using pincel As New SolidBrush(Cores(i Mod Cores.Length))
                        g.FillRectangle(pincel, pizza.Right + 20, yLeg, 12, 12)
                    End Using
                    g.DrawString(pontos(i).AxisLabel, fonte, Brushes.Black, pizza.Right + 36, yLeg)
                    yLeg += 16
                Next
            End Using
        End Sub

    End Class

    ''' <summary>Chart.Printing: prints or previews the chart on one page.</summary>
    Public Class PrintingManager
        Implements IDisposable

        Private ReadOnly _Grafico As Chart

        Friend Sub New(ByVal grafico As Chart)
            _Grafico = grafico
        End Sub

        Public Sub PrintPreview()
            Using doc As New PrintDocument, dlg As New PrintPreviewDialog
                AddHandler doc.PrintPage, Sub(s, e) _Grafico.Desenhar(e.Graphics, e.MarginBounds)
                dlg.Document = doc
                dlg.ShowDialog()
            End Using
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

End Namespace
