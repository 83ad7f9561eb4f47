' Holds the fields of one bank account and of one cash-sheet (FolhaCaixa) entry, and turns them
' into SQL for the Bancos, FolhaCaixa, Creditos/FormaPgto and ContasP tables. Callers set
' properties first and then call one method. That method builds its statement as text, passes each
' quoted text value through Aspas, and hands the result to a new ClConBanco, which runs it or
' returns a DataSet or SqlDataReader. The only state kept between calls is the property fields, so
' methods such as ListaFolhaCaixa, SomaCreditos or AltFolhaCaixa need Mes, Ano, Unidade, Registro
' or Sequencia set beforehand. Several setters change case, and Nome, Banco, Descricao and Usuario
' throw NullReferenceException when given Nothing.
Imports System.Text
Imports System.Data.SqlClient

Public Class ClnBancos
    Private _nome As String
    Private _banco As String
    Private _agencia As String
    Private _contato As String
    Private _conta As String
    ''' <summary>
    ''' Kept as text even though AlterarSaldo and RetiraSaldo use it in arithmetic; the server
    ''' converts the quoted value when combining it with the saldo column.
    ''' </summary>
    Private _saldo As String
    Private _codigo As String
    ''' <summary>
    ''' Mes and Ano are spliced into the month-start literal '01/Mes/Ano' by SomaCreDia and
    ''' SomaCreDiaC, and into equality filters by ListaFolhaCaixa.
    ''' </summary>
    Private _Mes As String
    Private _Ano As String
    Private _Registro As String
    ''' <summary>
    ''' Second sort key of ListaFolhaCaixa, so entries sharing a Registro date come out in Fator
    ''' order.
    ''' </summary>
    Private _Fator As String
    Private _Descricao As String
    Private _Credito As String
    Private _Debito As String
    Private _Usuario As String
    Private _Sequencia As String
    Private _Unidade As String
    Private _Tipo As String

    Public Property Tipo() As String
        Get
            Return _Tipo
        End Get
        Set(ByVal Value As String)
            _Tipo = Value
        End Set
    End Property

    Public Property Unidade() As String
        Get
            Return _Unidade
        End Get
        Set(ByVal Value As String)
            _Unidade = Value
        End Set
    End Property

    Public Property Sequencia() As String
        Get
            Return _Sequencia
        End Get
        Set(ByVal Value As String)
            _Sequencia = Value
        End Set
    End Property

    Public Property Usuario() As String
        Get
            Return _Usuario
        End Get
        Set(ByVal Value As String)
            _Usuario = Value.ToLower
        End Set
    End Property

    Public Property Credito() As String
        Get
            Return _Credito
        End Get
        Set(ByVal Value As String)
            _Credito = Value
        End Set
    End Property

    Public Property Debito() As String
        Get
            Return _Debito
        End Get
        Set(ByVal Value As String)
            _Debito = Value
        End Set
    End Property

    Public Property Descricao() As String
        Get
            Return _Descricao
        End Get
        Set(ByVal Value As String)
            _Descricao = Value.ToUpper
        End Set
    End Property

    Public Property Fator() As String
        Get
            Return _Fator
        End Get
        Set(ByVal Value As String)
            _Fator = Value
        End Set
    End Property

    Public Property Registro() As String
        Get
            Return _Registro
        End Get
        Set(ByVal Value As String)
            _Registro = Value
        End Set
    End Property

    Public Property Mes() As String
        Get
            Return _Mes
        End Get
        Set(ByVal Value As String)
            _Mes = Value
        End Set
    End Property

    Public Property Ano() As String
        Get
            Return _Ano
        End Get
        Set(ByVal Value As String)
            _Ano = Value
        End Set
    End Property

    Public Property Nome() As String
        Get
            Return _nome
        End Get
        Set(ByVal Value As String)
            _nome = Value.ToUpper
        End Set
    End Property

    Public Property Banco() As String
        Get
            Return _banco
        End Get
        Set(ByVal value As String)
            _banco = value.ToUpper
        End Set
    End Property

    Public Property Conta() As String
        Get
            Return _conta
        End Get
        Set(ByVal value As String)
            _conta = value
        End Set
    End Property

    Public Property Codigo() As String
        Get
            Return _codigo
        End Get
        Set(ByVal value As String)
            _codigo = value
        End Set
    End Property

    Public Property Agencia() As String
        Get
            Return _agencia
        End Get
        Set(ByVal value As String)
            _agencia = value
        End Set
    End Property

    Public Property Contato() As String
        Get
            Return _contato
        End Get
        Set(ByVal value As String)
            _contato = value
        End Set
    End Property

    Public Property Saldo() As String
        Get
            Return _saldo
        End Get
        Set(ByVal value As String)
            _saldo = value
        End Set
    End Property

    ''' <summary>
    ''' Prefix search on the bank name. The argument is trimmed and followed by %, so "ITA" matches
    ''' every name starting with ITA. An empty or Nothing argument trims to "" and matches all rows.
    ''' A % or _ typed by the user still acts as a wildcard, because Aspas only doubles quotes.
    ''' </summary>
    Public Function Lista(ByRef strDescricao As String) As DataSet
        Dim strSQL As StringBuilder
        Dim IConBanco As ClConBanco
        strSQL = New StringBuilder

        strSQL.Append(" SELECT codigo, banco, agencia, conta, contato, saldo")
        strSQL.Append(" FROM bancos ")
        strSQL.Append(" WHERE banco like '" & Aspas(Trim(strDescricao)) & "%'  order by banco")

        IConBanco = New ClConBanco
        Return IConBanco.RetornaDataSet(strSQL.ToString)

    End Function

    Public Function ListaFolhaCaixa(ByRef strDescricao As String) As DataSet
        Dim strSQL As StringBuilder
        Dim IConBanco As ClConBanco
        strSQL = New StringBuilder
        ' Saldo is the constant 0.00 in every row, so the query returns no running balance.
        strSQL.Append(" select sequencia as Seq, Registro as Data, Descricao, Credito, Debito, Tipo as Tp, 0.00 as Saldo, Usuario ")
        strSQL.Append(" from FolhaCaixa  ")
        ' The bank comes from the argument, while the month, year and unit come from the fields,
        ' so Mes, Ano and Unidade must be set first. Unidade is not trimmed, unlike the other
        ' three values. Within one Registro and Fator, entries with larger Credito come first.
        strSQL.Append(" WHERE banco = '" & Aspas(Trim(strDescricao)) & "' and mes = '" & Aspas(Trim(_Mes)) & "' and ano = '" & Aspas(Trim(_Ano)) & "' and unidade = '" & Aspas(_Unidade) & "' order by Registro, Fator, Credito desc")
        IConBanco = New ClConBanco
        Return IConBanco.RetornaDataSet(strSQL.ToString)
    End Function

    ''' <summary>
    ''' The argument is matched against codigo, not against a bank name.
    ''' </summary>
    Public Sub Excluir(ByVal Nome As String)

        Dim strSQL As StringBuilder
        Dim IConBanco As ClConBanco
        strSQL = New StringBuilder

        strSQL.Append(" DELETE FROM Bancos ")
        strSQL.Append(" WHERE codigo = '" & Aspas(Trim(Nome)) & "'")

        IConBanco = New ClConBanco
        IConBanco.ExecutaComando(strSQL.ToString)

    End Sub

    ''' <summary>
    ''' Deletes the single FolhaCaixa entry whose sequencia equals the trimmed argument.
    ''' </summary>
    Public Sub ExcluirFolhaCaixa(ByVal Nome As String)

        Dim strSQL As StringBuilder
        Dim IConBanco As ClConBanco
        strSQL = New StringBuilder

        strSQL.Append(" DELETE FROM FolhaCaixa ")
        strSQL.Append(" WHERE sequencia = '" & Aspas(Trim(Nome)) & "'")

        IConBanco = New ClConBanco
        IConBanco.ExecutaComando(strSQL.ToString)

    End Sub

    ''' <summary>
    ''' codigo is not in the column list, so the new row's code comes from the table definition;
    ''' UltimoRegistro reads codes back highest first.
    ''' </summary>
    Public Sub Gravar()

        Dim strSQL As StringBuilder
        Dim IConBanco As ClConBanco
        strSQL = New StringBuilder

        strSQL.Append(" INSERT INTO Bancos ")
        strSQL.Append(" ( ")
        strSQL.Append(" banco ")
        strSQL.Append(", agencia ")
        strSQL.Append(", conta ")
        strSQL.Append(", contato ")
        strSQL.Append(", saldo ")

        strSQL.Append(" ) ")
        strSQL.Append(" VALUES ( ")
        strSQL.Append(" '" & Aspas(_banco) & "' ")
        strSQL.Append(", '" & Aspas(_agencia) & "' ")
        strSQL.Append(", '" & Aspas(_conta) & "' ")
        strSQL.Append(", '" & Aspas(_contato) & "' ")
        strSQL.Append(", '" & Aspas(_saldo) & "' ")
        strSQL.Append(" ); ")

        IConBanco = New ClConBanco
        IConBanco.ExecutaComando(strSQL.ToString)

    End Sub

    'Cria folha de caixa inicial sem saldo
    Public Sub CriaFolhaCaixa()

        ' Fills the same thirteen columns as GraLancFolhaCaixa, but with fixed values: tipo '$',
        ' credito and debito 0, and fontededados and usuario empty. Only Mes, Ano, Registro,
        ' Descricao, Banco, Fator and Unidade come from the properties.
        Dim strSQL As StringBuilder
        Dim IConBanco As ClConBanco
        strSQL = New StringBuilder

        strSQL.Append(" INSERT INTO FolhaCaixa ")
        strSQL.Append(" ( ")
        strSQL.Append(" mes ")
        strSQL.Append(", ano ")
        strSQL.Append(", registro ")
        strSQL.Append(", tipo ")
        strSQL.Append(", descricao ")
        strSQL.Append(", credito ")
        strSQL.Append(", debito ")
        strSQL.Append(", fontededados ")
        strSQL.Append(", banco ")
        strSQL.Append(", fator ")
        strSQL.Append(", usuario ")
        strSQL.Append(", atualizacao ")
        strSQL.Append(", Unidade ")
        strSQL.Append(" ) ")
        strSQL.Append(" VALUES ( ")
        strSQL.Append(" '" & Aspas(_Mes) & "' ")
        strSQL.Append(", '" & Aspas(_Ano) & "' ")
        strSQL.Append(", '" & Aspas(_Registro) & "' ")
        strSQL.Append(", '$' ")
        strSQL.Append(", '" & Aspas(_Descricao) & "' ")
        strSQL.Append(", 0 ")
        strSQL.Append(", 0 ")
        strSQL.Append(", '' ")
        strSQL.Append(", '" & Aspas(_banco) & "' ")
        strSQL.Append(", '" & Aspas(_Fator) & "' ")
        strSQL.Append(", '' ")
        ' The timestamp uses the invariant culture and the yyyyMMdd HH:mm:ss form, so the text is
        ' the same on any machine culture.
        strSQL.Append(", '" & Date.Now.ToString("yyyyMMdd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' ")
        strSQL.Append(", '" & Aspas(_Unidade) & "' ")
        strSQL.Append(" ); ")

        IConBanco = New ClConBanco
        IConBanco.ExecutaComando(strSQL.ToString)

    End Sub

    ''' <summary>
    ''' Writes one cash-sheet entry. fontededados is taken from the Nome property (upper-cased by
    ''' its setter), and Credito and Debito are sent as quoted text. Any property left unset becomes
    ''' '' in the VALUES list, because concatenating Nothing yields empty text.
    ''' </summary>
    Public Sub GraLancFolhaCaixa()

        Dim strSQL As StringBuilder
        Dim IConBanco As ClConBanco
        strSQL = New StringBuilder

        strSQL.Append(" INSERT INTO FolhaCaixa ")
        strSQL.Append(" ( ")
        strSQL.Append(" mes ")
        strSQL.Append(", ano ")
        strSQL.Append(", registro ")
        strSQL.Append(", tipo ")
        strSQL.Append(", descricao ")
        strSQL.Append(", credito ")
        strSQL.Append(", debito ")
        strSQL.Append(", fontededados ")
        strSQL.Append(", banco ")
        strSQL.Append(", fator ")
        strSQL.Append(", usuario ")
        strSQL.Append(", atualizacao ")
        strSQL.Append(", Unidade ")
        strSQL.Append(" ) ")
        strSQL.Append(" VALUES ( ")
        strSQL.Append(" '" & Aspas(_Mes) & "' ")
        strSQL.Append(", '" & Aspas(_Ano) & "' ")
        strSQL.Append(", '" & Aspas(_Registro) & "' ")
        strSQL.Append(", '" & Aspas(_Tipo) & "' ")
        strSQL.Append(", '" & Aspas(_Descricao) & "' ")
        strSQL.Append(", '" & Aspas(_Credito) & "' ")
        strSQL.Append(", '" & Aspas(_Debito) & "' ")
        strSQL.Append(", '" & Aspas(_nome) & "' ")
        strSQL.Append(", '" & Aspas(_banco) & "' ")
        strSQL.Append(", '" & Aspas(_Fator) & "' ")
        strSQL.Append(", '" & Aspas(_Usuario) & "' ")
        strSQL.Append(", '" & Date.Now.ToString("yyyyMMdd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' ")
        strSQL.Append(", '" & Aspas(_Unidade) & "' ")
        strSQL.Append(" ); ")

        IConBanco = New ClConBanco
        IConBanco.ExecutaComando(strSQL.ToString)

    End Sub

    ''' <summary>
    ''' Changes only Credito, Debito, Descricao and Tipo, so the entry keeps its bank, date, unit
    ''' and Fator. If Sequencia was never set, the filter becomes Sequencia = '', which matches only
    ''' rows with an empty sequencia.
    ''' </summary>
    Public Sub AltFolhaCaixa()

        Dim strSQL As StringBuilder
        Dim IConBanco As ClConBanco
        strSQL = New StringBuilder

        strSQL.Append(" UPDATE FolhaCaixa ")
        strSQL.Append(" SET ")
        strSQL.Append(" Credito = '" & Aspas(_Credito) & "'")
        strSQL.Append(", Debito = '" & Aspas(_Debito) & "'")
        strSQL.Append(", Descricao = '" & Aspas(_Descricao) & "'")
        strSQL.Append(", Tipo = '" & Aspas(_Tipo) & "'")
        strSQL.Append(" WHERE ")
        strSQL.Append(" Sequencia = '" & Aspas(_Sequencia) & "' ")

        IConBanco = New ClConBanco
        IConBanco.ExecutaComando(strSQL.ToString)

    End Sub

    ''' <summary>
    ''' Rewrites all five columns of the row whose codigo matches. A property that was not set is
    ''' written as '', so load every field before calling this.
    ''' </summary>
    Public Sub Alterar()

        Dim strSQL As StringBuilder
        Dim IConBanco As ClConBanco
        strSQL = New StringBuilder

        strSQL.Append(" UPDATE Bancos ")
        strSQL.Append(" SET ")
        strSQL.Append(" banco = '" & Aspas(_banco) & "'")
        strSQL.Append(", agencia = '" & Aspas(_agencia) & "'")
        strSQL.Append(", conta = '" & Aspas(_conta) & "'")
        strSQL.Append(", contato = '" & Aspas(_contato) & "'")
        strSQL.Append(", saldo = '" & Aspas(_saldo) & "'")
        strSQL.Append(" WHERE ")
        strSQL.Append(" codigo = '" & Aspas(_codigo) & "' ")

        IConBanco = New ClConBanco
        IConBanco.ExecutaComando(strSQL.ToString)

    End Sub

    ''' <summary>
    ''' Adds rather than replaces. With a stored saldo of 100 and Saldo set to "25", the row ends at
    ''' 125. The Saldo text must be a number the server can convert.
    ''' </summary>
    Public Sub AlterarSaldo()

        Dim strSQL As StringBuilder
        Dim IConBanco As ClConBanco
        strSQL = New StringBuilder

        strSQL.Append(" UPDATE Bancos ")
        strSQL.Append(" SET ")
        strSQL.Append("saldo = saldo + '" & Aspas(_saldo) & "'")
        strSQL.Append(" WHERE ")
        strSQL.Append(" codigo = '" & Aspas(_codigo) & "' ")

        IConBanco = New ClConBanco
        IConBanco.ExecutaComando(strSQL.ToString)

    End Sub

    ''' <summary>
    ''' Mirror of AlterarSaldo: with a stored 100 and Saldo "25", the row ends at 75.
    ''' </summary>
    Public Sub RetiraSaldo()

        Dim strSQL As StringBuilder
        Dim IConBanco As ClConBanco
        strSQL = New StringBuilder

        strSQL.Append(" UPDATE Bancos ")
        strSQL.Append(" SET ")
        strSQL.Append("saldo = saldo - '" & Aspas(_saldo) & "'")
        strSQL.Append(" WHERE ")
        strSQL.Append(" codigo = '" & Aspas(_codigo) & "' ")

        IConBanco = New ClConBanco
        IConBanco.ExecutaComando(strSQL.ToString)

    End Sub


    ''' <summary>
    ''' Returns every bank ordered by codigo descending, so the first row read holds the highest
    ''' code.
    ''' </summary>
    Public Function UltimoRegistro(ByVal nome As String) As SqlClient.SqlDataReader
        Dim strSQL As String
        Dim IConBanco As ClConBanco

        strSQL = "select banco,codigo from bancos order by codigo desc"

        IConBanco = New ClConBanco
        Return IConBanco.RetornaDataReader(strSQL.ToString)

    End Function


    ''' <summary>
    ''' Returns every column of every bank in no set order.
    ''' </summary>
    Public Function ListarBanco(ByVal nome As String) As SqlClient.SqlDataReader
        Dim strSQL As String
        Dim IConBanco As ClConBanco

        strSQL = "select * from bancos "

        IConBanco = New ClConBanco
        Return IConBanco.RetornaDataReader(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Looks up one bank by codigo, using the trimmed argument.
    ''' </summary>
    Public Function PesqBanco(ByVal nome As String) As SqlClient.SqlDataReader
        Dim strSQL As String
        Dim IConBanco As ClConBanco

        strSQL = "select * from bancos where codigo = '" & Aspas(Trim(nome)) & "'"

        IConBanco = New ClConBanco
        Return IConBanco.RetornaDataReader(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Reads the FolhaCaixa entry with the given sequencia, for example to load it before
    ''' AltFolhaCaixa.
    ''' </summary>
    Public Function PesqCred(ByVal nome As String) As SqlClient.SqlDataReader
        Dim strSQL As String
        Dim IConBanco As ClConBanco

        strSQL = "select * from Folhacaixa where sequencia = '" & Aspas(Trim(nome)) & "'"

        IConBanco = New ClConBanco
        Return IConBanco.RetornaDataReader(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Totals credits booked to the bank passed in nome on the Registro date for Unidade. A credit
    ''' reaches a bank through its payment form, FormaPgto.banco. Only credits whose datacred is at
    ''' most dataoper + 4 count, which on datetime columns means within four days of the operation.
    ''' isnull turns an empty set into 0 in column VCred.
    ''' </summary>
    Public Function SomaCreditos(ByVal nome As String) As SqlClient.SqlDataReader
        Dim strSQL As String
        Dim IConBanco As ClConBanco

        strSQL = "select isnull(SUM(Creditos.Valor),0) as VCred from Creditos, FormaPgto where Creditos.formapgt = FormaPgto.codigo and FormaPgto.banco = '" & Aspas(nome) & "' and datacred = '" & Aspas(_Registro) & "' and Creditos.unidade = '" & Aspas(_Unidade) & "' and datacred <= (dataoper + 4)"

        IConBanco = New ClConBanco
        Return IConBanco.RetornaDataReader(strSQL.ToString)

    End Function

    Public Function SomaDebitos(ByVal nome As String) As SqlClient.SqlDataReader
        Dim strSQL As String
        Dim IConBanco As ClConBanco

        ' Totals ContasP values on the Registro date for Unidade where controle is 'A'. isnull
        ' returns 0 instead of NULL when nothing matches.
        strSQL = "select isnull(SUM(Valor),0) as VDeb from ContasP where  data = '" & Aspas(_Registro) & "' and unidade = '" & Aspas(_Unidade) & "' and controle = 'A'"

        IConBanco = New ClConBanco
        Return IConBanco.RetornaDataReader(strSQL.ToString)

    End Function

    Public Function SomaCreDia(ByVal nome As String) As SqlClient.SqlDataReader
        Dim strSQL As String
        Dim IConBanco As ClConBanco

        ' Net credito minus debito over FolhaCaixa from day 01 of Mes/Ano up to the date passed in
        ' nome. No banco or unidade filter is applied, and there is no isnull, so the Tot column
        ' is NULL when no entry falls in the range.
        strSQL = "select sum(credito-debito) as Tot from FolhaCaixa where Registro >= '01/" & Aspas(_Mes) & "/" & Aspas(_Ano) & "' and Registro <= '" & Aspas(nome) & "'"

        IConBanco = New ClConBanco
        Return IConBanco.RetornaDataReader(strSQL.ToString)

    End Function

    Public Function SomaCreDiaC(ByVal nome As String) As SqlClient.SqlDataReader
        Dim strSQL As String
        Dim IConBanco As ClConBanco

        ' Same month-to-date range as SomaCreDia, applied to Creditos with the four-day datacred
        ' rule. There is no bank or unit filter here, unlike SomaCreditos, and the result VCred is
        ' 0 when nothing matches.
        strSQL = "select isnull(SUM(Creditos.Valor),0) as VCred from Creditos, FormaPgto where Creditos.formapgt = FormaPgto.codigo and datacred >= '01/" & Aspas(_Mes) & "/" & Aspas(_Ano) & "' and datacred <= '" & Aspas(nome) & "' and datacred <= (dataoper + 4)"

        IConBanco = New ClConBanco
        Return IConBanco.RetornaDataReader(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Doubles each single quote so a value stays inside its SQL literal: D'ORO becomes D''ORO.
    ''' Nothing is returned unchanged, and concatenation then turns it into empty text between the
    ''' quotes.
    ''' </summary>
    Private Shared Function Aspas(ByVal valor As String) As String
        If valor Is Nothing Then Return valor
        Return valor.Replace("'", "''")
    End Function

End Class
