' Holds the main window's menu items and picture box, some public and private counters and text
' fields, and the executable's last-write time, which is read when the form is created; the
' constructor then builds the controls and Dispose releases them.
Imports System.IO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Principal
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is still disposed if a component's Dispose
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer

    Friend WithEvents PicSydazo As System.Windows.Forms.PictureBox
    Friend WithEvents CodigoDeBarrasAuxiliaresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FechamentoFranquiasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelatorioDePedidosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FranquiasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Field initializers run before the constructor body, so this timestamp is captured once per
    ''' form instance.
    ''' </summary>
    Dim DataAtualizacaoPrograma As Date = File.GetLastWriteTime(Application.StartupPath & "\WeldaVex.exe")
    Public wApre As Integer = 0

    Dim wTtotEtiq As Integer = 0
    Public wTtotMensa As Integer = 0
    Public wApre2 As Integer = 0
    Public wLocalImp As String

    Public wAtiv As String = ""
    Dim wTempo As Integer = 0

    Dim wSydazo As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
