<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Posicao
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
        Me.components = New System.ComponentModel.Container()
        Me.dgvPosicao = New System.Windows.Forms.DataGridView()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.dgvPosicao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvPosicao
        '
        Me.dgvPosicao.AllowUserToAddRows = False
        Me.dgvPosicao.AllowUserToDeleteRows = False
        Me.dgvPosicao.BackgroundColor = System.Drawing.Color.Gray
        Me.dgvPosicao.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvPosicao.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPosicao.ColumnHeadersVisible = False
        Me.dgvPosicao.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvPosicao.Location = New System.Drawing.Point(0, 0)
        Me.dgvPosicao.Name = "dgvPosicao"
        Me.dgvPosicao.ReadOnly = True
        Me.dgvPosicao.RowHeadersVisible = False
        Me.dgvPosicao.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPosicao.Size = New System.Drawing.Size(351, 450)
        Me.dgvPosicao.TabIndex = 31
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'Posicao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gray
        Me.ClientSize = New System.Drawing.Size(351, 450)
        Me.Controls.Add(Me.dgvPosicao)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Posicao"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Posição das Unidades (Global)"
        CType(Me.dgvPosicao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvPosicao As System.Windows.Forms.DataGridView
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
