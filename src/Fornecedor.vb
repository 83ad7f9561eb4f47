' Declares a Windows Forms window holding buttons, two tab controls, several data grids, masked
' inputs, a date picker and a picture box, plus two private fields that the form's event code can
' share. The constructor runs InitializeComponent, which in the designer pattern creates each
' control and stores it in these fields, so no field may be used before that call returns. Dispose
' first releases the components container and then lets the base form tear down its window and
' child controls. Every control field is Friend WithEvents, so Handles clauses anywhere in the
' partial class can bind to its events.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Fornecedor
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, not on finalization, where other
        ' managed objects may already be finalized, so the container is touched only in that case;
        ' the Nothing check covers a form with no container-tracked components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whichever branch was taken, so the window handle and child controls are always
        ' released; it comes after the container so that teardown happens last.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these controls reachable from any code in the same assembly. WithEvents means
    ''' that assigning a new object to a field moves its Handles-bound handlers to that object.
    ''' </summary>
    Friend WithEvents btnGravar As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents btnExcluir As System.Windows.Forms.Button
    Friend WithEvents btnAlterar As System.Windows.Forms.Button
    Friend WithEvents btnNovo As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each DataGridView shows rows only once code fills it or sets its DataSource.
    ''' </summary>
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNomes As System.Windows.Forms.TextBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents txtNomeFant As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtSite As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    ''' <summary>
    ''' A MaskedTextBox accepts only keystrokes that fit its Mask. Its Text may carry literal and
    ''' prompt characters depending on TextMaskFormat, so code that parses the value should account
    ''' for them.
    ''' </summary>
    Friend WithEvents mskFax As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    ''' <summary>
    ''' A DateTimePicker always holds a valid date in Value, so reading it needs no empty check,
    ''' unlike the text boxes.
    ''' </summary>
    Friend WithEvents dtpData As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbEstado As System.Windows.Forms.ComboBox
    Friend WithEvents mskCEP As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskTelefone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskCPF_CNPJ As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtCidade As System.Windows.Forms.TextBox
    Friend WithEvents txtBairro As System.Windows.Forms.TextBox
    Friend WithEvents txtEndereco As System.Windows.Forms.TextBox
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dgvCompras As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtcontato As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents dgvContasP As System.Windows.Forms.DataGridView
    Friend WithEvents btnPgtoCta As System.Windows.Forms.Button
    Friend WithEvents btnRelCta As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblVenc As System.Windows.Forms.Label
    Friend WithEvents lblNum As System.Windows.Forms.Label
    Friend WithEvents lblValor As System.Windows.Forms.Label
    Friend WithEvents lblDesc As System.Windows.Forms.Label
    Friend WithEvents txtValPgto As System.Windows.Forms.TextBox
    Friend WithEvents lblSeq As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cmbBanco As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents txtReferencia As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cmbEstatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cmbDisponivel As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtCompra As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    ''' <summary>
    ''' This second TabControl is independent of TabControl1. Switching its pages does not change
    ''' the selected page of the other.
    ''' </summary>
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbProdutos As System.Windows.Forms.ComboBox
    Friend WithEvents dgvProdutos As System.Windows.Forms.DataGridView
    Friend WithEvents btnIncPro As System.Windows.Forms.Button
    Friend WithEvents txtValorPro As System.Windows.Forms.TextBox
    Friend WithEvents txtProduto As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents btnExcluirItem As System.Windows.Forms.Button
    Friend WithEvents txtFatorPro As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents btnAltPro As System.Windows.Forms.Button
    Friend WithEvents btnAltValor As System.Windows.Forms.Button
    Friend WithEvents txtCusto As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents btnAltCusto As System.Windows.Forms.Button
    Friend WithEvents btnAltDesc As System.Windows.Forms.Button
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents dgvProIna As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' The PictureBox shows whatever Image is assigned to its Image property. ImageAUsar below is a
    ''' separate field, so it appears here only after code assigns it to PicFoto.Image.
    ''' </summary>
    Friend WithEvents PicFoto As System.Windows.Forms.PictureBox
    Friend WithEvents btnFoto As System.Windows.Forms.Button
    Friend WithEvents txtCondPgto As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label

    ''' <summary>
    ''' Private integer shared by the form's handlers. It starts at 0 for each new instance and
    ''' keeps its value until code sets it.
    ''' </summary>
    Private V_TipoGravacao As Integer
    ''' <summary>
    ''' Starts as Nothing for each instance, so code that reads it must check for Nothing first.
    ''' </summary>
    Private ImageAUsar As Image

End Class
