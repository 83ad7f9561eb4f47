' Declares the fields of a Windows form whose controls capture NF-e data: recipient address and
' registration, referenced notes, ICMS value and flag, note number and observations, cancellation
' protocol and reason, and a grid and text box for returned results, plus labels for PIS, COFINS
' and ICMS rates and amounts. Alongside the controls, the class holds printing state (a page
' counter, two integer counters, a PrintDocument and a flag) and running tax totals. The
' constructor builds the controls through InitializeComponent. Dispose releases the component
' container before handing off to the base form.
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Cupom
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared Friend WithEvents, so other code in the same assembly can reach it
    ''' and event handlers can attach to it through Handles clauses.
    ''' </summary>
    Friend WithEvents txtNFeIE As System.Windows.Forms.TextBox
    Friend WithEvents txtNFeEnd As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtNFeCEP As System.Windows.Forms.TextBox
    Friend WithEvents txtNFeMun As System.Windows.Forms.TextBox
    Friend WithEvents txtNFeCMu As System.Windows.Forms.TextBox
    Friend WithEvents txtNFeBai As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents txtNFRef3 As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtNFRef2 As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtNFRef1 As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents chkICM As System.Windows.Forms.CheckBox
    Friend WithEvents txtVlICMS As System.Windows.Forms.TextBox
    Friend WithEvents txtComplemento As System.Windows.Forms.TextBox
    Friend WithEvents btnValidar As System.Windows.Forms.Button
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents lblNFe As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtNFeObs As System.Windows.Forms.TextBox
    Friend WithEvents btnGerNFe As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtNumNota As System.Windows.Forms.TextBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents btnCancNFe As System.Windows.Forms.Button
    Friend WithEvents txtMotCancelamento As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtProtAutorizacao As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtNumNfe As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents txtRetornoNFe As System.Windows.Forms.TextBox
    Friend WithEvents dgvRetorno As System.Windows.Forms.DataGridView
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents mskCliCNPJ As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cmbTipDoc As System.Windows.Forms.ComboBox
    Friend WithEvents lblAliqCOFINS As System.Windows.Forms.Label
    Friend WithEvents lblAliqPIS As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblCOFINS As System.Windows.Forms.Label
    Friend WithEvents lblPIS As System.Windows.Forms.Label
    Friend WithEvents lblICMS As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents lblCalcCOFINS As System.Windows.Forms.Label
    Friend WithEvents lblCalcPIS As System.Windows.Forms.Label
    Friend WithEvents lblCalcICM As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents lblNumNF As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents lblUF As System.Windows.Forms.Label
    Friend WithEvents lblCodCidade As System.Windows.Forms.Label

    ''' <summary>
    ''' The page counter starts at 1 for the first page, while the two counters below it start at
    ''' zero.
    ''' </summary>
    Dim paginaAtual As Integer = 1
    Dim wdados As Integer = 0
    Dim wLinhas As Integer = 0

    ''' <summary>
    ''' Because it is declared WithEvents, Handles clauses can attach to this document's printing
    ''' events. Assigning a new PrintDocument to the field moves those handlers to the new instance.
    ''' </summary>
    Dim WithEvents m_PrintDocument As PrintDocument
    Dim wvisualizaPDF As Integer = 0

    ''' <summary>
    ''' These totals are Strings but are given numeric literals. Under implicit conversion, 0.00
    ''' becomes the text "0", so both totals start as "0" and not "0.00".
    ''' </summary>
    Dim wTotPis As String = 0.00
    Dim wTotCofins As String = 0.00
    Dim wTotTrib As String = 0

    ''' <summary>
    ''' The controls exist only after InitializeComponent runs, so any setup that touches them must
    ''' come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Nothing check stops Dispose from failing when no container was ever assigned. When
        ' disposing is False, the call comes from a finalizer, where other managed objects must
        ' not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Dispose runs in both cases, so the form's window handle and child controls are
        ' released whether or not the container existed.
        MyBase.Dispose(disposing)
    End Sub

End Class
