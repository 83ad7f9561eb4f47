''' <summary>
''' Shows today's values per unit from the Licencas database and reloads them on a timer. Form load
''' and the periodic timer reload both point the shared Login.wcxbanco at Licencas, call
''' CarregaGrid, then set it back to DB_Adm, so CarregaGrid relies on that switch being made first.
''' </summary>
Public Class Posicao
    ''' <summary>
    ''' Counts timer ticks: fifty ticks raise it to 50, and the 51st tick reloads the grid and
    ''' resets it to 0.
    ''' </summary>
    Dim AtuRank As Integer = 0

    Private Sub CarregaGrid()
        Try
            Dim ctvendas As New ClnVendas
            ' Passes today's date as a dd/MM/yyyy string and binds only the first returned table.
            dgvPosicao.DataSource = ctvendas.RLojaNuvem(Trim(Format(Date.Now, "dd/MM/yyyy"))).Tables(0)
            dgvPosicao.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.LightGray
            dgvPosicao.Columns("Unidade").Width = 130
            dgvPosicao.Columns("Valor").DefaultCellStyle.Format = "C2"
            dgvPosicao.Columns("Valor").Width = 80
            dgvPosicao.Columns("Data").Width = 120

            ' These positional indexes depend on the column order of the returned table.
            dgvPosicao.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvPosicao.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgvPosicao.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        Catch ex As Exception
            ' Pauses ticks so no reload starts while the box is open, then restores whatever state
            ' the timer had.
            Dim timerAtivo As Boolean = Timer1.Enabled
            Timer1.Enabled = False
            ' Back to DB_Adm before the box, since other forms keep running while it is open.
            Login.wcxbanco = "Data Source=" & Login.wLinha2 & ";Initial Catalog=DB_Adm;" & Login.wAcessoBanco
            MessageBox.Show(ex.Message, "Posicao", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Timer1.Enabled = timerAtivo
        End Try
    End Sub


    Private Sub Posicao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Login.wcxbanco = "workstation id=dbserver.example;packet size=4096;user id=<user>;pwd=<password>;data source=dbserver.example;persist security info=False;initial catalog=Licencas"
        CarregaGrid()
        Login.wcxbanco = "Data Source=" & Login.wLinha2 & ";Initial Catalog=DB_Adm;" & Login.wAcessoBanco
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If AtuRank = 50 Then
            Login.wcxbanco = "workstation id=dbserver.example;packet size=4096;user id=<user>;pwd=<password>;data source=dbserver.example;persist security info=False;initial catalog=Licencas"
            CarregaGrid()
            Login.wcxbanco = "Data Source=" & Login.wLinha2 & ";Initial Catalog=DB_Adm;" & Login.wAcessoBanco
            AtuRank = 0
        Else
            AtuRank = AtuRank + 1
        End If
    End Sub

End Class
