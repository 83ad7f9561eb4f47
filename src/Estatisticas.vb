' Partial half of a Windows Forms form that declares its tab page, grids, labels, export button
' and checkbox, plus page, counter and path fields, and disposes its component container when the
' form is disposed.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Estatisticas
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class bind to these controls' events through Handles
    ''' clauses; each field holds Nothing until assigned.
    ''' </summary>
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblMedPec As System.Windows.Forms.Label
    Friend WithEvents lblMovPcDia As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblEstPara As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents dgvGDetPreco As System.Windows.Forms.DataGridView
    Friend WithEvents dgvGPreco As System.Windows.Forms.DataGridView
    Friend WithEvents btnExportar As System.Windows.Forms.Button
    Friend WithEvents chkUnidade As System.Windows.Forms.CheckBox

    Private paginaAtual As Integer = 1
    Private wdados As Integer = 0
    Public wCaminhoFoto As String = ""
    Public wArquivo As String = ""
    Dim Total1 As Integer = 0
    Dim Total2 As Integer = 0
    Dim Total3 As Integer = 0
    Dim cGra As String

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components is disposed only on an explicit Dispose (disposing True), never during
        ' finalization, and only when the container exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs in every case, after the container, releasing the form's own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
