<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ContraLojas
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dgvContratos = New System.Windows.Forms.DataGridView
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.dgvSeguro = New System.Windows.Forms.DataGridView
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvContratos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvSeguro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dgvContratos)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(511, 238)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Vencimento dos Contratos das Lojas"
        '
        'dgvContratos
        '
        Me.dgvContratos.AllowUserToAddRows = False
        Me.dgvContratos.AllowUserToDeleteRows = False
        Me.dgvContratos.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.dgvContratos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvContratos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvContratos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvContratos.GridColor = System.Drawing.Color.Silver
        Me.dgvContratos.Location = New System.Drawing.Point(3, 16)
        Me.dgvContratos.Name = "dgvContratos"
        Me.dgvContratos.ReadOnly = True
        Me.dgvContratos.RowHeadersVisible = False
        Me.dgvContratos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvContratos.Size = New System.Drawing.Size(505, 219)
        Me.dgvContratos.TabIndex = 77
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dgvSeguro)
        Me.GroupBox2.Location = New System.Drawing.Point(526, 92)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(291, 98)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Vencimento dosSeguro"
        '
        'dgvSeguro
        '
        Me.dgvSeguro.AllowUserToAddRows = False
        Me.dgvSeguro.AllowUserToDeleteRows = False
        Me.dgvSeguro.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.dgvSeguro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvSeguro.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSeguro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSeguro.GridColor = System.Drawing.Color.Silver
        Me.dgvSeguro.Location = New System.Drawing.Point(3, 16)
        Me.dgvSeguro.Name = "dgvSeguro"
        Me.dgvSeguro.ReadOnly = True
        Me.dgvSeguro.RowHeadersVisible = False
        Me.dgvSeguro.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSeguro.Size = New System.Drawing.Size(285, 79)
        Me.dgvSeguro.TabIndex = 77
        '
        'ContraLojas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(829, 271)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "ContraLojas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Contrato das Lojas"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgvContratos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgvSeguro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvContratos As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvSeguro As System.Windows.Forms.DataGridView
End Class
