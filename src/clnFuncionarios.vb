''' <summary>
''' Holds one record's worth of string values for the Funcionario, ValeTransp, BcoHoras and
''' ContasFun tables and turns them into SQL text for ClConBanco, which either returns a DataSet or
''' SqlDataReader or executes the command. Callers first assign properties, where many setters
''' upper-case their input and Email lower-cases it. They then call a Lista, Gravar, Alterar or
''' Excluir method, which reads the backing fields directly and embeds each value as a quoted
''' literal after SqlTexto doubles its apostrophes. The same fields serve several tables, so
''' Cod_Fun, Codigo, Sequencia, Controle and Data mean different columns depending on the method
''' called next. No state is kept between calls beyond the fields, and every method builds its own
''' ClConBanco.
''' </summary>
Public Class clnFuncionarios
    ''' <summary>
    ''' Every field is a String, including dates, amounts, hours and counts. A field that was never
    ''' assigned stays Nothing, and after SqlTexto and VB's &amp; concatenation it reaches the SQL
    ''' as an empty '' literal rather than NULL.
    ''' </summary>
    Private _Cod_Fun As String
    ''' <summary>
    ''' _data has several roles: it is the data column in Gravar and the Data column in GravarHor,
    ''' the reference date in ListaVExp, ListaExaMed and ListaExaMed2, and the inclusive upper bound
    ''' of the date range in ListaBcoHorP.
    ''' </summary>
    Private _data As String
    Private _Nome As String
    Private _sexo As String
    Private _estciv As String
    Private _endereco As String
    Private _bairro As String
    Private _cidade As String
    Private _estado As String
    Private _cep As String
    Private _cargo As String
    Private _telefone As String
    Private _celular As String
    Private _ctps As String
    Private _serie As String
    Private _nascimento As String
    Private _localnasc As String
    Private _cpf As String
    Private _rg As String
    Private _pis As String
    Private _cnh As String
    Private _vencnh As String
    Private _registro As String
    Private _ferias As String
    Private _tiporem As String
    Private _Salario As String
    Private _Comissao As String
    Private _ValeTransp As String
    Private _apelido As String
    Private _email As String
    Private _JornadaTrab As String
    Private _horario1 As String
    Private _almoco1 As String
    Private _horario2 As String
    Private _almoco2 As String
    Private _pai As String
    Private _mae As String
    Private _qtddep As String
    Private _Nomedep1 As String
    Private _Nomedep2 As String
    Private _Nomedep3 As String
    Private _Nomedep4 As String
    Private _Nomedep5 As String
    Private _Datadep1 As String
    Private _Datadep2 As String
    Private _Datadep3 As String
    Private _Datadep4 As String
    Private _Datadep5 As String
    Private _Pardep1 As String
    Private _Pardep2 As String
    Private _Pardep3 As String
    Private _Pardep4 As String
    Private _Pardep5 As String
    Private _Observacao As String
    Private _Grau As String
    ''' <summary>
    ''' _Empresa must be assigned before Lista is called, because Lista reads its Length and
    ''' Nothing.Length throws a NullReferenceException. ListaBcoHorP instead compares it with "",
    ''' which VB also treats as true for Nothing, so there an unset value means no company filter.
    ''' </summary>
    Private _Empresa As String
    Private _Contrato As String
    ''' <summary>
    ''' Lista compares _Estatus exactly, while ListaFolha, ListaVExp, ListaFerias, ListaExaMed,
    ''' ListaExaMed2, ListaBcoHor and LstBcoHorLj use the fixed literal 'A' instead of this field.
    ''' </summary>
    Private _Estatus As String
    Private _Valor As String
    ''' <summary>
    ''' _Codigo is the cod_vt key in AlterarVt, but in GravarHor it is written to BcoHoras.codigo,
    ''' the column that ListaBcoHor and LocBcoHor filter by employee.
    ''' </summary>
    Private _Codigo As String
    Private _Titulo As String
    ''' <summary>
    ''' _Reserv is written to the reservista column in both Gravar and Alterar.
    ''' </summary>
    Private _Reserv As String
    Private _TipoVt As String
    ''' <summary>
    ''' _dataini and _datafin bound datapgto in the ContasFun queries and data in ListaBcoHor,
    ''' inclusive at both ends. Both are sent as quoted text, so their format must be one the
    ''' database accepts for comparison with those columns.
    ''' </summary>
    Private _dataini As String
    Private _datafin As String
    ''' <summary>
    ''' _Controle goes to Funcionario.controle in Gravar and Alterar but to the Confirma column in
    ''' GravarHor. ListaVExp, ListaFerias and the ListaExaMed queries select on controle = 'R'.
    ''' </summary>
    Private _Controle As String
    Private _Exame As String
    Private _Horario3 As String
    Private _Almoco3 As String
    ''' <summary>
    ''' _Categoria is written to the CategoRese column in Gravar and Alterar.
    ''' </summary>
    Private _Categoria As String
    Private _Zona As String
    Private _Secao As String
    Private _DataRg As String
    ''' <summary>
    ''' _CadPis is written to the datapis column in Gravar and Alterar.
    ''' </summary>
    Private _CadPis As String
    Private _Referencia As String
    Private _Atualizacao As String
    Private _Demissao As String
    Private _Tipo As String
    Private _Dias As String
    Private _Horas As String
    Private _Minutos As String
    Private _HorEnt As String
    Private _MinEnt As String
    Private _HorSai As String
    Private _MinSai As String
    Private _HorIEnt As String
    Private _MinIEnt As String
    Private _HorISai As String
    Private _MinISai As String
    Private _Usuario As String
    Private _Classificacao As String
    Private _Motivo As String
    ''' <summary>
    ''' GravarHor writes _Sequencia to SeqVen and LocBcoHor matches it there, but AltLanBcoHor and
    ''' AltRegBcoHor match it against the sequencia column. The value it must hold therefore depends
    ''' on which of those methods follows.
    ''' </summary>
    Private _Sequencia As String
    ''' <summary>
    ''' Doubles each apostrophe, so a value such as D'AVILA becomes D''AVILA and stays inside its
    ''' quoted SQL literal. Every value these methods interpolate passes through here. Other
    ''' characters, including the LIKE wildcards % and _, pass unchanged.
    ''' </summary>
    Private Function SqlTexto(ByVal valor As String) As String
        ' VB's Replace returns Nothing for a Nothing or empty input, and the callers' & then
        ' concatenates that as an empty string.
        Return Replace(valor, "'", "''")
    End Function
    ''' <summary>
    ''' The hour and minute properties from here through MinSai keep their text unchanged. GravarHor
    ''' inserts them, AltRegBcoHor updates them, LstBcoHorLj returns them raw, and ListaBcoHor
    ''' formats the stored columns back into hh:mm.
    ''' </summary>
    Public Property HorEnt() As String
        Get
            Return Me._HorEnt
        End Get
        Set(ByVal value As String)
            Me._HorEnt = value
        End Set
    End Property
    Public Property MinEnt() As String
        Get
            Return Me._MinEnt
        End Get
        Set(ByVal value As String)
            Me._MinEnt = value
        End Set
    End Property
    Public Property HorISai() As String
        Get
            Return Me._HorISai
        End Get
        Set(ByVal value As String)
            Me._HorISai = value
        End Set
    End Property
    Public Property MinIsai() As String
        Get
            Return Me._MinISai
        End Get
        Set(ByVal value As String)
            Me._MinISai = value
        End Set
    End Property
    Public Property HoriEnt() As String
        Get
            Return Me._HorIEnt
        End Get
        Set(ByVal value As String)
            Me._HorIEnt = value
        End Set
    End Property
    Public Property MinIEnt() As String
        Get
            Return Me._MinIEnt
        End Get
        Set(ByVal value As String)
            Me._MinIEnt = value
        End Set
    End Property
    Public Property HorSai() As String
        Get
            Return Me._HorSai
        End Get
        Set(ByVal value As String)
            Me._HorSai = value
        End Set
    End Property
    Public Property MinSai() As String
        Get
            Return Me._MinSai
        End Get
        Set(ByVal value As String)
            Me._MinSai = value
        End Set
    End Property
    ''' <summary>
    ''' Tipo, Dias, Horas and Minutos are stored as given and written only by GravarHor.
    ''' ListaBcoHorLj returns the same columns, showing Tipo as Tp and Minutos as Min.
    ''' </summary>
    Public Property Tipo() As String
        Get
            Return Me._Tipo
        End Get
        Set(ByVal value As String)
            Me._Tipo = value
        End Set
    End Property
    Public Property Dias() As String
        Get
            Return Me._Dias
        End Get
        Set(ByVal value As String)
            Me._Dias = value
        End Set
    End Property
    Public Property Horas() As String
        Get
            Return Me._Horas
        End Get
        Set(ByVal value As String)
            Me._Horas = value
        End Set
    End Property
    Public Property Minutos() As String
        Get
            Return Me._Minutos
        End Get
        Set(ByVal value As String)
            Me._Minutos = value
        End Set
    End Property
    ''' <summary>
    ''' GravarHor and AltLanBcoHor write Usuario, and ListaBcoHorP and the BcoHoras listings return
    ''' it.
    ''' </summary>
    Public Property Usuario() As String
        Get
            Return Me._Usuario
        End Get
        Set(ByVal value As String)
            Me._Usuario = value
        End Set
    End Property
    Public Property Motivo() As String
        Get
            Return Me._Motivo
        End Get
        Set(ByVal value As String)
            Me._Motivo = value
        End Set
    End Property
    ''' <summary>
    ''' GravarHor and AltRegBcoHor write Classificacao unchanged, so its case is whatever the caller
    ''' supplied.
    ''' </summary>
    Public Property Classificacao() As String
        Get
            Return Me._Classificacao
        End Get
        Set(ByVal value As String)
            Me._Classificacao = value
        End Set
    End Property
    Public Property Sequencia() As String
        Get
            Return Me._Sequencia
        End Get
        Set(ByVal value As String)
            Me._Sequencia = value
        End Set
    End Property
    ''' <summary>
    ''' Atualizacao, Demissao and Referencia keep their text as given. Gravar and Alterar write all
    ''' three, and ListaAdm filters on atualizacao being on or after its argument.
    ''' </summary>
    Public Property Atualizacao() As String
        Get
            Return Me._Atualizacao
        End Get
        Set(ByVal value As String)
            Me._Atualizacao = value
        End Set
    End Property
    Public Property Demissao() As String
        Get
            Return Me._Demissao
        End Get
        Set(ByVal value As String)
            Me._Demissao = value
        End Set
    End Property
    Public Property Referencia() As String
        Get
            Return Me._Referencia
        End Get
        Set(ByVal value As String)
            Me._Referencia = value
        End Set
    End Property
    Public Property Horario3() As String
        Get
            Return Me._Horario3
        End Get
        Set(ByVal value As String)
            Me._Horario3 = value
        End Set
    End Property
    Public Property Almoco3() As String
        Get
            Return Me._Almoco3
        End Get
        Set(ByVal value As String)
            Me._Almoco3 = value
        End Set
    End Property
    ''' <summary>
    ''' From here on, most setters call ToUpper. Assigning Nothing therefore throws a
    ''' NullReferenceException, and the upper-cased text, for example 'sp' becoming 'SP', is what
    ''' the getters return and what the SQL receives.
    ''' </summary>
    Public Property Categoria() As String
        Get
            Return Me._Categoria
        End Get
        Set(ByVal value As String)
            Me._Categoria = value.ToUpper
        End Set
    End Property
    Public Property Zona() As String
        Get
            Return Me._Zona
        End Get
        Set(ByVal value As String)
            Me._Zona = value.ToUpper
        End Set
    End Property
    Public Property Secao() As String
        Get
            Return Me._Secao
        End Get
        Set(ByVal value As String)
            Me._Secao = value.ToUpper
        End Set
    End Property
    ''' <summary>
    ''' DataRg and CadPis are kept unchanged, so a date typed as text reaches the datarg and datapis
    ''' columns exactly as entered.
    ''' </summary>
    Public Property DataRg() As String
        Get
            Return Me._DataRg
        End Get
        Set(ByVal value As String)
            Me._DataRg = value
        End Set
    End Property
    Public Property CadPis() As String
        Get
            Return Me._CadPis
        End Get
        Set(ByVal value As String)
            Me._CadPis = value
        End Set
    End Property
    Public Property Exame() As String
        Get
            Return Me._Exame
        End Get
        Set(ByVal value As String)
            Me._Exame = value.ToUpper
        End Set
    End Property
    Public Property Controle() As String
        Get
            Return Me._Controle
        End Get
        Set(ByVal value As String)
            Me._Controle = value.ToUpper
        End Set
    End Property
    Public Property TipoVt() As String
        Get
            Return Me._TipoVt
        End Get
        Set(ByVal value As String)
            Me._TipoVt = value.ToUpper
        End Set
    End Property
    Public Property Reserv() As String
        Get
            Return Me._Reserv
        End Get
        Set(ByVal value As String)
            Me._Reserv = value.ToUpper
        End Set
    End Property
    Public Property Titulo() As String
        Get
            Return Me._Titulo
        End Get
        Set(ByVal value As String)
            Me._Titulo = value.ToUpper
        End Set
    End Property
    ''' <summary>
    ''' Codigo, Valor, Cod_Fun and Data are not case-folded, so keys and dates reach the WHERE
    ''' clauses and VALUES lists exactly as the caller set them.
    ''' </summary>
    Public Property Codigo() As String
        Get
            Return Me._Codigo
        End Get
        Set(ByVal value As String)
            Me._Codigo = value
        End Set
    End Property
    Public Property Valor() As String
        Get
            Return Me._Valor
        End Get
        Set(ByVal value As String)
            Me._Valor = value
        End Set
    End Property
    ''' <summary>
    ''' Alterar matches Cod_Fun against the cod_fun key. GravAdm instead writes it into referencia,
    ''' and AltAdm matches referencia against it.
    ''' </summary>
    Public Property Cod_Fun() As String
        Get
            Return Me._Cod_Fun
        End Get
        Set(ByVal value As String)
            Me._Cod_Fun = value
        End Set
    End Property
    Public Property Data() As String
        Get
            Return Me._data
        End Get
        Set(ByVal value As String)
            Me._data = value
        End Set
    End Property
    ''' <summary>
    ''' Nome is upper-cased on set. EditaRegistro later looks up the nome column with this stored,
    ''' trimmed value.
    ''' </summary>
    Public Property Nome() As String
        Get
            Return Me._Nome
        End Get
        Set(ByVal value As String)
            Me._Nome = value.ToUpper
        End Set
    End Property
    Public Property Sexo() As String
        Get
            Return Me._sexo
        End Get
        Set(ByVal value As String)
            Me._sexo = value.ToUpper
        End Set
    End Property
    Public Property EstCiv() As String
        Get
            Return Me._estciv
        End Get
        Set(ByVal value As String)
            Me._estciv = value.ToUpper
        End Set
    End Property
    Public Property Endereco() As String
        Get
            Return Me._endereco
        End Get
        Set(ByVal value As String)
            Me._endereco = value.ToUpper
        End Set
    End Property
    Public Property Bairro() As String
        Get
            Return Me._bairro
        End Get
        Set(ByVal value As String)
            Me._bairro = value.ToUpper
        End Set
    End Property
    Public Property Cidade() As String
        Get
            Return Me._cidade
        End Get
        Set(ByVal value As String)
            Me._cidade = value.ToUpper
        End Set
    End Property
    Public Property Estado() As String
        Get
            Return Me._estado
        End Get
        Set(ByVal value As String)
            Me._estado = value.ToUpper
        End Set
    End Property
    Public Property Cep() As String
        Get
            Return Me._cep
        End Get
        Set(ByVal value As String)
            Me._cep = value.ToUpper
        End Set
    End Property
    Public Property Cargo() As String
        Get
            Return Me._cargo
        End Get
        Set(ByVal value As String)
            Me._cargo = value.ToUpper
        End Set
    End Property
    Public Property Telefone() As String
        Get
            Return Me._telefone
        End Get
        Set(ByVal value As String)
            Me._telefone = value.ToUpper
        End Set
    End Property
    Public Property Celular() As String
        Get
            Return Me._celular
        End Get
        Set(ByVal value As String)
            Me._celular = value.ToUpper
        End Set
    End Property
    Public Property Ctps() As String
        Get
            Return Me._ctps
        End Get
        Set(ByVal value As String)
            Me._ctps = value.ToUpper
        End Set
    End Property
    Public Property Serie() As String
        Get
            Return Me._serie
        End Get
        Set(ByVal value As String)
            Me._serie = value.ToUpper
        End Set
    End Property
    Public Property Nascimento() As String
        Get
            Return Me._nascimento
        End Get
        Set(ByVal value As String)
            Me._nascimento = value.ToUpper
        End Set
    End Property
    Public Property LocalNasc() As String
        Get
            Return Me._localnasc
        End Get
        Set(ByVal value As String)
            Me._localnasc = value.ToUpper
        End Set
    End Property
    ''' <summary>
    ''' ListaCompra looks rows up by the cpf column; upper-casing leaves digits and punctuation
    ''' unchanged.
    ''' </summary>
    Public Property cpf() As String
        Get
            Return Me._cpf
        End Get
        Set(ByVal value As String)
            Me._cpf = value.ToUpper
        End Set
    End Property
    Public Property rg() As String
        Get
            Return Me._rg
        End Get
        Set(ByVal value As String)
            Me._rg = value.ToUpper
        End Set
    End Property
    Public Property pis() As String
        Get
            Return Me._pis
        End Get
        Set(ByVal value As String)
            Me._pis = value.ToUpper
        End Set
    End Property
    Public Property Cnh() As String
        Get
            Return Me._cnh
        End Get
        Set(ByVal value As String)
            Me._cnh = value.ToUpper
        End Set
    End Property
    Public Property VenCnh() As String
        Get
            Return Me._vencnh
        End Get
        Set(ByVal value As String)
            Me._vencnh = value.ToUpper
        End Set
    End Property
    Public Property Registro() As String
        Get
            Return Me._registro
        End Get
        Set(ByVal value As String)
            Me._registro = value.ToUpper
        End Set
    End Property
    Public Property Ferias() As String
        Get
            Return Me._ferias
        End Get
        Set(ByVal value As String)
            Me._ferias = value.ToUpper
        End Set
    End Property
    Public Property TipoRem() As String
        Get
            Return Me._tiporem
        End Get
        Set(ByVal value As String)
            Me._tiporem = value.ToUpper
        End Set
    End Property
    ''' <summary>
    ''' Salario and Comissao are strings that are upper-cased like any text. Whatever number
    ''' formatting the caller uses reaches the database as written.
    ''' </summary>
    Public Property Salario() As String
        Get
            Return Me._Salario
        End Get
        Set(ByVal value As String)
            Me._Salario = value.ToUpper
        End Set
    End Property
    Public Property Comissao() As String
        Get
            Return Me._Comissao
        End Get
        Set(ByVal value As String)
            Me._Comissao = value.ToUpper
        End Set
    End Property
    Public Property ValeTransp() As String
        Get
            Return Me._ValeTransp
        End Get
        Set(ByVal value As String)
            Me._ValeTransp = value.ToUpper
        End Set
    End Property
    Public Property Apelido() As String
        Get
            Return Me._apelido
        End Get
        Set(ByVal value As String)
            Me._apelido = value.ToUpper
        End Set
    End Property
    ''' <summary>
    ''' Email is the only setter that lower-cases its input; the others either upper-case it or
    ''' store it unchanged.
    ''' </summary>
    Public Property Email() As String
        Get
            Return Me._email
        End Get
        Set(ByVal value As String)
            Me._email = value.ToLower
        End Set
    End Property
    ''' <summary>
    ''' The schedule fields JornadaTrab, Horario1 to Horario3 and Almoco1 to Almoco3 keep their text
    ''' unchanged, and Gravar and Alterar write all of them.
    ''' </summary>
    Public Property JornadaTrab() As String
        Get
            Return Me._JornadaTrab
        End Get
        Set(ByVal value As String)
            Me._JornadaTrab = value
        End Set
    End Property
    Public Property Horario1() As String
        Get
            Return Me._horario1
        End Get
        Set(ByVal value As String)
            Me._horario1 = value
        End Set
    End Property
    Public Property Horario2() As String
        Get
            Return Me._horario2
        End Get
        Set(ByVal value As String)
            Me._horario2 = value
        End Set
    End Property
    Public Property Almoco1() As String
        Get
            Return Me._almoco1
        End Get
        Set(ByVal value As String)
            Me._almoco1 = value
        End Set
    End Property
    Public Property Almoco2() As String
        Get
            Return Me._almoco2
        End Get
        Set(ByVal value As String)
            Me._almoco2 = value
        End Set
    End Property
    Public Property Pai() As String
        Get
            Return Me._pai
        End Get
        Set(ByVal value As String)
            Me._pai = value.ToUpper
        End Set
    End Property
    Public Property Mae() As String
        Get
            Return Me._mae
        End Get
        Set(ByVal value As String)
            Me._mae = value.ToUpper
        End Set
    End Property
    ''' <summary>
    ''' qtdDep is stored as text, separately from the five numbered dependent slots. Gravar and
    ''' Alterar always write all five NomeDep, DataDep and ParDep values, whatever this count says.
    ''' </summary>
    Public Property qtdDep() As String
        Get
            Return Me._qtddep
        End Get
        Set(ByVal value As String)
            Me._qtddep = value.ToUpper
        End Set
    End Property
    Public Property NomeDep1() As String
        Get
            Return Me._Nomedep1
        End Get
        Set(ByVal value As String)
            Me._Nomedep1 = value.ToUpper
        End Set
    End Property
    Public Property NomeDep2() As String
        Get
            Return Me._Nomedep2
        End Get
        Set(ByVal value As String)
            Me._Nomedep2 = value.ToUpper
        End Set
    End Property
    Public Property NomeDep3() As String
        Get
            Return Me._Nomedep3
        End Get
        Set(ByVal value As String)
            Me._Nomedep3 = value.ToUpper
        End Set
    End Property
    Public Property NomeDep4() As String
        Get
            Return Me._Nomedep4
        End Get
        Set(ByVal value As String)
            Me._Nomedep4 = value.ToUpper
        End Set
    End Property
    Public Property NomeDep5() As String
        Get
            Return Me._Nomedep5
        End Get
        Set(ByVal value As String)
            Me._Nomedep5 = value.ToUpper
        End Set
    End Property
    ''' <summary>
    ''' The DataDep values are not case-folded, unlike the NomeDep and ParDep slots on either side
    ''' of them.
    ''' </summary>
    Public Property DataDep1() As String
        Get
            Return Me._Datadep1
        End Get
        Set(ByVal value As String)
            Me._Datadep1 = value
        End Set
    End Property
    Public Property DataDep2() As String
        Get
            Return Me._Datadep2
        End Get
        Set(ByVal value As String)
            Me._Datadep2 = value
        End Set
    End Property
    Public Property DataDep3() As String
        Get
            Return Me._Datadep3
        End Get
        Set(ByVal value As String)
            Me._Datadep3 = value
        End Set
    End Property
    Public Property DataDep4() As String
        Get
            Return Me._Datadep4
        End Get
        Set(ByVal value As String)
            Me._Datadep4 = value
        End Set
    End Property
    Public Property DataDep5() As String
        Get
            Return Me._Datadep5
        End Get
        Set(ByVal value As String)
            Me._Datadep5 = value
        End Set
    End Property
    Public Property ParDep1() As String
        Get
            Return Me._Pardep1
        End Get
        Set(ByVal value As String)
            Me._Pardep1 = value.ToUpper
        End Set
    End Property
    Public Property ParDep2() As String
        Get
            Return Me._Pardep2
        End Get
        Set(ByVal value As String)
            Me._Pardep2 = value.ToUpper
        End Set
    End Property
    Public Property ParDep3() As String
        Get
            Return Me._Pardep3
        End Get
        Set(ByVal value As String)
            Me._Pardep3 = value.ToUpper
        End Set
    End Property
    Public Property ParDep4() As String
        Get
            Return Me._Pardep4
        End Get
        Set(ByVal value As String)
            Me._Pardep4 = value.ToUpper
        End Set
    End Property
    Public Property ParDep5() As String
        Get
            Return Me._Pardep5
        End Get
        Set(ByVal value As String)
            Me._Pardep5 = value.ToUpper
        End Set
    End Property
    Public Property Observacao() As String
        Get
            Return Me._Observacao
        End Get
        Set(ByVal value As String)
            Me._Observacao = value.ToUpper
        End Set
    End Property
    Public Property Grau() As String
        Get
            Return Me._Grau
        End Get
        Set(ByVal value As String)
            Me._Grau = value.ToUpper
        End Set
    End Property
    Public Property Empresa() As String
        Get
            Return Me._Empresa
        End Get
        Set(ByVal value As String)
            Me._Empresa = value.ToUpper
        End Set
    End Property
    Public Property Estatus() As String
        Get
            Return Me._Estatus
        End Get
        Set(ByVal value As String)
            Me._Estatus = value.ToUpper
        End Set
    End Property
    Public Property Contrato() As String
        Get
            Return Me._Contrato
        End Get
        Set(ByVal value As String)
            Me._Contrato = value.ToUpper
        End Set
    End Property
    ''' <summary>
    ''' DataIni and DataFin set the range used by ListaCalcu, ListaDecimo, ListaDecimo2,
    ''' ListaCalcuG, LCalcuG13 and ListaBcoHor. Set both before calling any of these, because an
    ''' unset bound is compared as ''.
    ''' </summary>
    Public Property DataIni() As String
        Get
            Return Me._dataini
        End Get
        Set(ByVal value As String)
            Me._dataini = value
        End Set
    End Property
    Public Property DataFin() As String
        Get
            Return Me._datafin
        End Get
        Set(ByVal value As String)
            Me._datafin = value
        End Set
    End Property
    ''' <summary>
    ''' Totals for one employee from ContasFun. The query takes rows whose Codigo equals the trimmed
    ''' argument and whose datapgto lies in _dataini.._datafin, drops four named descricao values,
    ''' and sums ValorPgto per Descricao, Tipo and Comissao. For example, two rows with the same
    ''' Descricao, Tipo and Comissao and ValorPgto 100 and 50 come back as one row with Total 150.
    ''' </summary>
    Function ListaCalcu(ByRef strDescricao As String) As DataSet
        Dim sql As New Text.StringBuilder
        ' Tipo is aliased as T and Comissao as Perc, so consumers of the DataSet must use those
        ' column names.
        sql.Append(" SELECT  Descricao, Tipo as T, Comissao as Perc, sum(ValorPgto) as Total")
        sql.Append(" FROM ContasFun ")
        ' The four excluded descricao values are the ones ListaDecimo selects, so for a given
        ' employee and range a descricao lands in this result unless ListaDecimo claims it. Rows
        ' sort by Tipo, then Descricao.
        sql.Append(" WHERE Codigo = '" & SqlTexto(Trim(strDescricao)) & "' and datapgto >= '" & SqlTexto(_dataini) & "' and datapgto <= '" & SqlTexto(_datafin) & "' and descricao <> 'INSS S/13o Sal' and descricao <> '1a Parcela 13o Sal' and descricao <> '13o Salário' and descricao <> '1a Parcela Paga' group by Descricao, Tipo, Comissao order by tipo,descricao")
        Dim obj As New ClConBanco
        Return obj.RetornaDataSet(sql.ToString)
    End Function
    ''' <summary>
    ''' Counterpart to ListaCalcu for the same employee and range. It keeps only the four descricao
    ''' values ListaCalcu drops, plus 'Vendas' and 'Vendas Loja'. ListaCalcu does not exclude those
    ''' two, so Vendas totals appear in both results.
    ''' </summary>
    Function ListaDecimo(ByRef strDescricao As String) As DataSet
        Dim sql As New Text.StringBuilder
        sql.Append(" SELECT  Descricao, Tipo as T, Comissao as Perc, sum(ValorPgto) as Total")
        sql.Append(" FROM ContasFun ")
        sql.Append(" WHERE Codigo = '" & SqlTexto(Trim(strDescricao)) & "' and datapgto >= '" & SqlTexto(_dataini) & "' and datapgto <= '" & SqlTexto(_datafin) & "' and (descricao = 'INSS S/13o Sal' or descricao = '1a Parcela 13o Sal' or descricao = '13o Salário' or descricao = 'Vendas' or descricao = 'Vendas Loja'  or descricao = '1a Parcela Paga') group by Descricao, Tipo, Comissao order by tipo,descricao")
        Dim obj As New ClConBanco
        Return obj.RetornaDataSet(sql.ToString)
    End Function
    ''' <summary>
    ''' Same as ListaDecimo, except that '1a Parcela 13o Sal' is not in the accepted list. Rows with
    ''' that descricao therefore appear neither here nor in ListaCalcu.
    ''' </summary>
    Function ListaDecimo2(ByRef strDescricao As String) As DataSet
        Dim sql As New Text.StringBuilder
        sql.Append(" SELECT  Descricao, Tipo as T, Comissao as Perc, sum(ValorPgto) as Total")
        sql.Append(" FROM ContasFun ")
        sql.Append(" WHERE Codigo = '" & SqlTexto(Trim(strDescricao)) & "' and datapgto >= '" & SqlTexto(_dataini) & "' and datapgto <= '" & SqlTexto(_datafin) & "' and (descricao = 'INSS S/13o Sal'  or descricao = '13o Salário' or descricao = 'Vendas' or descricao = 'Vendas Loja'  or descricao = '1a Parcela Paga') group by Descricao, Tipo, Comissao order by tipo,descricao")
        Dim obj As New ClConBanco
        Return obj.RetornaDataSet(sql.ToString)
    End Function
    ''' <summary>
    ''' All-employee version of ListaCalcu. ContasFun is joined to Funcionario on codigo = cod_fun,
    ''' so ContasFun rows without a matching employee drop out. Totals are grouped per employee
    ''' code, name and company as well as per Descricao, Tipo and Comissao, and the largest Total
    ''' comes first.
    ''' </summary>
    Function ListaCalcuG(ByRef strDescricao As String) As DataSet
        Dim sql As New Text.StringBuilder
        sql.Append(" SELECT  ContasFun.Descricao, ContasFun.Codigo, ContasFun.Tipo as T, ContasFun.Comissao as Perc, sum(ContasFun.ValorPgto) as Total, Funcionario.Nome, Funcionario.Empresa")
        sql.Append(" FROM ContasFun, Funcionario ")
        ' The excluded descricao literals are written in upper case here. They match the
        ' mixed-case values used by ListaCalcu only when the database collation ignores case.
        sql.Append(" WHERE contasfun.codigo = funcionario.cod_fun and datapgto >= '" & SqlTexto(_dataini) & "' and datapgto <= '" & SqlTexto(_datafin) & "' and contasfun.descricao <> 'INSS S/13O SAL' and contasfun.descricao <> '1A PARCELA 13O SAL' and contasfun.descricao <> '13O SALÁRIO' and contasfun.descricao <> '1A PARCELA PAGA' group by ContasFun.Descricao, ContasFun.Codigo, ContasFun.Tipo, ContasFun.Comissao, Funcionario.Nome, Funcionario.Empresa order by total desc")
        Dim obj As New ClConBanco
        Return obj.RetornaDataSet(sql.ToString)
    End Function
    ''' <summary>
    ''' All-employee counterpart of ListaDecimo. It uses the same join and grouping as ListaCalcuG
    ''' and the same six accepted descricao values as ListaDecimo, with the largest Total first.
    ''' </summary>
    Function LCalcuG13(ByRef strDescricao As String) As DataSet
        Dim sql As New Text.StringBuilder
        sql.Append(" SELECT  ContasFun.Descricao, ContasFun.Codigo, ContasFun.Tipo as T, ContasFun.Comissao as Perc, sum(ContasFun.ValorPgto) as Total, Funcionario.Nome, Funcionario.Empresa")
        sql.Append(" FROM ContasFun, Funcionario ")
        sql.Append(" WHERE contasfun.codigo = funcionario.cod_fun and datapgto >= '" & SqlTexto(_dataini) & "' and datapgto <= '" & SqlTexto(_datafin) & "' and (contasfun.descricao = 'INSS S/13o Sal' or contasfun.descricao = '1a Parcela 13o Sal' or contasfun.descricao = '13o Salário' or contasfun.descricao = 'Vendas' or contasfun.descricao = 'Vendas Loja' or contasfun.descricao = '1a Parcela Paga') group by ContasFun.Descricao, ContasFun.Codigo, ContasFun.Tipo, ContasFun.Comissao, Funcionario.Nome, Funcionario.Empresa order by total desc")
        Dim obj As New ClConBanco
        Return obj.RetornaDataSet(sql.ToString)
    End Function
    ''' <summary>
    ''' Returns active rows (estatus 'A') whose Empresa equals the trimmed argument, ordered by
    ''' name, with Nome, cargo, salario, cod_fun and Registro.
    ''' </summary>
    Function ListaFolha(ByRef strDescricao As String) As DataSet
        Dim sql As New Text.StringBuilder
        sql.Append(" SELECT  Nome, cargo, salario,cod_fun, Registro ")
        sql.Append(" FROM Funcionario ")
        sql.Append(" WHERE Empresa = '" & SqlTexto(Trim(strDescricao)) & "' and estatus = 'A' order by nome")
        Dim obj As New ClConBanco
        Return obj.RetornaDataSet(sql.ToString)
    End Function
    ''' <summary>
    ''' Name-prefix search: the trimmed argument plus % is matched with LIKE, so 'MAR' finds 'MARIA'
    ''' and 'MARCOS', and an empty argument matches every non-null nome. The result is ordered by
    ''' name.
    ''' </summary>
    Function Lista(ByRef strDescricao As String) As DataSet
        Dim sql As New Text.StringBuilder
        sql.Append(" SELECT  Nome, Telefone, cargo, registro, ferias, cod_fun, salario ")
        sql.Append(" FROM Funcionario ")
        ' A non-empty _Empresa must match exactly. When it is empty, empresa LIKE '%' keeps every
        ' row with a non-null empresa. In both branches _Estatus is compared exactly, so it should
        ' be set too.
        If _Empresa.Length > 0 Then
            sql.Append(" WHERE nome like '" & SqlTexto(Trim(strDescricao)) & "%' and empresa = '" & SqlTexto(_Empresa) & "' and estatus = '" & SqlTexto(_Estatus) & "' order by nome")
        Else
            sql.Append(" WHERE nome like '" & SqlTexto(Trim(strDescricao)) & "%' and empresa like '" & SqlTexto(_Empresa) & "%' and estatus = '" & SqlTexto(_Estatus) & "' order by nome")
        End If
        Dim obj As New ClConBanco
        Return obj.RetornaDataSet(sql.ToString)
    End Function
    ''' <summary>
    ''' Returns rows whose atualizacao is on or after the trimmed argument, ordered by name,
    ''' including empresa and estatus so that both active and inactive rows can be told apart.
    ''' </summary>
    Function ListaAdm(ByRef strDescricao As String) As DataSet
        Dim sql As New Text.StringBuilder
        sql.Append(" SELECT  Nome, Apelido, cargo, registro, ferias, cod_fun, empresa, estatus ")
        sql.Append(" FROM Funcionario ")
        sql.Append(" WHERE atualizacao >='" & SqlTexto(Trim(strDescricao)) & "' order by nome")
        Dim obj As New ClConBanco
        Return obj.RetornaDataSet(sql.ToString)
    End Function
    ''' <summary>
    ''' Name-prefix search over active rows with controle 'R', showing registro + 44 as _1_Exp and
    ''' registro + 89 as _2_Exp. If registro is a datetime, adding a number adds that many days. The
    ''' result is ordered by registro.
    ''' </summary>
    Function ListaVExp(ByRef strDescricao As String) As DataSet
        Dim sql As New Text.StringBuilder
        sql.Append(" SELECT  Nome, cargo, registro, (registro + 44) as _1_Exp,  (registro + 89) as _2_Exp, cod_fun as Codigo")
        sql.Append(" FROM Funcionario ")
        ' A row stays while registro + 90 is on or after _data. The +65 test can only pass when
        ' the +90 test also does, so with registro at day D the row is listed until _data passes D
        ' + 90.
        sql.Append(" WHERE nome like '" & SqlTexto(Trim(strDescricao)) & "%' and (((registro + 65) >= '" & SqlTexto(_data) & "') or ((registro + 90) >= '" & SqlTexto(_data) & "'))  and estatus = 'A' and controle = 'R' order by registro")
        Dim obj As New ClConBanco
        Return obj.RetornaDataSet(sql.ToString)
    End Function
    ''' <summary>
    ''' Active rows with controle 'R', found by name prefix. The stored Ferias is shown as
    ''' Ult_Ferias and Ferias + 365 is shown under the name Ferias. The ORDER BY gives the same
    ''' order whether it resolves to the column or the alias, because the two differ by a constant.
    ''' </summary>
    Function ListaFerias(ByRef strDescricao As String) As DataSet
        Dim sql As New Text.StringBuilder
        sql.Append(" SELECT  Nome, cargo, Ferias as Ult_Ferias, (Ferias + 365) as Ferias, cod_fun as Codigo")
        sql.Append(" FROM Funcionario ")
        sql.Append(" WHERE nome like '" & SqlTexto(Trim(strDescricao)) & "%' and estatus = 'A'  and controle = 'R' order by Ferias")
        Dim obj As New ClConBanco
        Return obj.RetornaDataSet(sql.ToString)
    End Function
    ''' <summary>
    ''' Active rows with controle 'R' whose exame + 345 is on or before _data, with exame + 365
    ''' shown as Prox. With exame at day D, a row appears once _data reaches D + 345, 20 units
    ''' before Prox, and keeps appearing after Prox passes. Rows are ordered by exame.
    ''' </summary>
    Function ListaExaMed(ByRef strDescricao As String) As DataSet
        Dim sql As New Text.StringBuilder
        sql.Append(" SELECT  Nome, cargo, Exame, (Exame + 365) as Prox, cod_fun as Codigo")
        sql.Append(" FROM Funcionario ")
        sql.Append(" WHERE nome like '" & SqlTexto(Trim(strDescricao)) & "%' and (exame + 345) <= '" & SqlTexto(_data) & "' and estatus = 'A'  and controle = 'R' order by exame")
        Dim obj As New ClConBanco
        Return obj.RetornaDataSet(sql.ToString)
    End Function
    ''' <summary>
    ''' Same as ListaExaMed, but with 730 and 710, which keeps the same 20-unit lead before Prox.
    ''' </summary>
    Function ListaExaMed2(ByRef strDescricao As String) As DataSet
        Dim sql As New Text.StringBuilder
        sql.Append(" SELECT  Nome, cargo, Exame, (Exame + 730) as Prox, cod_fun as Codigo")
        sql.Append(" FROM Funcionario ")
        sql.Append(" WHERE nome like '" & SqlTexto(Trim(strDescricao)) & "%' and (exame + 710) <= '" & SqlTexto(_data) & "' and estatus = 'A'  and controle = 'R' order by exame")
        Dim obj As New ClConBanco
        Return obj.RetornaDataSet(sql.ToString)
    End Function
    ''' <summary>
    ''' Returns Nome, Bairro and Telefone for names starting with the trimmed argument, across every
    ''' estatus. There is no ORDER BY, so row order is whatever the database returns.
    ''' </summary>
    Function Lista2(ByRef strDescricao As String) As DataSet
        Dim sql As New Text.StringBuilder
        sql.Append(" SELECT  Nome, Bairro, Telefone ")
        sql.Append(" FROM Funcionario ")
        sql.Append(" WHERE Nome like '" & SqlTexto(Trim(strDescricao)) & "%'")
        Dim obj As New ClConBanco
        Return obj.RetornaDataSet(sql.ToString)
    End Function
    ''' <summary>
    ''' Name-prefix search across all rows regardless of estatus, showing cod_fun as Codigo, ordered
    ''' by name.
    ''' </summary>
    Function Lista3(ByRef strDescricao As String) As DataSet
        Dim sql As New Text.StringBuilder
        sql.Append(" SELECT  Nome, cargo, Apelido, cod_fun as Codigo")
        sql.Append(" FROM Funcionario ")
        sql.Append(" WHERE nome like '" & SqlTexto(Trim(strDescricao)) & "%' order by nome")
        Dim obj As New ClConBanco
        Return obj.RetornaDataSet(sql.ToString)
    End Function
    ''' <summary>
    ''' Name-prefix search over ValeTransp, ordered by name. cod_vt is shown as codigo, the key used
    ''' by AlterarVt, ExcluirVT and ListarVale.
    ''' </summary>
    Function ListaVt(ByRef strDescricao As String) As DataSet
        Dim sql As New Text.StringBuilder
        sql.Append(" SELECT  Nome, valor, cod_vt as codigo ")
        sql.Append(" FROM valetransp ")
        sql.Append(" WHERE nome like '" & SqlTexto(Trim(strDescricao)) & "%' order by nome")
        Dim obj As New ClConBanco
        Return obj.RetornaDataSet(sql.ToString)
    End Function
    ''' <summary>
    ''' Lists employees whose tipovt equals the trimmed argument, each paired with the filiais row
    ''' whose cod_fil equals its empresa. The Empresa column shows filiais.nomefantasia, and
    ''' employees with no matching filial are dropped by the join.
    ''' </summary>
    Function ListaVtFun(ByRef strDescricao As String) As DataSet
        Dim sql As New Text.StringBuilder
        sql.Append(" SELECT  funcionario.Nome, funcionario.Cargo, filiais.nomefantasia as Empresa ")
        sql.Append(" FROM funcionario, filiais ")
        sql.Append(" WHERE funcionario.tipovt = '" & SqlTexto(Trim(strDescricao)) & "' and funcionario.empresa = filiais.cod_fil order by nome")
        Dim obj As New ClConBanco
        Return obj.RetornaDataSet(sql.ToString)
    End Function
    ''' <summary>
    ''' Returns one row per active BcoHoras entry of employee codigo (the trimmed argument) dated
    ''' within _dataini.._datafin, ordered by date. Each time shows as Entrada, Intervalo (in the
    ''' form 'hh:mm as hh:mm') and Saida.
    ''' </summary>
    Function ListaBcoHor(ByRef strDescricao As String) As DataSet
        Dim sql As New Text.StringBuilder
        ' Each hour or minute goes through STR(x,2,2), LTRIM, a '0' prefix and RIGHT(...,2), so 8
        ' and 5 become '08:05' and 14 and 30 become '14:30'. Dif is ((horsai - horent) * 60 +
        ' (minsai - minent)) / 60 - 8. For example, 08:00 to 17:30 gives 570 / 60 - 8 = 1.50. The
        ' interval times are shown but do not enter Dif.
        sql.Append(" select BcoHoras.Data, right('0'+ltrim(str(horent,2,2)),2)+':'+right('0'+ltrim(str(minent,2,2)),2) as Entrada, right('0'+ltrim(str(horient,2,2)),2)+':'+right('0'+ltrim(str(minient,2,2)),2) +' as '+right('0'+ltrim(str(HorISai,2,2)),2) +':'+right('0'+ltrim(str(MinISai,2,2)),2) as Intervalo, right('0'+ltrim(str(horsai,2,2)),2)+':'+right('0'+ltrim(str(minsai,2,2)),2) as Saida, convert(decimal(10,2),(((convert(decimal(10,2),(horsai - horent)) * 60) + convert(decimal(10,2),(minsai - minent)))/60)-8) as Dif, Classificacao,BcoHoras.Estatus as St ")
        sql.Append(" FROM Bcohoras ")
        ' Only estatus 'A' rows are listed. AltLanBcoHor and AltRegBcoHor can set another estatus
        ' by sequencia, which takes an entry out of this view.
        sql.Append(" WHERE codigo = '" & SqlTexto(Trim(strDescricao)) & "' and estatus = 'A' and data >= '" & SqlTexto(_dataini) & "' and data <= '" & SqlTexto(_datafin) & "'  order by Data")
        Dim obj As New ClConBanco
        Return obj.RetornaDataSet(sql.ToString)
    End Function
    ''' <summary>
    ''' Returns entries of all employees, or of one company when _Empresa is non-empty, dated from
    ''' the trimmed argument up to _data inclusive, newest first. Each entry is joined to
    ''' Funcionario on codigo = cod_fun to show the name. Unlike ListaBcoHor, every estatus is
    ''' listed, and Usuario and Sequencia (as Seq), the key the update methods match, are returned.
    ''' </summary>
    Function ListaBcoHorP(ByRef strDescricao As String) As DataSet
        Dim sql As New Text.StringBuilder
        sql.Append(" select BcoHoras.Data, right('0'+ltrim(str(horent,2,2)),2)+':'+right('0'+ltrim(str(minent,2,2)),2) as Entrada, right('0'+ltrim(str(horient,2,2)),2)+':'+right('0'+ltrim(str(minient,2,2)),2) +' as '+right('0'+ltrim(str(HorISai,2,2)),2) +':'+right('0'+ltrim(str(MinISai,2,2)),2) as Intervalo, right('0'+ltrim(str(horsai,2,2)),2)+':'+right('0'+ltrim(str(minsai,2,2)),2) as Saida, Funcionario.Nome, BcoHoras.Estatus as St, BcoHoras.Usuario, BcoHoras.Sequencia as Seq")
        sql.Append(" from BcoHoras,Funcionario ")
        ' In VB, _Empresa = "" is also true when _Empresa is Nothing, so leaving the company unset
        ' lists every employee.
        If _Empresa = "" Then
            sql.Append(" WHERE BcoHoras.Data >= '" & SqlTexto(Trim(strDescricao)) & "' and BcoHoras.Data <= '" & SqlTexto(_data) & "' and BcoHoras.Codigo = Funcionario.cod_fun order by BcoHoras.Data Desc")
        Else
            sql.Append(" WHERE BcoHoras.Data >= '" & SqlTexto(Trim(strDescricao)) & "' and BcoHoras.Data <= '" & SqlTexto(_data) & "' and BcoHoras.Codigo = Funcionario.cod_fun and Funcionario.Empresa = '" & SqlTexto(_Empresa) & "' order by BcoHoras.Data Desc")
        End If
        Dim obj As New ClConBanco
        Return obj.RetornaDataSet(sql.ToString)
    End Function
    ''' <summary>
    ''' Returns every BcoHoras row, with no filter and no ORDER BY, showing the count columns Tipo,
    ''' Dias, Horas and Minutos together with the sequence.
    ''' </summary>
    Function ListaBcoHorLj(ByRef strDescricao As String) As DataSet
        Dim sql As New Text.StringBuilder
        sql.Append(" select Codigo, Data, Tipo as Tp, Dias,  Horas, Minutos as Min, Usuario, Classificacao, Motivo, Sequencia as Seq")
        sql.Append(" FROM Bcohoras ")
        Dim obj As New ClConBanco
        Return obj.RetornaDataSet(sql.ToString)
    End Function
    ''' <summary>
    ''' Returns active BcoHoras rows dated on or after the trimmed argument, unordered. The raw hour
    ''' and minute columns come back as stored, the same columns that GravarHor and AltRegBcoHor
    ''' write.
    ''' </summary>
    Function LstBcoHorLj(ByRef strDescricao As String) As DataSet
        Dim sql As New Text.StringBuilder
        sql.Append(" select Codigo, Data, Tipo as Tp, Dias, HorEnt, Minent,  HorSai, MinSai,  HorIEnt, MinIent,  HorISai, MinISai, Usuario, Classificacao, Motivo, Sequencia as Seq")
        sql.Append(" FROM Bcohoras ")
        sql.Append(" WHERE Data >= '" & SqlTexto(Trim(strDescricao)) & "' and estatus = 'A'")
        Dim obj As New ClConBanco
        Return obj.RetornaDataSet(sql.ToString)
    End Function
    ''' <summary>
    ''' Deletes the Funcionario row whose cod_fun equals the trimmed argument. The argument, not the
    ''' Cod_Fun property, selects the row.
    ''' </summary>
    Sub Excluir(ByVal Nome As String)
        Dim sql As New Text.StringBuilder
        sql.Append(" DELETE FROM Funcionario ")
        sql.Append(" WHERE Cod_Fun = '" & SqlTexto(Trim(Nome)) & "'")
        Dim obj As New ClConBanco
        obj.ExecutaComando(sql.ToString)
    End Sub
    ''' <summary>
    ''' Deletes the ValeTransp row whose cod_vt equals the trimmed argument.
    ''' </summary>
    Sub ExcluirVT(ByVal Nome As String)
        Dim sql As New Text.StringBuilder
        sql.Append(" DELETE FROM ValeTransp ")
        sql.Append(" WHERE Cod_Vt = '" & SqlTexto(Trim(Nome)) & "'")
        Dim obj As New ClConBanco
        obj.ExecutaComando(sql.ToString)
    End Sub
    ''' <summary>
    ''' Inserts a Funcionario row from the fields. The column list and the VALUES list are matched
    ''' by position, so adding or moving a column means editing both lists at the same place.
    ''' cod_fun is not among the columns written, and unset fields insert '' rather than NULL.
    ''' </summary>
    Sub Gravar()
        Dim sql As New Text.StringBuilder
        sql.Append(" INSERT INTO Funcionario ")
        sql.Append(" ( ")
        sql.Append(" Nome ")
        sql.Append(", Sexo ")
        sql.Append(", nascimento ")
        sql.Append(", cpf ")
        sql.Append(", endereco ")
        sql.Append(", bairro ")
        sql.Append(", cidade ")
        sql.Append(", estado ")
        sql.Append(", cep ")
        sql.Append(", telefone ")
        sql.Append(", email ")
        sql.Append(", celular ")
        sql.Append(", cargo ")
        sql.Append(", observacao ")
        sql.Append(", data ")
        sql.Append(", rg ")
        sql.Append(", pis ")
        sql.Append(", registro ")
        sql.Append(", ferias ")
        sql.Append(", apelido ")
        sql.Append(", salario ")
        sql.Append(", estatus ")
        sql.Append(", nomedep1 ")
        sql.Append(", nomedep2 ")
        sql.Append(", nomedep3 ")
        sql.Append(", nomedep4 ")
        sql.Append(", nomedep5 ")
        sql.Append(", datadep1 ")
        sql.Append(", datadep2 ")
        sql.Append(", datadep3 ")
        sql.Append(", datadep4 ")
        sql.Append(", datadep5 ")
        sql.Append(", pardep1 ")
        sql.Append(", pardep2 ")
        sql.Append(", pardep3 ")
        sql.Append(", pardep4 ")
        sql.Append(", pardep5 ")
        sql.Append(", grau ")
        sql.Append(", empresa ")
        sql.Append(", contrato ")
        sql.Append(", pai ")
        sql.Append(", mae ")
        sql.Append(", jornadatrab ")
        sql.Append(", horario1 ")
        sql.Append(", almoco1 ")
        sql.Append(", horario2 ")
        sql.Append(", almoco2 ")
        sql.Append(", horario3 ")
        sql.Append(", almoco3 ")
        sql.Append(", valetransp ")
        sql.Append(", localnasc ")
        sql.Append(", tiporem ")
        sql.Append(", cnh ")
        sql.Append(", vencnh ")
        sql.Append(", ctps ")
        sql.Append(", serie ")
        sql.Append(", qtddep ")
        sql.Append(", comissao ")
        sql.Append(", estciv ")
        sql.Append(", titulo ")
        ' The columns reservista here, and CategoRese and datapis further down, take _Reserv,
        ' _Categoria and _CadPis, whose field names differ from the column names.
        sql.Append(", reservista ")
        sql.Append(", tipovt ")
        sql.Append(", controle ")
        sql.Append(", exame ")
        sql.Append(", zona ")
        sql.Append(", secao ")
        sql.Append(", CategoRese ")
        sql.Append(", datarg ")
        sql.Append(", datapis ")
        sql.Append(", referencia ")
        sql.Append(", atualizacao ")
        sql.Append(", demissao ")
        sql.Append(" ) ")
        ' Each value below lines up one for one with the column named at the same position in the
        ' list above.
        sql.Append(" VALUES ( ")
        sql.Append(" '" & SqlTexto(_Nome) & "'")
        sql.Append(", '" & SqlTexto(_sexo) & "' ")
        sql.Append(", '" & SqlTexto(_nascimento) & "' ")
        sql.Append(", '" & SqlTexto(_cpf) & "' ")
        sql.Append(", '" & SqlTexto(_endereco) & "' ")
        sql.Append(", '" & SqlTexto(_bairro) & "' ")
        sql.Append(", '" & SqlTexto(_cidade) & "' ")
        sql.Append(", '" & SqlTexto(_estado) & "' ")
        sql.Append(", '" & SqlTexto(_cep) & "' ")
        sql.Append(", '" & SqlTexto(_telefone) & "' ")
        sql.Append(", '" & SqlTexto(_email) & "' ")
        sql.Append(", '" & SqlTexto(_celular) & "' ")
        sql.Append(", '" & SqlTexto(_cargo) & "' ")
        sql.Append(", '" & SqlTexto(_Observacao) & "' ")
        sql.Append(", '" & SqlTexto(_data) & "' ")
        sql.Append(", '" & SqlTexto(_rg) & "' ")
        sql.Append(", '" & SqlTexto(_pis) & "' ")
        sql.Append(", '" & SqlTexto(_registro) & "' ")
        sql.Append(", '" & SqlTexto(_ferias) & "' ")
        sql.Append(", '" & SqlTexto(_apelido) & "' ")
        sql.Append(", '" & SqlTexto(_Salario) & "' ")
        sql.Append(", '" & SqlTexto(_Estatus) & "' ")
        sql.Append(", '" & SqlTexto(_Nomedep1) & "' ")
        sql.Append(", '" & SqlTexto(_Nomedep2) & "' ")
        sql.Append(", '" & SqlTexto(_Nomedep3) & "' ")
        sql.Append(", '" & SqlTexto(_Nomedep4) & "' ")
        sql.Append(", '" & SqlTexto(_Nomedep5) & "' ")
        sql.Append(", '" & SqlTexto(_Datadep1) & "' ")
        sql.Append(", '" & SqlTexto(_Datadep2) & "' ")
        sql.Append(", '" & SqlTexto(_Datadep3) & "' ")
        sql.Append(", '" & SqlTexto(_Datadep4) & "' ")
        sql.Append(", '" & SqlTexto(_Datadep5) & "' ")
        sql.Append(", '" & SqlTexto(_Pardep1) & "' ")
        sql.Append(", '" & SqlTexto(_Pardep2) & "' ")
        sql.Append(", '" & SqlTexto(_Pardep3) & "' ")
        sql.Append(", '" & SqlTexto(_Pardep4) & "' ")
        sql.Append(", '" & SqlTexto(_Pardep5) & "' ")
        sql.Append(", '" & SqlTexto(_Grau) & "' ")
        sql.Append(", '" & SqlTexto(_Empresa) & "' ")
        sql.Append(", '" & SqlTexto(_Contrato) & "' ")
        sql.Append(", '" & SqlTexto(_pai) & "' ")
        sql.Append(", '" & SqlTexto(_mae) & "' ")
        sql.Append(", '" & SqlTexto(_JornadaTrab) & "' ")
        sql.Append(", '" & SqlTexto(_horario1) & "' ")
        sql.Append(", '" & SqlTexto(_almoco1) & "' ")
        sql.Append(", '" & SqlTexto(_horario2) & "' ")
        sql.Append(", '" & SqlTexto(_almoco2) & "' ")
        sql.Append(", '" & SqlTexto(_Horario3) & "' ")
        sql.Append(", '" & SqlTexto(_Almoco3) & "' ")
        sql.Append(", '" & SqlTexto(_ValeTransp) & "' ")
        sql.Append(", '" & SqlTexto(_localnasc) & "' ")
        sql.Append(", '" & SqlTexto(_tiporem) & "' ")
        sql.Append(", '" & SqlTexto(_cnh) & "' ")
        sql.Append(", '" & SqlTexto(_vencnh) & "' ")
        sql.Append(", '" & SqlTexto(_ctps) & "' ")
        sql.Append(", '" & SqlTexto(_serie) & "' ")
        sql.Append(", '" & SqlTexto(_qtddep) & "' ")
        sql.Append(", '" & SqlTexto(_Comissao) & "' ")
        sql.Append(", '" & SqlTexto(_estciv) & "' ")
        sql.Append(", '" & SqlTexto(_Titulo) & "' ")
        sql.Append(", '" & SqlTexto(_Reserv) & "' ")
        sql.Append(", '" & SqlTexto(_TipoVt) & "' ")
        sql.Append(", '" & SqlTexto(_Controle) & "' ")
        sql.Append(", '" & SqlTexto(_Exame) & "' ")
        sql.Append(", '" & SqlTexto(_Zona) & "' ")
        sql.Append(", '" & SqlTexto(_Secao) & "' ")
        sql.Append(", '" & SqlTexto(_Categoria) & "' ")
        sql.Append(", '" & SqlTexto(_DataRg) & "' ")
        sql.Append(", '" & SqlTexto(_CadPis) & "' ")
        sql.Append(", '" & SqlTexto(_Referencia) & "' ")
        sql.Append(", '" & SqlTexto(_Atualizacao) & "' ")
        sql.Append(", '" & SqlTexto(_Demissao) & "' ")
        sql.Append(" ); ")
        Dim obj As New ClConBanco
        obj.ExecutaComando(sql.ToString)
    End Sub
    ''' <summary>
    ''' Inserts a short Funcionario row with six columns. _Cod_Fun goes into referencia, the column
    ''' that AltAdm and ListarFunAdm later match, so Cod_Fun must hold that reference value before
    ''' this call.
    ''' </summary>
    Sub GravAdm()
        Dim sql As New Text.StringBuilder
        sql.Append(" INSERT INTO Funcionario ")
        sql.Append(" ( ")
        sql.Append(" Nome ")
        sql.Append(", apelido ")
        sql.Append(", estatus ")
        sql.Append(", empresa ")
        sql.Append(", referencia ")
        sql.Append(", sexo ")
        sql.Append(" ) ")
        sql.Append(" VALUES ( ")
        sql.Append(" '" & SqlTexto(_Nome) & "'")
        sql.Append(", '" & SqlTexto(_apelido) & "' ")
        sql.Append(", '" & SqlTexto(_Estatus) & "' ")
        sql.Append(", '" & SqlTexto(_Empresa) & "' ")
        ' This sixth value fills referencia, not cod_fun.
        sql.Append(", '" & SqlTexto(_Cod_Fun) & "' ")
        sql.Append(", '" & SqlTexto(_sexo) & "' ")
        sql.Append(" ); ")
        Dim obj As New ClConBanco
        obj.ExecutaComando(sql.ToString)
    End Sub
    ''' <summary>
    ''' Inserts a ValeTransp row with only Nome and Valor. cod_vt is not supplied here, and
    ''' AlterarVt and ExcluirVT later use it as the key.
    ''' </summary>
    Sub GravarVt()
        Dim sql As New Text.StringBuilder
        sql.Append(" INSERT INTO ValeTransp ")
        sql.Append(" ( ")
        sql.Append(" Nome ")
        sql.Append(", valor ")
        sql.Append(" ) ")
        sql.Append(" VALUES ( ")
        sql.Append(" '" & SqlTexto(_Nome) & "'")
        sql.Append(", '" & SqlTexto(_Valor) & "' ")
        sql.Append(" ); ")
        Dim obj As New ClConBanco
        obj.ExecutaComando(sql.ToString)
    End Sub
    ''' <summary>
    ''' Rewrites nearly every column of the Funcionario row whose cod_fun equals Cod_Fun. Every
    ''' property should be loaded first, because an unset field is written as '' and overwrites the
    ''' stored value. The data column is not in the SET list, so the value written by Gravar stays.
    ''' </summary>
    Sub Alterar()
        Dim sql As New Text.StringBuilder
        sql.Append(" UPDATE Funcionario ")
        sql.Append(" SET ")
        sql.Append(" nome = '" & SqlTexto(_Nome) & "' ")
        sql.Append(", Telefone = '" & SqlTexto(_telefone) & "' ")
        sql.Append(", endereco = '" & SqlTexto(_endereco) & "' ")
        sql.Append(", Bairro = '" & SqlTexto(_bairro) & "' ")
        sql.Append(", cidade = '" & SqlTexto(_cidade) & "' ")
        sql.Append(", observacao = '" & SqlTexto(_Observacao) & "' ")
        sql.Append(", email = '" & SqlTexto(_email) & "' ")
        sql.Append(", cep = '" & SqlTexto(_cep) & "' ")
        sql.Append(", celular = '" & SqlTexto(_celular) & "' ")
        sql.Append(", cpf = '" & SqlTexto(_cpf) & "' ")
        sql.Append(", nascimento = '" & SqlTexto(_nascimento) & "' ")
        sql.Append(", rg = '" & SqlTexto(_rg) & "' ")
        sql.Append(", pis = '" & SqlTexto(_pis) & "' ")
        sql.Append(", ctps = '" & SqlTexto(_ctps) & "' ")
        sql.Append(", serie = '" & SqlTexto(_serie) & "' ")
        sql.Append(", registro = '" & SqlTexto(_registro) & "' ")
        sql.Append(", ferias = '" & SqlTexto(_ferias) & "' ")
        sql.Append(", apelido = '" & SqlTexto(_apelido) & "' ")
        sql.Append(", cargo = '" & SqlTexto(_cargo) & "' ")
        sql.Append(", salario = '" & SqlTexto(_Salario) & "' ")
        sql.Append(", estatus = '" & SqlTexto(_Estatus) & "' ")
        sql.Append(", nomedep1 = '" & SqlTexto(_Nomedep1) & "' ")
        sql.Append(", nomedep2 = '" & SqlTexto(_Nomedep2) & "' ")
        sql.Append(", nomedep3 = '" & SqlTexto(_Nomedep3) & "' ")
        sql.Append(", nomedep4 = '" & SqlTexto(_Nomedep4) & "' ")
        sql.Append(", nomedep5 = '" & SqlTexto(_Nomedep5) & "' ")
        sql.Append(", datadep1 = '" & SqlTexto(_Datadep1) & "' ")
        sql.Append(", datadep2 = '" & SqlTexto(_Datadep2) & "' ")
        sql.Append(", datadep3 = '" & SqlTexto(_Datadep3) & "' ")
        sql.Append(", datadep4 = '" & SqlTexto(_Datadep4) & "' ")
        sql.Append(", datadep5 = '" & SqlTexto(_Datadep5) & "' ")
        sql.Append(", pardep1 = '" & SqlTexto(_Pardep1) & "' ")
        sql.Append(", pardep2 = '" & SqlTexto(_Pardep2) & "' ")
        sql.Append(", pardep3 = '" & SqlTexto(_Pardep3) & "' ")
        sql.Append(", pardep4 = '" & SqlTexto(_Pardep4) & "' ")
        sql.Append(", pardep5 = '" & SqlTexto(_Pardep5) & "' ")
        sql.Append(", pai = '" & SqlTexto(_pai) & "' ")
        sql.Append(", mae = '" & SqlTexto(_mae) & "' ")
        sql.Append(", jornadatrab = '" & SqlTexto(_JornadaTrab) & "' ")
        sql.Append(", horario1 = '" & SqlTexto(_horario1) & "' ")
        sql.Append(", horario2 = '" & SqlTexto(_horario2) & "' ")
        sql.Append(", horario3 = '" & SqlTexto(_Horario3) & "' ")
        sql.Append(", almoco1 = '" & SqlTexto(_almoco1) & "' ")
        sql.Append(", almoco2 = '" & SqlTexto(_almoco2) & "' ")
        sql.Append(", almoco3 = '" & SqlTexto(_Almoco3) & "' ")
        sql.Append(", localnasc = '" & SqlTexto(_localnasc) & "' ")
        sql.Append(", titulo = '" & SqlTexto(_Titulo) & "' ")
        sql.Append(", reservista = '" & SqlTexto(_Reserv) & "' ")
        sql.Append(", valetransp = '" & SqlTexto(_ValeTransp) & "' ")
        sql.Append(", estciv = '" & SqlTexto(_estciv) & "' ")
        sql.Append(", empresa = '" & SqlTexto(_Empresa) & "' ")
        sql.Append(", contrato = '" & SqlTexto(_Contrato) & "' ")
        sql.Append(", tipovt = '" & SqlTexto(_TipoVt) & "' ")
        sql.Append(", controle = '" & SqlTexto(_Controle) & "' ")
        sql.Append(", exame = '" & SqlTexto(_Exame) & "' ")
        sql.Append(", grau = '" & SqlTexto(_Grau) & "' ")
        sql.Append(", zona = '" & SqlTexto(_Zona) & "' ")
        sql.Append(", secao = '" & SqlTexto(_Secao) & "' ")
        sql.Append(", categorese = '" & SqlTexto(_Categoria) & "' ")
        sql.Append(", datarg = '" & SqlTexto(_DataRg) & "' ")
        sql.Append(", datapis = '" & SqlTexto(_CadPis) & "' ")
        sql.Append(", cnh = '" & SqlTexto(_cnh) & "' ")
        sql.Append(", estado = '" & SqlTexto(_estado) & "' ")
        sql.Append(", sexo = '" & SqlTexto(_sexo) & "' ")
        sql.Append(", tiporem = '" & SqlTexto(_tiporem) & "' ")
        sql.Append(", vencnh = '" & SqlTexto(_vencnh) & "' ")
        sql.Append(", qtddep = '" & SqlTexto(_qtddep) & "' ")
        sql.Append(", comissao = '" & SqlTexto(_Comissao) & "' ")
        sql.Append(", referencia = '" & SqlTexto(_Referencia) & "' ")
        sql.Append(", atualizacao = '" & SqlTexto(_Atualizacao) & "' ")
        sql.Append(", demissao = '" & SqlTexto(_Demissao) & "' ")
        sql.Append(" WHERE ")
        ' If Cod_Fun is unset, the condition becomes cod_fun = '' and updates only rows with that
        ' exact value.
        sql.Append(" cod_fun = '" & SqlTexto(_Cod_Fun) & "' ")
        Dim obj As New ClConBanco
        obj.ExecutaComando(sql.ToString)
    End Sub
    ''' <summary>
    ''' Updates nome, apelido, estatus and empresa on every row whose referencia equals Cod_Fun, the
    ''' pairing GravAdm set up. If several rows share that referencia, all of them change.
    ''' </summary>
    Sub AltAdm()
        Dim sql As New Text.StringBuilder
        sql.Append(" UPDATE Funcionario ")
        sql.Append(" SET ")
        sql.Append(" nome = '" & SqlTexto(_Nome) & "' ")
        sql.Append(", apelido = '" & SqlTexto(_apelido) & "' ")
        sql.Append(", estatus = '" & SqlTexto(_Estatus) & "' ")
        sql.Append(", empresa = '" & SqlTexto(_Empresa) & "' ")
        sql.Append(" WHERE ")
        sql.Append(" referencia = '" & SqlTexto(_Cod_Fun) & "' ")
        Dim obj As New ClConBanco
        obj.ExecutaComando(sql.ToString)
    End Sub
    ''' <summary>
    ''' Updates the name and value of the ValeTransp row whose cod_vt equals Codigo. Valor is stored
    ''' as it was set, with no case change.
    ''' </summary>
    Sub AlterarVt()
        Dim sql As New Text.StringBuilder
        sql.Append(" UPDATE valetransp ")
        sql.Append(" SET ")
        sql.Append(" nome = '" & SqlTexto(_Nome) & "' ")
        sql.Append(", valor = '" & SqlTexto(_Valor) & "' ")
        sql.Append(" WHERE ")
        sql.Append(" cod_vt = '" & SqlTexto(_Codigo) & "' ")
        Dim obj As New ClConBanco
        obj.ExecutaComando(sql.ToString)
    End Sub
    ''' <summary>
    ''' Sets estatus and usuario on BcoHoras rows whose sequencia equals Sequencia. Any estatus
    ''' other than 'A' drops the entry from ListaBcoHor and LstBcoHorLj, while ListaBcoHorP still
    ''' lists it.
    ''' </summary>
    Sub AltLanBcoHor()
        Dim sql As New Text.StringBuilder
        sql.Append(" UPDATE BcoHoras ")
        sql.Append(" SET ")
        sql.Append(" estatus = '" & SqlTexto(_Estatus) & "' ")
        sql.Append(", usuario = '" & SqlTexto(_Usuario) & "' ")
        sql.Append(" WHERE ")
        sql.Append(" sequencia = '" & SqlTexto(_Sequencia) & "' ")
        Dim obj As New ClConBanco
        obj.ExecutaComando(sql.ToString)
    End Sub
    ''' <summary>
    ''' Inserts one BcoHoras entry from the count, hour and minute fields, with codigo from Codigo,
    ''' SeqVen from Sequencia, Confirma from Controle and usuario from Usuario. estatus and
    ''' sequencia are not among the columns written.
    ''' </summary>
    Sub GravarHor()
        Dim sql As New Text.StringBuilder
        sql.Append(" INSERT INTO BcoHoras ")
        sql.Append(" ( ")
        sql.Append(" Data ")
        sql.Append(", codigo ")
        sql.Append(", tipo ")
        sql.Append(", dias ")
        sql.Append(", horas ")
        sql.Append(", minutos ")
        sql.Append(", horEnt ")
        sql.Append(", minEnt ")
        sql.Append(", horSai ")
        sql.Append(", minSai ")
        sql.Append(", horiEnt ")
        sql.Append(", miniEnt ")
        sql.Append(", horiSai ")
        sql.Append(", miniSai ")
        sql.Append(", classificacao ")
        sql.Append(", motivo ")
        sql.Append(", usuario ")
        sql.Append(", SeqVen ")
        sql.Append(", Confirma ")
        sql.Append(", Registro ")
        sql.Append(" ) ")
        sql.Append(" VALUES ( ")
        sql.Append(" '" & SqlTexto(_data) & "' ")
        sql.Append(", '" & SqlTexto(_Codigo) & "' ")
        sql.Append(", '" & SqlTexto(_Tipo) & "' ")
        sql.Append(", '" & SqlTexto(_Dias) & "' ")
        sql.Append(", '" & SqlTexto(_Horas) & "' ")
        sql.Append(", '" & SqlTexto(_Minutos) & "' ")
        sql.Append(", '" & SqlTexto(_HorEnt) & "' ")
        sql.Append(", '" & SqlTexto(_MinEnt) & "' ")
        sql.Append(", '" & SqlTexto(_HorSai) & "' ")
        sql.Append(", '" & SqlTexto(_MinSai) & "' ")
        sql.Append(", '" & SqlTexto(_HorIEnt) & "' ")
        sql.Append(", '" & SqlTexto(_MinIEnt) & "' ")
        sql.Append(", '" & SqlTexto(_HorISai) & "' ")
        sql.Append(", '" & SqlTexto(_MinISai) & "' ")
        sql.Append(", '" & SqlTexto(_Classificacao) & "' ")
        sql.Append(", '" & SqlTexto(_Motivo) & "' ")
        sql.Append(", '" & SqlTexto(_Usuario) & "' ")
        sql.Append(", '" & SqlTexto(_Sequencia) & "' ")
        sql.Append(", '" & SqlTexto(_Controle) & "' ")
        ' Registro is stamped with the database server's clock at insert time, not with a value
        ' from the client.
        sql.Append(", GETDATE() ")
        sql.Append(" ); ")
        Dim obj As New ClConBanco
        obj.ExecutaComando(sql.ToString)
    End Sub
    ''' <summary>
    ''' Rewrites classificacao, all eight hour and minute columns and estatus of the entry whose
    ''' sequencia equals Sequencia. Each field should be set first, because any unset one becomes
    ''' ''.
    ''' </summary>
    Sub AltRegBcoHor()
        Dim sql As New Text.StringBuilder
        sql.Append(" UPDATE BcoHoras ")
        sql.Append(" SET ")
        sql.Append(" classificacao = '" & SqlTexto(_Classificacao) & "' ")
        sql.Append(", horent = '" & SqlTexto(_HorEnt) & "' ")
        sql.Append(", minent = '" & SqlTexto(_MinEnt) & "' ")
        sql.Append(", horient = '" & SqlTexto(_HorIEnt) & "' ")
        sql.Append(", minient = '" & SqlTexto(_MinIEnt) & "' ")
        sql.Append(", horisai = '" & SqlTexto(_HorISai) & "' ")
        sql.Append(", minisai = '" & SqlTexto(_MinISai) & "' ")
        sql.Append(", horsai = '" & SqlTexto(_HorSai) & "' ")
        sql.Append(", minsai = '" & SqlTexto(_MinSai) & "' ")
        sql.Append(", estatus = '" & SqlTexto(_Estatus) & "' ")
        sql.Append(" WHERE ")
        sql.Append(" sequencia = '" & SqlTexto(_Sequencia) & "' ")
        Dim obj As New ClConBanco
        obj.ExecutaComando(sql.ToString)
    End Sub
    ''' <summary>
    ''' Returns an open SqlDataReader over every column of every Funcionario row; the caller reads
    ''' it and must close it.
    ''' </summary>
    Function ListarFuncionarios(ByVal nome As String) As System.Data.SqlClient.SqlDataReader
        Dim sql As String = "select * from Funcionario "
        Dim obj As New ClConBanco
        Return obj.RetornaDataReader(sql.ToString)
    End Function
    ''' <summary>
    ''' Returns an open SqlDataReader over every ValeTransp row, in no particular order.
    ''' </summary>
    Function ListarVt(ByVal nome As String) As System.Data.SqlClient.SqlDataReader
        Dim sql As String = "select * from ValeTransp "
        Dim obj As New ClConBanco
        Return obj.RetornaDataReader(sql.ToString)
    End Function
    ''' <summary>
    ''' Returns the ValeTransp row whose cod_vt equals the trimmed argument, as an open
    ''' SqlDataReader.
    ''' </summary>
    Function ListarVale(ByVal nome As String) As System.Data.SqlClient.SqlDataReader
        Dim sql As String = "select * from valetransp where cod_vt = '" & SqlTexto(Trim(nome)) & "'"
        Dim obj As New ClConBanco
        Return obj.RetornaDataReader(sql.ToString)
    End Function
    ''' <summary>
    ''' Returns the full Funcionario row whose cod_fun equals the trimmed argument; this is the
    ''' lookup that matches Alterar and Excluir.
    ''' </summary>
    Function ListarUsuario(ByVal nome As String) As System.Data.SqlClient.SqlDataReader
        Dim sql As String = "select * from Funcionario where cod_fun = '" & SqlTexto(Trim(nome)) & "'"
        Dim obj As New ClConBanco
        Return obj.RetornaDataReader(sql.ToString)
    End Function
    ''' <summary>
    ''' Returns full Funcionario rows whose referencia equals the trimmed argument, the value
    ''' GravAdm wrote from Cod_Fun.
    ''' </summary>
    Function ListarFunAdm(ByVal nome As String) As System.Data.SqlClient.SqlDataReader
        Dim sql As String = "select * from Funcionario where referencia = '" & SqlTexto(Trim(nome)) & "'"
        Dim obj As New ClConBanco
        Return obj.RetornaDataReader(sql.ToString)
    End Function
    ''' <summary>
    ''' Finds BcoHoras rows for employee codigo (the trimmed argument) whose SeqVen equals the
    ''' trimmed Sequencia, the pair GravarHor writes. Set Sequencia first, or the test compares
    ''' SeqVen with ''.
    ''' </summary>
    Function LocBcoHor(ByVal nome As String) As System.Data.SqlClient.SqlDataReader
        Dim sql As String = "select * from BcoHoras where codigo = '" & SqlTexto(Trim(nome)) & "' and SeqVen ='" & SqlTexto(Trim(_Sequencia)) & "'"
        Dim obj As New ClConBanco
        Return obj.RetornaDataReader(sql.ToString)
    End Function
    ''' <summary>
    ''' Finds BcoHoras rows by the sequencia column, the key AltLanBcoHor and AltRegBcoHor match,
    ''' not by SeqVen.
    ''' </summary>
    Function PesBcoHor(ByVal nome As String) As System.Data.SqlClient.SqlDataReader
        Dim sql As String = "select * from BcoHoras where sequencia ='" & SqlTexto(Trim(nome)) & "'"
        Dim obj As New ClConBanco
        Return obj.RetornaDataReader(sql.ToString)
    End Function
    ''' <summary>
    ''' Returns name, code, address and phone columns of Funcionario rows whose cpf equals the
    ''' trimmed argument. If the cpf repeats, every matching row comes back.
    ''' </summary>
    Function ListaCompra(ByVal nome As String) As System.Data.SqlClient.SqlDataReader
        Dim sql As String = "select nome,cod_fun,endereco,bairro,cep,telefone from funcionario where cpf = '" & SqlTexto(Trim(nome)) & "'"
        Dim obj As New ClConBanco
        Return obj.RetornaDataReader(sql.ToString)
    End Function
    ''' <summary>
    ''' Finds full Funcionario rows whose nome equals the trimmed Nome property, which the setter
    ''' stored upper-cased. Every employee with that exact name is returned.
    ''' </summary>
    Function EditaRegistro(ByVal nome As String) As System.Data.SqlClient.SqlDataReader
        Dim sql As String = "select * from Funcionario where nome = '" & SqlTexto(Trim(_Nome)) & "'"
        Dim obj As New ClConBanco
        Return obj.RetornaDataReader(sql.ToString)
    End Function
End Class
