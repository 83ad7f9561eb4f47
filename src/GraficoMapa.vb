Imports System.Windows.Forms.DataVisualization.Charting

''' <summary>
''' Borderless form that reads the rows of MapaVendas.dgv1 at click time: column 1 is the label,
''' column 2 the quantity, column 7 the stock and column 9 is multiplied by column 2 for the sales
''' value.
''' </summary>
Public Class GraficoMapa
    Private Sub btnSair_Click(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles btnSair.Click
        Chart1.Visible = False
        Me.Close()
    End Sub
    '-------------------------
    Dim wdados As Integer = 0
    ''' <summary>
    ''' Shared by all chart handlers; each handler resets them before use, so nothing carries over
    ''' between clicks.
    ''' </summary>
    Dim wInd As Integer = 0
    Dim wGrav As Integer = 0
    '-------------------------
    Private Sub btnGrafVenP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrafVenP.Click
        Chart1.Visible = True
        wdados = 0
        wInd = 0
        ' First pass totals only positive quantities, so the shares of the charted rows add up to
        ' 100. Example: quantities 30, 10 and -5 give a total of 40 and shares of 75.00 and 25.00.
        Do Until wdados > MapaVendas.dgv1.RowCount - 1
            If MapaVendas.dgv1.Rows(wdados).Cells(2).Value > 0 Then
                wInd += MapaVendas.dgv1.Rows(wdados).Cells(2).Value ' QTDE
            End If
            wdados += 1
        Loop
        wdados = 0
        ' carrega
        Dim myValores(MapaVendas.dgv1.RowCount - 1) As Double
        ' Arrays hold one slot per grid row; rows that fail the test keep a Nothing label and a 0
        ' value. If no row passes, wInd stays 0 and the division is never reached.
        Dim myLabels(MapaVendas.dgv1.RowCount - 1) As String
        Do Until wdados > MapaVendas.dgv1.RowCount - 1
            If MapaVendas.dgv1.Rows(wdados).Cells(2).Value > 0 Then
                ' The slice label carries the raw quantity, while the point value carries the
                ' percentage.
                myLabels(wdados) = CStr(MapaVendas.dgv1.Rows(wdados).Cells(1).Value) & "..." & CStr(MapaVendas.dgv1.Rows(wdados).Cells(2).Value)
                ' FormatNumber rounds to two places as text, which is converted back to Double
                ' under the current culture.
                myValores(wdados) = FormatNumber(((MapaVendas.dgv1.Rows(wdados).Cells(2).Value / wInd) * 100), 2)
            End If
            wdados += 1
        Loop
        With Me.Chart1
            'Tipo de grafico
            .Series(0).ChartType = SeriesChartType.Pie
            'Titulo do grafico
            .Titles.Clear()
            .Titles.Add("Desempenho de Vendas (Pçs) - " & MapaVendas.cmbEmpresa.Text)

            ' Use a 3D display
            .ChartAreas(0).Area3DStyle.Enable3D = True

            ' Set the amount of inclination of the chart area in degrees
            .ChartAreas(0).Area3DStyle.Inclination = 20

            ' Set the amount of rotation of the chart area in degrees
            .ChartAreas(0).Area3DStyle.Rotation = 50

            ' Set the percent of the relative perspective
            ' Valid values are 0...100, where 0 - orthogonal view
            ' (like a projection from infinity), 100 - perspective view
            .ChartAreas(0).Area3DStyle.Perspective = 10

            .ChartAreas(0).Area3DStyle.LightStyle = LightStyle.Realistic

            ' Set the palette
            .Palette = ChartColorPalette.BrightPastel
            ' Labels become the X values and the percentages the single Y set; binding replaces
            ' the points from any earlier chart.
            .Series(0).Points.DataBindXY(myLabels, New IEnumerable() {myValores})
            .Series(0).IsValueShownAsLabel = True
        End With
    End Sub
    '-------------------------
    Private Sub btnGrafVenV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrafVenV.Click
        Chart1.Visible = True
        wdados = 0
        wInd = 0
        Dim wTotal As Double = 0
        Do Until wdados > MapaVendas.dgv1.RowCount - 1
            ' The test is on the product of the two columns, not on each column alone.
            If MapaVendas.dgv1.Rows(wdados).Cells(2).Value * MapaVendas.dgv1.Rows(wdados).Cells(9).Value > 0 Then
                wTotal += MapaVendas.dgv1.Rows(wdados).Cells(2).Value * MapaVendas.dgv1.Rows(wdados).Cells(9).Value 'venda total
            End If
            wdados += 1
        Loop
        wdados = 0
        ' carrega
        Dim myValores(MapaVendas.dgv1.RowCount - 1) As Double
        Dim myLabels(MapaVendas.dgv1.RowCount - 1) As String
        Do Until wdados > MapaVendas.dgv1.RowCount - 1
            If MapaVendas.dgv1.Rows(wdados).Cells(2).Value * MapaVendas.dgv1.Rows(wdados).Cells(9).Value > 0 Then
                ' The label here is the name only, without the total.
                myLabels(wdados) = MapaVendas.dgv1.Rows(wdados).Cells(1).Value
                myValores(wdados) = FormatNumber(((MapaVendas.dgv1.Rows(wdados).Cells(2).Value * MapaVendas.dgv1.Rows(wdados).Cells(9).Value) / wTotal) * 100, 2)
            End If
            wdados += 1
        Loop

        With Me.Chart1
            .Series(0).ChartType = SeriesChartType.Pie
            .Titles.Clear()
            .Titles.Add("Desempenho de Vendas (Valor) - " & MapaVendas.cmbEmpresa.Text)

            ' Use a 3D display
            .ChartAreas(0).Area3DStyle.Enable3D = True

            ' Set the amount of inclination of the chart area in degrees
            .ChartAreas(0).Area3DStyle.Inclination = 20

            ' Set the amount of rotation of the chart area in degrees
            .ChartAreas(0).Area3DStyle.Rotation = 50

            ' Set the percent of the relative perspective
            ' Valid values are 0...100, where 0 - orthogonal view
            ' (like a projection from infinity), 100 - perspective view
            .ChartAreas(0).Area3DStyle.Perspective = 10

            .ChartAreas(0).Area3DStyle.LightStyle = LightStyle.Realistic

            ' Set the palette
            .Palette = ChartColorPalette.BrightPastel
            .Series(0).Points.DataBindXY(myLabels, New IEnumerable() {myValores})
            .Series(0).IsValueShownAsLabel = True
        End With
    End Sub
    '----------------------
    Private Sub btnGrafSaldo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrafSaldo.Click
        Chart1.Visible = True
        wdados = 0
        wInd = 0
        Do Until wdados > MapaVendas.dgv1.RowCount - 1
            ' Same two-pass scheme as the quantity chart, applied to column 7.
            If MapaVendas.dgv1.Rows(wdados).Cells(7).Value > 0 Then
                wInd += MapaVendas.dgv1.Rows(wdados).Cells(7).Value ' SALDO
            End If
            wdados += 1
        Loop
        wdados = 0
        ' carrega
        Dim myValores(MapaVendas.dgv1.RowCount - 1) As Double
        Dim myLabels(MapaVendas.dgv1.RowCount - 1) As String
        Do Until wdados > MapaVendas.dgv1.RowCount - 1
            If MapaVendas.dgv1.Rows(wdados).Cells(7).Value > 0 Then
                myLabels(wdados) = CStr(MapaVendas.dgv1.Rows(wdados).Cells(1).Value) & "..." & CStr(MapaVendas.dgv1.Rows(wdados).Cells(7).Value)
                myValores(wdados) = FormatNumber(((MapaVendas.dgv1.Rows(wdados).Cells(7).Value / wInd) * 100), 2)
            End If
            wdados += 1
        Loop

        With Me.Chart1
            'Tipo de grafico
            .Series(0).ChartType = SeriesChartType.Pie
            'Titulo do grafico
            .Titles.Clear()
            .Titles.Add("Distribuição do Estoque - " & MapaVendas.cmbEmpresa.Text)

            ' Use a 3D display
            .ChartAreas(0).Area3DStyle.Enable3D = True

            ' Set the amount of inclination of the chart area in degrees
            .ChartAreas(0).Area3DStyle.Inclination = 20

            ' Set the amount of rotation of the chart area in degrees
            .ChartAreas(0).Area3DStyle.Rotation = 50

            ' Set the percent of the relative perspective
            ' Valid values are 0...100, where 0 - orthogonal view
            ' (like a projection from infinity), 100 - perspective view
            .ChartAreas(0).Area3DStyle.Perspective = 10

            .ChartAreas(0).Area3DStyle.LightStyle = LightStyle.Realistic

            ' Set the palette
            .Palette = ChartColorPalette.BrightPastel
            .Series(0).Points.DataBindXY(myLabels, New IEnumerable() {myValores})
            .Series(0).IsValueShownAsLabel = True
        End With
    End Sub
    '-----------------------------
    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimir.Click
        Chart1.Visible = True
        ' Made visible first so the preview has the chart to draw even before any chart button was
        ' pressed.
        Chart1.Printing.PrintPreview()
    End Sub
End Class
