<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AltProd
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.btnConfirmar = New System.Windows.Forms.Button()
        Me.txtCorRefe = New System.Windows.Forms.TextBox()
        Me.txtCorDesc = New System.Windows.Forms.TextBox()
        Me.txtCorQtd = New System.Windows.Forms.TextBox()
        Me.txtCorValor = New System.Windows.Forms.TextBox()
        Me.lblCorSeq = New System.Windows.Forms.Label()
        Me.lblCorPedido = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Sequencia:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(366, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Pedido:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(12, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Referencia:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(12, 92)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Descrição:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(13, 135)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Qtd.:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(153, 135)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Valor:"
        '
        'btnSair
        '
        Me.btnSair.BackColor = System.Drawing.Color.Transparent
        Me.btnSair.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.ForeColor = System.Drawing.Color.Black
        Me.btnSair.Image = My.Resources.Resources.door_in
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.Location = New System.Drawing.Point(451, 123)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(75, 35)
        Me.btnSair.TabIndex = 121
        Me.btnSair.Text = "&Sair"
        Me.btnSair.UseVisualStyleBackColor = False
        '
        'btnConfirmar
        '
        Me.btnConfirmar.BackColor = System.Drawing.Color.Transparent
        Me.btnConfirmar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnConfirmar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfirmar.ForeColor = System.Drawing.Color.Black
        Me.btnConfirmar.Image = My.Resources.Resources.tick
        Me.btnConfirmar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConfirmar.Location = New System.Drawing.Point(369, 123)
        Me.btnConfirmar.Name = "btnConfirmar"
        Me.btnConfirmar.Size = New System.Drawing.Size(75, 35)
        Me.btnConfirmar.TabIndex = 122
        Me.btnConfirmar.Text = "&Confirmar"
        Me.btnConfirmar.UseVisualStyleBackColor = False
        '
        'txtCorRefe
        '
        Me.txtCorRefe.Location = New System.Drawing.Point(81, 46)
        Me.txtCorRefe.MaxLength = 10
        Me.txtCorRefe.Name = "txtCorRefe"
        Me.txtCorRefe.Size = New System.Drawing.Size(100, 21)
        Me.txtCorRefe.TabIndex = 123
        '
        'txtCorDesc
        '
        Me.txtCorDesc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCorDesc.Location = New System.Drawing.Point(81, 89)
        Me.txtCorDesc.MaxLength = 60
        Me.txtCorDesc.Name = "txtCorDesc"
        Me.txtCorDesc.Size = New System.Drawing.Size(445, 21)
        Me.txtCorDesc.TabIndex = 124
        '
        'txtCorQtd
        '
        Me.txtCorQtd.Location = New System.Drawing.Point(52, 132)
        Me.txtCorQtd.MaxLength = 10
        Me.txtCorQtd.Name = "txtCorQtd"
        Me.txtCorQtd.Size = New System.Drawing.Size(75, 21)
        Me.txtCorQtd.TabIndex = 125
        Me.txtCorQtd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCorValor
        '
        Me.txtCorValor.Location = New System.Drawing.Point(194, 132)
        Me.txtCorValor.MaxLength = 10
        Me.txtCorValor.Name = "txtCorValor"
        Me.txtCorValor.Size = New System.Drawing.Size(100, 21)
        Me.txtCorValor.TabIndex = 126
        Me.txtCorValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCorSeq
        '
        Me.lblCorSeq.AutoSize = True
        Me.lblCorSeq.BackColor = System.Drawing.Color.Transparent
        Me.lblCorSeq.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCorSeq.Location = New System.Drawing.Point(78, 9)
        Me.lblCorSeq.Name = "lblCorSeq"
        Me.lblCorSeq.Size = New System.Drawing.Size(15, 14)
        Me.lblCorSeq.TabIndex = 127
        Me.lblCorSeq.Text = ".."
        '
        'lblCorPedido
        '
        Me.lblCorPedido.AutoSize = True
        Me.lblCorPedido.BackColor = System.Drawing.Color.Transparent
        Me.lblCorPedido.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCorPedido.Location = New System.Drawing.Point(415, 8)
        Me.lblCorPedido.Name = "lblCorPedido"
        Me.lblCorPedido.Size = New System.Drawing.Size(15, 14)
        Me.lblCorPedido.TabIndex = 128
        Me.lblCorPedido.Text = ".."
        '
        'AltProd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.ClientSize = New System.Drawing.Size(538, 170)
        Me.Controls.Add(Me.lblCorPedido)
        Me.Controls.Add(Me.lblCorSeq)
        Me.Controls.Add(Me.txtCorValor)
        Me.Controls.Add(Me.txtCorQtd)
        Me.Controls.Add(Me.txtCorDesc)
        Me.Controls.Add(Me.txtCorRefe)
        Me.Controls.Add(Me.btnConfirmar)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "AltProd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AltProd"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents btnConfirmar As System.Windows.Forms.Button
    Friend WithEvents txtCorRefe As System.Windows.Forms.TextBox
    Friend WithEvents txtCorDesc As System.Windows.Forms.TextBox
    Friend WithEvents txtCorQtd As System.Windows.Forms.TextBox
    Friend WithEvents txtCorValor As System.Windows.Forms.TextBox
    Friend WithEvents lblCorSeq As System.Windows.Forms.Label
    Friend WithEvents lblCorPedido As System.Windows.Forms.Label
End Class
