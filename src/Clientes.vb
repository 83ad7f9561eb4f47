' Partial Windows Forms form that declares labels, combo boxes, text boxes, a masked text box, a
' data grid, a tab page, a group box, buttons and private state fields. The constructor calls
' InitializeComponent, and Dispose releases the components container before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Clientes
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' AndAlso skips the container when disposing is False or when no container was created, so
        ' Dispose is never called on Nothing.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in every case, so the base form always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls, and Friend exposes them to the
    ''' rest of the assembly.
    ''' </summary>
    Friend WithEvents lblNumLoja As System.Windows.Forms.Label
    Friend WithEvents cmbPlanCta As System.Windows.Forms.ComboBox
    Friend WithEvents BtnCanc As System.Windows.Forms.Button
    Friend WithEvents txtRG As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents dgvCtaPagas As System.Windows.Forms.DataGridView
    Friend WithEvents cmbTDoc As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFilial As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbFilTrans As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnConTransf As System.Windows.Forms.Button
    Friend WithEvents cmbTipoCadastro As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents mskCPF As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtCodCid As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label

    ''' <summary>
    ''' Typed as Object, so calls on it are late-bound and resolved at run time.
    ''' </summary>
    Dim objWord As Object
    Dim paginaAtual As Integer = 1
    Dim wdados As Integer = 0
    Dim wdados2 As Integer = 0
    Private WLinGrid As String = ""
    Dim V_TipoGravacao As Integer
    Private w_formulario As String
    Dim wwvaal As String

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
