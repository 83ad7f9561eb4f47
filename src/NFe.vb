' As one part of the NFe form, declares its controls and form-level working fields, builds the
' controls in the constructor and releases the components container on disposal.
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class NFe
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the class bind to these controls' events, and Friend
    ''' exposes them to the rest of the assembly.
    ''' </summary>
    Friend WithEvents btnGerarBoleto As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvPagamentos As System.Windows.Forms.DataGridView
    Friend WithEvents btnGerarParc As System.Windows.Forms.Button
    Friend WithEvents txtVPgto As System.Windows.Forms.TextBox
    Friend WithEvents txtNumVPgto As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents btnCancPgto As System.Windows.Forms.Button
    Friend WithEvents cmbFormaPgto As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSeqCCe As System.Windows.Forms.ComboBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents txtUltEvento As System.Windows.Forms.TextBox
    Friend WithEvents btnUltEvent As System.Windows.Forms.Button
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents btnInfNNfe As System.Windows.Forms.Button
    Friend WithEvents btnConSefaz As System.Windows.Forms.Button

    'Declarações
    Dim wdados As Integer = 0
    ''' <summary>
    ''' The numeric literal is implicitly converted, so this String starts as "0".
    ''' </summary>
    Dim wTotTrib As String = 0
    Dim wCodProduto As String = ""
    Dim wvisualizaPDF As Integer = 0

    ''' <summary>
    ''' 0.0 converts to the string "0", the same as wTotTrib.
    ''' </summary>
    Dim wTotPis As String = 0.0
    Dim wTotCofins As String = 0.0

    ''' <summary>
    ''' InitializeComponent must run first; until it does, every WithEvents control field is
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees the base form is disposed even if disposing components throws.
        Try
            ' Managed components are released only on explicit disposal, never from the finalizer
            ' path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
