<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CorreTabela
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnProcessar = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.lblLinha = New System.Windows.Forms.Label()
        Me.lblDup = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.btnAcerta = New System.Windows.Forms.Button()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.BackgroundColor = System.Drawing.Color.Silver
        Me.dgv.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Location = New System.Drawing.Point(12, 12)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv.Size = New System.Drawing.Size(631, 306)
        Me.dgv.TabIndex = 28
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 337)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 16)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Qtd de Linhas:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 378)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(114, 16)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Linhas Duplicadas:"
        '
        'btnProcessar
        '
        Me.btnProcessar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnProcessar.Image = My.Resources.Resources.tick
        Me.btnProcessar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProcessar.Location = New System.Drawing.Point(440, 337)
        Me.btnProcessar.Name = "btnProcessar"
        Me.btnProcessar.Size = New System.Drawing.Size(88, 48)
        Me.btnProcessar.TabIndex = 31
        Me.btnProcessar.Text = "Processar"
        Me.btnProcessar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnProcessar.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnSair.Image = My.Resources.Resources.door_in
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.Location = New System.Drawing.Point(555, 337)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(88, 48)
        Me.btnSair.TabIndex = 32
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'lblLinha
        '
        Me.lblLinha.AutoSize = True
        Me.lblLinha.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLinha.ForeColor = System.Drawing.Color.Maroon
        Me.lblLinha.Location = New System.Drawing.Point(147, 331)
        Me.lblLinha.Name = "lblLinha"
        Me.lblLinha.Size = New System.Drawing.Size(22, 23)
        Me.lblLinha.TabIndex = 33
        Me.lblLinha.Text = "0"
        '
        'lblDup
        '
        Me.lblDup.AutoSize = True
        Me.lblDup.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDup.ForeColor = System.Drawing.Color.ForestGreen
        Me.lblDup.Location = New System.Drawing.Point(147, 372)
        Me.lblDup.Name = "lblDup"
        Me.lblDup.Size = New System.Drawing.Size(22, 23)
        Me.lblDup.TabIndex = 34
        Me.lblDup.Text = "0"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBar1.Location = New System.Drawing.Point(0, 412)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(655, 23)
        Me.ProgressBar1.TabIndex = 35
        '
        'btnAcerta
        '
        Me.btnAcerta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnAcerta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAcerta.Location = New System.Drawing.Point(258, 337)
        Me.btnAcerta.Name = "btnAcerta"
        Me.btnAcerta.Size = New System.Drawing.Size(88, 48)
        Me.btnAcerta.TabIndex = 36
        Me.btnAcerta.Text = "&Acerta Cadastro"
        Me.btnAcerta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAcerta.UseVisualStyleBackColor = True
        '
        'CorreTabela
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(655, 435)
        Me.Controls.Add(Me.btnAcerta)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.lblDup)
        Me.Controls.Add(Me.lblLinha)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.btnProcessar)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgv)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "CorreTabela"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Correção de Tabela de Produtos"
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnProcessar As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents lblLinha As System.Windows.Forms.Label
    Friend WithEvents lblDup As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnAcerta As System.Windows.Forms.Button
End Class
