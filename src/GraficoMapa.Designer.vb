<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GraficoMapa
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.btnGrafVenP = New System.Windows.Forms.Button()
        Me.btnGrafVenV = New System.Windows.Forms.Button()
        Me.btnGrafSaldo = New System.Windows.Forms.Button()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Chart1
        '
        ChartArea2.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea2)
        Legend2.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend2)
        Me.Chart1.Location = New System.Drawing.Point(12, 12)
        Me.Chart1.Name = "Chart1"
        Series2.ChartArea = "ChartArea1"
        Series2.Legend = "Legend1"
        Series2.Name = "Series1"
        Me.Chart1.Series.Add(Series2)
        Me.Chart1.Size = New System.Drawing.Size(741, 543)
        Me.Chart1.TabIndex = 0
        Me.Chart1.Text = "Chart1"
        Me.Chart1.Visible = False
        '
        'btnGrafVenP
        '
        Me.btnGrafVenP.Location = New System.Drawing.Point(759, 29)
        Me.btnGrafVenP.Name = "btnGrafVenP"
        Me.btnGrafVenP.Size = New System.Drawing.Size(135, 47)
        Me.btnGrafVenP.TabIndex = 1
        Me.btnGrafVenP.Text = "&Vendas Peças"
        Me.btnGrafVenP.UseVisualStyleBackColor = True
        '
        'btnGrafVenV
        '
        Me.btnGrafVenV.Location = New System.Drawing.Point(759, 99)
        Me.btnGrafVenV.Name = "btnGrafVenV"
        Me.btnGrafVenV.Size = New System.Drawing.Size(135, 47)
        Me.btnGrafVenV.TabIndex = 2
        Me.btnGrafVenV.Text = "&Vendas Valor"
        Me.btnGrafVenV.UseVisualStyleBackColor = True
        '
        'btnGrafSaldo
        '
        Me.btnGrafSaldo.Location = New System.Drawing.Point(759, 167)
        Me.btnGrafSaldo.Name = "btnGrafSaldo"
        Me.btnGrafSaldo.Size = New System.Drawing.Size(135, 47)
        Me.btnGrafSaldo.TabIndex = 3
        Me.btnGrafSaldo.Text = "&Saldo Estoque"
        Me.btnGrafSaldo.UseVisualStyleBackColor = True
        '
        'btnImprimir
        '
        Me.btnImprimir.Location = New System.Drawing.Point(759, 236)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(135, 47)
        Me.btnImprimir.TabIndex = 4
        Me.btnImprimir.Text = "&Imprimir"
        Me.btnImprimir.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.Location = New System.Drawing.Point(759, 508)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(135, 47)
        Me.btnSair.TabIndex = 5
        Me.btnSair.Text = "&Sair"
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'GraficoMapa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(902, 567)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.btnGrafSaldo)
        Me.Controls.Add(Me.btnGrafVenV)
        Me.Controls.Add(Me.btnGrafVenP)
        Me.Controls.Add(Me.Chart1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "GraficoMapa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GraficoMapa"
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents btnGrafVenP As System.Windows.Forms.Button
    Friend WithEvents btnGrafVenV As System.Windows.Forms.Button
    Friend WithEvents btnGrafSaldo As System.Windows.Forms.Button
    Friend WithEvents btnImprimir As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
End Class
