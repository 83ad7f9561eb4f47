' Declares the form's controls, its print dialogs and the counters and text fields its code works
' with, and cleans them up on close. The constructor runs InitializeComponent, so the controls
' exist once construction finishes. Dispose releases the designer's component container first and
' then hands off to the base form.
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Compra
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only when disposing is True, meaning a Dispose call rather
        ' than finalization. It is also skipped when no container was ever created, so it stays
        ' Nothing.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs whether or not the container existed, so the base form still releases its
        ' window handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any method with a Handles clause for one of these controls receive that
    ''' control's events.
    ''' </summary>
    Friend WithEvents lblTam03 As System.Windows.Forms.Label
    Friend WithEvents lblTam02 As System.Windows.Forms.Label
    Friend WithEvents lblTam01 As System.Windows.Forms.Label
    Friend WithEvents txtTam10 As System.Windows.Forms.TextBox
    Friend WithEvents txtTam09 As System.Windows.Forms.TextBox
    Friend WithEvents txtTam08 As System.Windows.Forms.TextBox
    Friend WithEvents txtTam07 As System.Windows.Forms.TextBox
    Friend WithEvents txtTam06 As System.Windows.Forms.TextBox
    Friend WithEvents txtTam05 As System.Windows.Forms.TextBox
    Friend WithEvents txtTam04 As System.Windows.Forms.TextBox
    Friend WithEvents txtTam03 As System.Windows.Forms.TextBox
    Friend WithEvents txtTam02 As System.Windows.Forms.TextBox
    Friend WithEvents txtTam01 As System.Windows.Forms.TextBox
    Friend WithEvents txtCusto As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtObservacao As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFiliais As System.Windows.Forms.DataGridView
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cmbCor As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cmbGrupo As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents dgvEntrega As System.Windows.Forms.DataGridView
    Friend WithEvents btnExcItem As System.Windows.Forms.Button
    Friend WithEvents PicPro As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnNovo As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label

    ''' <summary>
    ''' Each form instance has its own copy of these fields, and they persist across event handlers
    ''' until the form is disposed.
    ''' </summary>
    Dim wdados As Int32 = 0
    Dim wdados2 As Int32 = 0
    Dim wTotPedido As Double = 0
    ''' <summary>
    ''' Assigning the number 0 to a String stores the text "0". So wmin, wdesconto, waltentpro and
    ''' wPedidoEntr start as "0", while wtotnota through wven start as Nothing.
    ''' </summary>
    Dim wmin As String = 0
    Dim wdesconto As String = 0
    Dim waltentpro As String = 0
    Dim wtotnota As String
    Dim wOper As String
    Dim wcdPro As String
    Dim wDesc As String
    Dim wGra As String
    Dim wSit As String
    Dim wVal As String
    Dim wDescItem As String
    Dim wven As String
    Dim wPedidoEntr As String = 0
    Dim wGrade As String = ""
    ''' <summary>
    ''' There are ten Int32 fields, wPes01 to wPes10, and all of them start at zero.
    ''' </summary>
    Dim wPes01 As Int32 = 0
    Dim wPes02 As Int32 = 0
    Dim wPes03 As Int32 = 0
    Dim wPes04 As Int32 = 0
    Dim wPes05 As Int32 = 0
    Dim wPes06 As Int32 = 0
    Dim wPes07 As Int32 = 0
    Dim wPes08 As Int32 = 0
    Dim wPes09 As Int32 = 0
    Dim wPes10 As Int32 = 0

    ''' <summary>
    ''' Any setup added here should come after InitializeComponent, because before that call the
    ''' control fields are still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
