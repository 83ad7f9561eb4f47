' Designer-side half of a Windows Forms form: the constructor builds the controls through
' InitializeComponent, and Dispose releases the component container before handing off to the base
' form.
Imports System.Data.OleDb
Imports System.Data.Sql
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PedFranquias
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtCusto As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnImpPedido As System.Windows.Forms.Button
    Friend WithEvents btnDespPedido As System.Windows.Forms.Button
    Friend WithEvents btnPesqPed As System.Windows.Forms.Button

    'VARIÁVEIS DE APOIO
    Private wIpFranq As String
    ''' <summary>
    ''' Page counter for printing, starting at the first page.
    ''' </summary>
    Private paginaAtual As Integer = 1

    'Variáveis Impressão
    Private TipoImpressao As Integer = 1    '1 - Reduzido  /  2 - completo
    Dim wdados As Integer = 0
    Dim wLinhas As Integer = 0

    ''' <summary>
    ''' InitializeComponent must run before any of the WithEvents controls are used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Only managed cleanup when disposing is true, and components stays Nothing if the
            ' designer created none.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is disposed even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
