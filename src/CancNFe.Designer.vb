<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CancNFe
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtAno = New System.Windows.Forms.TextBox()
        Me.txtNumIni = New System.Windows.Forms.TextBox()
        Me.txtNumFin = New System.Windows.Forms.TextBox()
        Me.txtJustificativa = New System.Windows.Forms.TextBox()
        Me.btnInutilizar = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Ano..:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(12, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Numeração Inicial..:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(250, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Numeração Final..:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(12, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Justificativa..:"
        '
        'txtAno
        '
        Me.txtAno.Location = New System.Drawing.Point(130, 15)
        Me.txtAno.MaxLength = 2
        Me.txtAno.Name = "txtAno"
        Me.txtAno.Size = New System.Drawing.Size(40, 21)
        Me.txtAno.TabIndex = 0
        '
        'txtNumIni
        '
        Me.txtNumIni.Location = New System.Drawing.Point(130, 45)
        Me.txtNumIni.MaxLength = 9
        Me.txtNumIni.Name = "txtNumIni"
        Me.txtNumIni.Size = New System.Drawing.Size(100, 21)
        Me.txtNumIni.TabIndex = 1
        '
        'txtNumFin
        '
        Me.txtNumFin.Location = New System.Drawing.Point(365, 45)
        Me.txtNumFin.MaxLength = 9
        Me.txtNumFin.Name = "txtNumFin"
        Me.txtNumFin.Size = New System.Drawing.Size(100, 21)
        Me.txtNumFin.TabIndex = 2
        '
        'txtJustificativa
        '
        Me.txtJustificativa.Location = New System.Drawing.Point(130, 75)
        Me.txtJustificativa.MaxLength = 255
        Me.txtJustificativa.Multiline = True
        Me.txtJustificativa.Name = "txtJustificativa"
        Me.txtJustificativa.Size = New System.Drawing.Size(355, 80)
        Me.txtJustificativa.TabIndex = 3
        '
        'btnInutilizar
        '
        Me.btnInutilizar.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInutilizar.Location = New System.Drawing.Point(60, 180)
        Me.btnInutilizar.Name = "btnInutilizar"
        Me.btnInutilizar.Size = New System.Drawing.Size(200, 45)
        Me.btnInutilizar.TabIndex = 4
        Me.btnInutilizar.Text = "&Inutilizar"
        Me.btnInutilizar.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.Location = New System.Drawing.Point(260, 180)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(200, 45)
        Me.btnSair.TabIndex = 5
        Me.btnSair.Text = "&Sair"
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'CancNFe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(497, 250)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.btnInutilizar)
        Me.Controls.Add(Me.txtJustificativa)
        Me.Controls.Add(Me.txtNumFin)
        Me.Controls.Add(Me.txtNumIni)
        Me.Controls.Add(Me.txtAno)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CancNFe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Inutilizar Numeração de NF-e"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAno As System.Windows.Forms.TextBox
    Friend WithEvents txtNumIni As System.Windows.Forms.TextBox
    Friend WithEvents txtNumFin As System.Windows.Forms.TextBox
    Friend WithEvents txtJustificativa As System.Windows.Forms.TextBox
    Friend WithEvents btnInutilizar As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
End Class
