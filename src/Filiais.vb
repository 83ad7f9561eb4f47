' Designer part of the Filiais form: the constructor calls InitializeComponent, Dispose frees the
' components container before the base form cleanup, and fields hold the form's controls, four
' print documents and shared counters.
Imports System.Data.DataRow
Imports System.Data.DataTable
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Drawing.Printing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Filiais
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is Nothing when no container-owned components were added, and it is freed
        ' only when disposing is True.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case.
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents cmbProFra As System.Windows.Forms.ComboBox
    Friend WithEvents txtCOFINS As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtPIS As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtICMS As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label

    Private V_TipoGravacao As Integer
    ''' <summary>
    ''' WithEvents lets methods handle these documents' events through Handles clauses.
    ''' </summary>
    Private WithEvents m_PrintDocument As PrintDocument
    Private WithEvents m_PrintDocument2 As PrintDocument
    Private WithEvents m_PrintDocument3 As PrintDocument
    Private WithEvents m_PrintDocument4 As PrintDocument
    ''' <summary>
    ''' As fields, these counters keep their values between calls, so each new print run must reset
    ''' them.
    ''' </summary>
    Dim paginaAtual As Integer = 1
    Dim wdados As Integer = 0
    Dim wLinhas As Integer = 0
    Dim wqtd As Integer = 0
    Dim totalRegistrados As Integer = 0
    Dim totalExtras As Integer = 0
    Dim wwdesc As String

End Class
