' Designer-generated half of a Windows Forms form. The constructor calls InitializeComponent,
' which creates and lays out the labels, text boxes, combo boxes, grids, tab pages and group boxes
' declared below. Dispose tears down the component container when the form is closed or disposed.
' The Friend WithEvents fields let other code in the same assembly reach these controls and let
' methods with Handles clauses receive their events. Three private fields hold extra form state.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Produto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field stays Nothing
    ''' until it assigns them, and touching one earlier would throw a NullReferenceException.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only for an explicit Dispose call and False on the finalizer path,
        ' where managed objects must not be touched. The Nothing check covers a form whose
        ' designer code never created the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's window handle and child controls are
        ' released whether or not the container existed.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Under WithEvents, assigning a new control to the field moves any Handles subscriptions from
    ''' the old control to the new one. Being Friend, these fields can be read and replaced by any
    ''' code in the assembly, not only by this form.
    ''' </summary>
    Friend WithEvents lblT06 As System.Windows.Forms.Label
    Friend WithEvents lblT05 As System.Windows.Forms.Label
    Friend WithEvents lblT04 As System.Windows.Forms.Label
    Friend WithEvents lblT03 As System.Windows.Forms.Label
    Friend WithEvents lblT02 As System.Windows.Forms.Label
    Friend WithEvents lblT01 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents lblT20 As System.Windows.Forms.Label
    Friend WithEvents lblT19 As System.Windows.Forms.Label
    Friend WithEvents lblT18 As System.Windows.Forms.Label
    Friend WithEvents lblT17 As System.Windows.Forms.Label
    Friend WithEvents lblT16 As System.Windows.Forms.Label
    Friend WithEvents lblT15 As System.Windows.Forms.Label
    Friend WithEvents lblT14 As System.Windows.Forms.Label
    Friend WithEvents lblT13 As System.Windows.Forms.Label
    Friend WithEvents lblT12 As System.Windows.Forms.Label
    Friend WithEvents lblT11 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents dgvVenda As System.Windows.Forms.DataGridView
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmbGrupo As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPrecoAnt As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents lblC10 As System.Windows.Forms.Label
    Friend WithEvents lblC09 As System.Windows.Forms.Label
    Friend WithEvents lblC08 As System.Windows.Forms.Label
    Friend WithEvents lblC07 As System.Windows.Forms.Label
    Friend WithEvents lblC06 As System.Windows.Forms.Label
    Friend WithEvents lblC05 As System.Windows.Forms.Label
    Friend WithEvents lblC04 As System.Windows.Forms.Label
    Friend WithEvents lblC03 As System.Windows.Forms.Label
    Friend WithEvents lblC02 As System.Windows.Forms.Label
    Friend WithEvents lblC01 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents dgvCompra As System.Windows.Forms.DataGridView
    Friend WithEvents txtNCM As System.Windows.Forms.TextBox
    Friend WithEvents cmbProd As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblIndNCM As System.Windows.Forms.Label
    Friend WithEvents GBAtributos As System.Windows.Forms.GroupBox
    Friend WithEvents btnAtrib As System.Windows.Forms.Button
    Friend WithEvents dgvAtribPro As System.Windows.Forms.DataGridView
    Friend WithEvents txtCEST As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents lblSaldo As System.Windows.Forms.Label
    Friend WithEvents lblVendas As System.Windows.Forms.Label
    Friend WithEvents lblEntradas As System.Windows.Forms.Label
    Friend WithEvents txtFatPro As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtDescoPro As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtKitPro As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtVenda2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCFOP As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label

    ''' <summary>
    ''' Private to the form and starts at 0, because no initializer is given and 0 is the Integer
    ''' default. Each instance of the form keeps its own value.
    ''' </summary>
    Private V_TipoGravacao As Integer
    ''' <summary>
    ''' Starts as Nothing until some code assigns an image, so any code reading it must allow for
    ''' Nothing.
    ''' </summary>
    Private ImageAUsar As Image
    ''' <summary>
    ''' The explicit = 0 gives the same starting value as the Integer default, so removing it would
    ''' change nothing.
    ''' </summary>
    Private wdados As Integer = 0

End Class
