-- ============================================================================
-- DB_Adm.sql  -  WeldaVex database schema (SQL Server / T-SQL)
-- Run once on a new, empty database DB_Adm.
-- Tables and columns follow the SQL in the Cln*/cln* data classes and the
-- fields the forms read by name; identity columns are the keys that the
-- program's INSERTs leave out.
-- Statements are separated by a line holding only GO.
-- ============================================================================

-- ContasR / ContasP: the columns of ClnContas.CriarCr / CriarPg, where
-- documento is already declared (AlterCr / AlterPg, which nothing calls,
-- would only fail on the existing column), plus the columns the rest of the
-- SQL uses. documento is varchar because the program stores texts such as
-- 'CPR:123' and typed document numbers in it.
CREATE TABLE ContasR (
    sequencia int identity(1,1) primary key,
    data smalldatetime NOT NULL,
    codigo smallint NULL,
    valor decimal(9,2) NULL,
    descricao varchar(60) NULL,
    datapgto smalldatetime NOT NULL,
    valorpgto decimal(9,2) NULL,
    banco smallint NULL,
    documento varchar(30) NULL,
    obspgto varchar(60) NULL,
    controle char(1) NULL,
    formapgto int NULL,
    tipodoc varchar(30) NULL,
    Unidade int NULL
)
GO

CREATE TABLE ContasP (
    sequencia int identity(1,1) primary key,
    data smalldatetime NOT NULL,
    codigo smallint NULL,
    valor decimal(9,2) NULL,
    descricao varchar(60) NULL,
    datapgto smalldatetime NOT NULL,
    valorpgto decimal(9,2) NULL,
    banco smallint NULL,
    documento varchar(30) NULL,
    obspgto varchar(60) NULL,
    controle char(1) NULL,
    formapgto int NULL,
    tipodoc varchar(30) NULL,
    Unidade int NULL,
    CentroDeCusto varchar(60) NULL
)
GO

-- Empresa: one row with the company data and settings (ClnVendas.VerifiEmp
-- reads it with select *; Login loads its settings from it).
CREATE TABLE Empresa (
    razao varchar(100) NULL,
    endereco varchar(150) NULL,
    cnpj varchar(20) NULL,
    numero varchar(20) NULL,
    chave_key varchar(100) NULL,
    Atualizacao datetime NULL,
    NumNFe int NULL,
    NumPedCompra int NULL,
    modonfe varchar(30) NULL,
    nfe varchar(5) NULL,
    ipinfe varchar(3) NULL,
    layoutnfe varchar(10) NULL,
    csrt varchar(100) NULL,
    emailfiscal varchar(100) NULL,
    email varchar(100) NULL,
    senhaemail varchar(60) NULL,
    smtp varchar(100) NULL,
    porta int NULL,
    stfin varchar(5) NULL,
    franquias varchar(5) NULL,
    mostracontr varchar(5) NULL,
    grupo varchar(20) NULL,
    BloqRec varchar(5) NULL,
    UsuBloqRec varchar(60) NULL,
    BloqTra varchar(5) NULL,
    UsuBloqTra varchar(60) NULL,
    LibRecBal varchar(5) NULL,
    LibRecAvu varchar(5) NULL
)
GO

CREATE TABLE AtribFam (
    sequencia int identity(1,1) primary key,
    descricao varchar(60) NULL,
    familia int NULL,
    atualizacao datetime NULL
)
GO

CREATE TABLE AtribPro (
    sequencia int identity(1,1) primary key,
    Barras varchar(30) NULL,
    SeqAtributo int NULL
)
GO

CREATE TABLE Aviamento (
    sequencia int identity(1,1) primary key,
    Atualizacao datetime NULL,
    Cor varchar(10) NULL,
    Data datetime NULL,
    descricao varchar(100) NULL,
    Estatus varchar(30) NULL,
    fornecedor int NULL,
    grupo int NULL,
    NCM varchar(30) NULL,
    Peso decimal(15,2) NULL,
    qtd int NULL,
    Referencia varchar(60) NULL,
    Tamanho varchar(60) NULL,
    Usuario varchar(60) NULL,
    Valor decimal(15,2) NULL
)
GO

CREATE TABLE bancos (
    codigo int identity(1,1) primary key,
    agencia varchar(20) NULL,
    banco varchar(100) NULL,
    conta varchar(20) NULL,
    contato varchar(100) NULL,
    saldo decimal(15,2) NULL
)
GO

CREATE TABLE BcoHoras (
    Sequencia int identity(1,1) primary key,
    Classificacao varchar(60) NULL,
    Codigo int NULL,
    Confirma varchar(30) NULL,
    Data datetime NULL,
    Dias int NULL,
    estatus varchar(30) NULL,
    Horas int NULL,
    horent int NULL,
    horient int NULL,
    HorISai int NULL,
    horsai int NULL,
    minent int NULL,
    minient int NULL,
    MinISai int NULL,
    minsai int NULL,
    Minutos int NULL,
    Motivo varchar(1000) NULL,
    Registro datetime NULL,
    SeqVen int NULL,
    Tipo varchar(30) NULL,
    Usuario varchar(60) NULL
)
GO

CREATE TABLE cadfranquias (
    sequencia int identity(1,1) primary key,
    cnpj varchar(30) NULL,
    estatus varchar(30) NULL,
    Mark decimal(15,2) NULL,
    Nome varchar(100) NULL,
    roildis decimal(15,2) NULL,
    bairro varchar(60) NULL,
    cep varchar(10) NULL,
    cidade varchar(60) NULL,
    codcidade varchar(10) NULL,
    email varchar(100) NULL,
    endereco varchar(100) NULL,
    endereconf varchar(100) NULL,
    ie varchar(20) NULL,
    razao varchar(100) NULL,
    telefone varchar(20) NULL,
    uf varchar(2) NULL
)
GO

CREATE TABLE cadvenda (
    codbarras varchar(30) NULL,
    data datetime NULL,
    documento int NULL,
    loja int NULL,
    preco decimal(15,2) NULL,
    qtd decimal(15,2) NULL,
    referencia varchar(60) NULL,
    seqcad int NULL,
    tiplan varchar(10) NULL,
    venda decimal(15,2) NULL
)
GO

CREATE TABLE caixa (
    sequencia int identity(1,1) primary key,
    codigo int NULL,
    controle varchar(30) NULL,
    dataoper datetime NULL,
    descricao varchar(100) NULL,
    documento varchar(30) NULL,
    Estatus varchar(30) NULL,
    formapgt int NULL,
    HorasLanc datetime NULL,
    Imp varchar(30) NULL DEFAULT 'N',
    lanc varchar(30) NULL,
    seqven int NULL,
    tiplan varchar(10) NULL,
    troco decimal(15,2) NULL,
    unidade int NULL,
    usuario varchar(60) NULL,
    valor decimal(15,2) NULL,
    valorsaida decimal(15,2) NULL,
    nfce_sat varchar(60) NULL,
    nfe varchar(60) NULL
)
GO

CREATE TABLE Calendario (
    dia int NULL
)
GO

CREATE TABLE CentrodeCusto (
    sequencia int identity(1,1) primary key,
    Classificacao varchar(60) NULL,
    Condicao varchar(60) NULL,
    Grupo varchar(60) NULL,
    Modelo varchar(60) NULL,
    Nome varchar(100) NULL,
    Referencia char(6) NULL,
    Tipo varchar(30) NULL
)
GO

CREATE TABLE cliente (
    cod_cli int identity(1,1) primary key,
    atualizacao datetime NULL,
    bairro varchar(60) NULL,
    celular varchar(30) NULL,
    cep varchar(30) NULL,
    cidade varchar(60) NULL,
    cnpj varchar(30) NULL,
    codcidade varchar(10) NULL,
    cpf varchar(30) NULL,
    cpf_cnpj varchar(20) NULL,
    credito decimal(15,2) NULL,
    data datetime NULL,
    datnasc datetime NULL,
    email varchar(100) NULL,
    endereco varchar(100) NULL,
    estado varchar(30) NULL,
    estatus varchar(30) NULL,
    ie varchar(20) NULL,
    nome varchar(100) NULL,
    sexo varchar(10) NULL,
    site varchar(100) NULL,
    Telefone varchar(30) NULL,
    tipo_pessoa varchar(30) NULL,
    tipocadastro varchar(30) NULL,
    unidade int NULL
)
GO

CREATE TABLE Clientes (
    acesso datetime NULL,
    cnpj varchar(30) NULL,
    usuario varchar(60) NULL
)
GO

CREATE TABLE CMunicipios (
    cMunicipio varchar(5) NULL,
    cUF varchar(2) NULL,
    Municipio varchar(100) NULL,
    UF varchar(2) NULL
)
GO

CREATE TABLE compra (
    numPedido int identity(1,1) primary key,
    cod_for int NULL,
    cod_usu int NULL,
    cond_ped varchar(60) NULL,
    controle varchar(30) NULL,
    data datetime NULL,
    dataentrega datetime NULL,
    descontoper decimal(15,2) NULL,
    descontoval decimal(15,2) NULL,
    disponivel varchar(20) NULL,
    estatus varchar(30) NULL,
    nota varchar(20) NULL,
    observacao varchar(1000) NULL,
    representante varchar(60) NULL,
    telefone varchar(30) NULL,
    tipopedido varchar(30) NULL,
    valor decimal(15,2) NULL
)
GO

CREATE TABLE contasfun (
    sequencia int identity(1,1) primary key,
    codigo int NULL,
    Comissao decimal(15,2) NULL,
    controle varchar(30) NULL,
    data datetime NULL,
    datapgto datetime NULL,
    descricao varchar(100) NULL,
    documento int NULL,
    empresa int NULL,
    formapgto int NULL,
    obspgto varchar(1000) NULL,
    seqven int NULL,
    Tipo varchar(30) NULL,
    tipodoc varchar(30) NULL,
    valor decimal(15,2) NULL,
    valorpgto decimal(15,2) NULL
)
GO

CREATE TABLE Cores (
    sequencia int identity(1,1) primary key,
    codigo varchar(10) NULL,
    descricao varchar(100) NULL
)
GO

CREATE TABLE Creditos (
    sequencia int identity(1,1) primary key,
    datacred datetime NULL,
    dataoper datetime NULL,
    Documento int NULL,
    formapgt int NULL,
    unidade int NULL,
    valor decimal(15,2) NULL,
    valorori decimal(15,2) NULL
)
GO

CREATE TABLE defeitos (
    sequencia int identity(1,1) primary key,
    cod_pro int NULL,
    codbarras varchar(30) NULL,
    controle varchar(30) NULL,
    data datetime NULL,
    documento int NULL,
    estatus varchar(30) NULL,
    loja int NULL,
    preco decimal(15,2) NULL,
    qtd int NULL,
    referencia varchar(60) NULL,
    seqcad int NULL,
    usuario varchar(60) NULL
)
GO

CREATE TABLE despesas (
    sequencia int identity(1,1) primary key,
    codigo int NULL,
    controle varchar(30) NULL,
    data datetime NULL,
    descricao varchar(100) NULL,
    documento int NULL,
    Entrada decimal(15,2) NULL,
    loja int NULL,
    saida decimal(15,2) NULL,
    seqcad int NULL,
    usuario varchar(60) NULL
)
GO

CREATE TABLE det_compra (
    sequencia int identity(1,1) primary key,
    cod_pro int NULL,
    cor varchar(10) NULL,
    descontop decimal(15,2) NULL,
    descontov decimal(15,2) NULL,
    dis01 int NULL,
    dis02 int NULL,
    dis03 int NULL,
    dis04 int NULL,
    dis05 int NULL,
    dis06 int NULL,
    dis07 int NULL,
    dis08 int NULL,
    dis09 int NULL,
    dis10 int NULL,
    entrega datetime NULL,
    estatus varchar(30) NULL,
    familia int NULL,
    numPedido int NULL,
    observacao varchar(1000) NULL,
    produto varchar(30) NULL,
    qtd int NULL,
    qtdent int NULL,
    qtdloc int NULL,
    valor decimal(15,2) NULL
)
GO

CREATE TABLE det_pedido (
    sequencia int identity(1,1) primary key,
    cod_pro int NULL,
    descontov decimal(15,2) NULL,
    entrega varchar(30) NULL,
    estatus varchar(30) NULL,
    numpedido int NULL,
    qtd int NULL,
    qtdent int NULL,
    qtdfator1 int NULL,
    qtdfator2 int NULL,
    valor decimal(15,2) NULL
)
GO

CREATE TABLE det_Recibo (
    sequencia int identity(1,1) primary key,
    atualizacao datetime NULL,
    codigo int NULL,
    Credito decimal(15,2) NULL,
    Debito decimal(15,2) NULL,
    Descricao varchar(100) NULL,
    documento int NULL,
    NumRec int NULL,
    observacao varchar(1000) NULL,
    Qtd int NULL
)
GO

CREATE TABLE det_Venda (
    sequencia int identity(1,1) primary key,
    cod_pro varchar(30) NULL,
    Data datetime NULL,
    estatus varchar(30) NULL,
    Horario int NULL,
    numvenda int NULL,
    qtd int NULL,
    valor decimal(15,2) NULL
)
GO

CREATE TABLE Documentos (
    sequencia int identity(1,1) primary key,
    beneficiario varchar(100) NULL,
    cartao varchar(30) NULL,
    cpf_cnpj varchar(20) NULL,
    DataAutorizacao datetime NULL,
    documento int NULL,
    Nome varchar(100) NULL,
    numautorizacao varchar(30) NULL,
    numbanco int NULL,
    numboleto varchar(60) NULL,
    parcela decimal(15,2) NULL,
    proposta varchar(30) NULL,
    qtdpar int NULL,
    registro datetime NULL,
    SeqUnidade int NULL,
    unidade int NULL,
    usuarioaut varchar(60) NULL,
    usuarioreg varchar(60) NULL,
    valorcalc decimal(15,2) NULL,
    valororig decimal(15,2) NULL,
    vencdocumento datetime NULL,
    imgcontrato varbinary(max) NULL,
    imgdocumento varbinary(max) NULL
)
GO

CREATE TABLE entregas (
    sequencia int identity(1,1) primary key,
    cod_pro int NULL,
    cor varchar(10) NULL,
    data datetime NULL,
    descricao varchar(100) NULL,
    estatus varchar(30) NULL,
    motorista varchar(60) NULL,
    numpedido int NULL,
    obs varchar(1000) NULL,
    obsstatus varchar(1000) NULL,
    ordem varchar(10) NULL,
    produto varchar(30) NULL,
    qtd int NULL,
    seqped int NULL
)
GO

CREATE TABLE familias (
    sequencia int identity(1,1) primary key,
    codigo int NULL,
    descricao varchar(100) NULL,
    tipo varchar(30) NULL,
    estatus varchar(5) NULL,
    grade varchar(10) NULL,
    peso01 decimal(15,2) NULL,
    peso02 decimal(15,2) NULL,
    peso03 decimal(15,2) NULL,
    peso04 decimal(15,2) NULL,
    peso05 decimal(15,2) NULL,
    peso06 decimal(15,2) NULL,
    peso07 decimal(15,2) NULL,
    peso08 decimal(15,2) NULL,
    peso09 decimal(15,2) NULL,
    peso10 decimal(15,2) NULL
)
GO

CREATE TABLE FechaFranq (
    cnpj varchar(30) NULL,
    data datetime NULL,
    opccupom varchar(2) NULL,
    valor decimal(15,2) NULL
)
GO

CREATE TABLE FechaFranqEst (
    Barras varchar(30) NULL,
    cnpj varchar(30) NULL,
    data datetime NULL,
    Grupo int NULL,
    Recebimento int NULL,
    Venda decimal(15,2) NULL
)
GO

CREATE TABLE FechaFranqPa (
    Clientes int NULL,
    cnpj varchar(30) NULL,
    data datetime NULL,
    Pecas int NULL
)
GO

CREATE TABLE Feriados (
    sequencia int identity(1,1) primary key,
    Data datetime NULL,
    Descricao varchar(100) NULL,
    estatus varchar(30) NULL
)
GO

CREATE TABLE filiais (
    cod_fil int identity(1,1) primary key,
    AvisoCont int NULL,
    AvisoSegu int NULL,
    bairro varchar(60) NULL,
    cep varchar(30) NULL,
    cidade varchar(60) NULL,
    cnpj varchar(30) NULL,
    cpf varchar(30) NULL,
    Data datetime NULL,
    DataIniCont datetime NULL,
    DataIniSegu datetime NULL,
    datatercont datetime NULL,
    datatersegu datetime NULL,
    endereco varchar(100) NULL,
    estado varchar(30) NULL,
    estatus varchar(30) NULL,
    inscest varchar(30) NULL,
    inscmun varchar(30) NULL,
    mescalc varchar(30) NULL,
    nomefantasia varchar(100) NULL,
    numip varchar(60) NULL,
    NumNotaE int NULL,
    percente decimal(15,2) NULL,
    Pro_Fra varchar(30) NULL,
    razao varchar(100) NULL,
    rg varchar(30) NULL,
    senhaip varchar(60) NULL,
    socio varchar(100) NULL,
    telefone varchar(30) NULL,
    vendas decimal(15,2) NULL,
    aliqcofins decimal(15,4) NULL,
    aliqpis decimal(15,4) NULL,
    cnae varchar(10) NULL,
    codcidade varchar(10) NULL,
    cofins varchar(5) NULL,
    icms varchar(5) NULL,
    pis varchar(5) NULL
)
GO

CREATE TABLE FolhaCaixa (
    sequencia int identity(1,1) primary key,
    ano int NULL,
    atualizacao datetime NULL,
    banco int NULL,
    Credito decimal(15,2) NULL,
    debito decimal(15,2) NULL,
    Descricao varchar(100) NULL,
    fator varchar(20) NULL,
    fontededados varchar(60) NULL,
    mes int NULL,
    Registro datetime NULL,
    Tipo varchar(30) NULL,
    Unidade int NULL,
    usuario varchar(60) NULL
)
GO

CREATE TABLE formapgto (
    codigo int identity(1,1) primary key,
    aluguel decimal(15,2) NULL,
    atualizacao datetime NULL,
    banco int NULL,
    codadm int NULL,
    credito varchar(40) NULL,
    datadisp datetime NULL,
    desconto decimal(15,2) NULL,
    descricao varchar(100) NULL,
    disporc varchar(30) NULL,
    estatus varchar(30) NULL,
    forma varchar(30) NULL,
    gercred varchar(5) NULL,
    opccupom varchar(2) NULL,
    prazo int NULL,
    somafec varchar(30) NULL,
    taxa decimal(15,2) NULL,
    tipoforma varchar(30) NULL
)
GO

CREATE TABLE Fornecedor (
    cod_for int identity(1,1) primary key,
    bairro varchar(60) NULL,
    cep varchar(30) NULL,
    cidade varchar(60) NULL,
    cnpj varchar(30) NULL,
    cod_aux int NULL,
    compra decimal(15,2) NULL,
    condpagamento varchar(60) NULL,
    contato varchar(100) NULL,
    Data datetime NULL,
    desconto decimal(15,2) NULL,
    disponivel varchar(20) NULL,
    email varchar(100) NULL,
    endereco varchar(100) NULL,
    enderecoent varchar(100) NULL,
    estado varchar(30) NULL,
    estatus varchar(30) NULL,
    fax varchar(20) NULL,
    nome varchar(100) NULL,
    nomefantasia varchar(100) NULL,
    razao varchar(100) NULL,
    site varchar(100) NULL,
    Telefone varchar(30) NULL
)
GO

CREATE TABLE Funcionario (
    cod_fun int identity(1,1) primary key,
    almoco1 varchar(60) NULL,
    almoco2 varchar(60) NULL,
    almoco3 varchar(60) NULL,
    apelido varchar(100) NULL,
    atualizacao datetime NULL,
    Bairro varchar(60) NULL,
    cargo varchar(100) NULL,
    CategoRese varchar(20) NULL,
    celular varchar(30) NULL,
    cep varchar(30) NULL,
    cidade varchar(60) NULL,
    cnh varchar(20) NULL,
    comissao decimal(15,2) NULL,
    contrato varchar(20) NULL,
    controle varchar(30) NULL,
    cpf varchar(30) NULL,
    ctps varchar(20) NULL,
    data datetime NULL,
    datadep1 datetime NULL,
    datadep2 datetime NULL,
    datadep3 datetime NULL,
    datadep4 datetime NULL,
    datadep5 datetime NULL,
    datapis datetime NULL,
    datarg datetime NULL,
    demissao datetime NULL,
    email varchar(100) NULL,
    empresa varchar(5) NULL,
    endereco varchar(100) NULL,
    estado varchar(30) NULL,
    estatus varchar(30) NULL,
    estciv varchar(20) NULL,
    exame datetime NULL,
    ferias datetime NULL,
    grau varchar(30) NULL,
    horario1 varchar(60) NULL,
    horario2 varchar(60) NULL,
    horario3 varchar(60) NULL,
    jornadatrab varchar(30) NULL,
    localnasc varchar(100) NULL,
    mae varchar(100) NULL,
    nascimento datetime NULL,
    nome varchar(100) NULL,
    nomedep1 varchar(100) NULL,
    nomedep2 varchar(100) NULL,
    nomedep3 varchar(100) NULL,
    nomedep4 varchar(100) NULL,
    nomedep5 varchar(100) NULL,
    observacao varchar(1000) NULL,
    pai varchar(100) NULL,
    pardep1 varchar(20) NULL,
    pardep2 varchar(20) NULL,
    pardep3 varchar(20) NULL,
    pardep4 varchar(20) NULL,
    pardep5 varchar(20) NULL,
    pis varchar(20) NULL,
    qtddep int NULL,
    referencia varchar(60) NULL,
    registro datetime NULL,
    reservista varchar(20) NULL,
    rg varchar(30) NULL,
    salario decimal(15,2) NULL,
    secao varchar(10) NULL,
    serie varchar(10) NULL,
    sexo varchar(10) NULL,
    Telefone varchar(30) NULL,
    tiporem varchar(20) NULL,
    tipovt varchar(20) NULL,
    titulo varchar(20) NULL,
    valetransp varchar(20) NULL,
    vencnh datetime NULL,
    zona varchar(10) NULL
)
GO

CREATE TABLE GrupoAvi (
    sequencia int identity(1,1) primary key,
    Atualizacao datetime NULL,
    Descricao varchar(100) NULL,
    Estatus varchar(30) NULL,
    Usuario varchar(60) NULL
)
GO

CREATE TABLE Grupos (
    sequencia int identity(1,1) primary key,
    codigo varchar(30) NULL,
    descricao varchar(100) NULL
)
GO

CREATE TABLE MMensagem (
    sequencia int identity(1,1) primary key,
    controle varchar(30) NULL,
    Data datetime NULL,
    dataleu datetime NULL,
    destino int NULL,
    estatus varchar(30) NULL,
    mensagem varchar(2000) NULL,
    origem int NULL,
    setor varchar(30) NULL,
    Usuario varchar(60) NULL,
    usuleu varchar(60) NULL
)
GO

CREATE TABLE MoviAvi (
    sequencia int identity(1,1) primary key,
    Atualizacao datetime NULL,
    Data datetime NULL,
    Documento int NULL,
    Estatus varchar(30) NULL,
    FornecedorE int NULL,
    FornecedorS int NULL,
    Peso decimal(15,2) NULL,
    Produto varchar(30) NULL,
    Qtd int NULL,
    registro datetime NULL,
    Tipo varchar(30) NULL,
    Usuario varchar(60) NULL,
    Valor decimal(15,2) NULL
)
GO

CREATE TABLE movimento (
    sequencia int identity(1,1) primary key,
    codbarras varchar(30) NULL,
    codigo int NULL,
    confirma varchar(30) NULL,
    cor varchar(10) NULL,
    data datetime NULL,
    datent datetime NULL,
    destino int NULL,
    ent01 int NULL,
    ent02 int NULL,
    ent03 int NULL,
    ent04 int NULL,
    ent05 int NULL,
    ent06 int NULL,
    ent07 int NULL,
    ent08 int NULL,
    ent09 int NULL,
    ent10 int NULL,
    entrega varchar(30) NULL,
    grupo int NULL,
    numnota int NULL,
    origem int NULL,
    pedido varchar(30) NULL,
    qtd01 int NULL,
    qtd02 int NULL,
    qtd03 int NULL,
    qtd04 int NULL,
    qtd05 int NULL,
    qtd06 int NULL,
    qtd07 int NULL,
    qtd08 int NULL,
    qtd09 int NULL,
    qtd10 int NULL,
    referencia varchar(60) NULL,
    unidade int NULL,
    usuario varchar(60) NULL,
    usuconf varchar(60) NULL,
    custo decimal(15,2) NULL
)
GO

CREATE TABLE pedido (
    numpedido int identity(1,1) primary key,
    cod_cli int NULL,
    cond_ped varchar(60) NULL,
    controle varchar(30) NULL,
    cpf_cnpj varchar(20) NULL,
    data datetime NULL,
    descontoper decimal(15,2) NULL,
    descontoval decimal(15,2) NULL,
    disponivel varchar(30) NULL,
    endereco varchar(100) NULL,
    enderecoent varchar(100) NULL,
    estatus varchar(30) NULL,
    nome varchar(100) NULL,
    telefone varchar(30) NULL,
    tipopedido varchar(30) NULL,
    valor decimal(15,2) NULL
)
GO

CREATE TABLE PedidoCompra (
    sequencia int NULL,
    cod_pro int NULL,
    Controle varchar(30) NULL,
    DataEntre datetime NULL,
    Estatus varchar(30) NULL,
    Fornecedor int NULL,
    numpedido int NULL,
    Produto varchar(30) NULL,
    Qtd int NULL,
    QtdEntre int NULL,
    Registro datetime NULL,
    usuario varchar(60) NULL,
    valor decimal(15,2) NULL
)
GO

CREATE TABLE PedidoFranquia (
    sequencia int identity(1,1) primary key,
    CNPJFra varchar(20) NULL,
    Comissao decimal(15,2) NULL,
    custo decimal(15,2) NULL,
    Data datetime NULL,
    DescriPro varchar(100) NULL,
    Despachado varchar(30) NULL,
    DtNFe datetime NULL,
    DtUENFe datetime NULL,
    Empresa varchar(100) NULL,
    Ent int NULL,
    Estatus varchar(30) NULL,
    Fornecedor int NULL,
    Impresso varchar(30) NULL,
    NFe varchar(60) NULL,
    NFP varchar(30) NULL,
    Observacao varchar(1000) NULL,
    pedido int NULL,
    Preparando varchar(30) NULL,
    Produto varchar(30) NULL,
    Qtd decimal(15,2) NULL,
    Referencia varchar(60) NULL,
    RefFornecedor varchar(60) NULL,
    RegistroFra varchar(60) NULL,
    SEP varchar(30) NULL,
    SeqNFe int NULL,
    SeqProFor int NULL,
    SitPedido varchar(30) NULL,
    UENFe varchar(60) NULL,
    valor decimal(15,2) NULL
)
GO

CREATE TABLE ProdLoja (
    Sequencia int identity(1,1) primary key,
    barras varchar(30) NULL,
    cor varchar(10) NULL,
    Loja int NULL,
    qtd01 int NULL,
    qtd02 int NULL,
    qtd03 int NULL,
    qtd04 int NULL,
    qtd05 int NULL,
    qtd06 int NULL,
    qtd07 int NULL,
    qtd08 int NULL,
    qtd09 int NULL,
    qtd10 int NULL
)
GO

CREATE TABLE ProdutoFor (
    sequencia int identity(1,1) primary key,
    cod_For int NULL,
    Cod_Pro int NULL,
    Custo decimal(15,2) NULL,
    Data datetime NULL,
    Descricao varchar(100) NULL,
    estatus varchar(30) NULL,
    Fator decimal(15,4) NULL,
    FotoProduto varbinary(max) NULL,
    Valor decimal(15,2) NULL
)
GO

CREATE TABLE produtos (
    sequencia int identity(1,1) primary key,
    Atualizacao datetime NULL,
    atuest varchar(10) NULL,
    CFOP varchar(5) NULL,
    cod_ncm varchar(10) NULL,
    codbarras varchar(30) NULL,
    codigo int NULL,
    cor varchar(10) NULL,
    custo decimal(15,2) NULL,
    descricao varchar(100) NULL,
    digcor varchar(10) NULL,
    fornecedor int NULL,
    FotoProduto varbinary(max) NULL,
    grupo int NULL,
    icm decimal(15,2) NULL,
    locacao int NULL,
    PcFran1 decimal(15,2) NULL,
    PcFran2 decimal(15,2) NULL,
    PcFran3 decimal(15,2) NULL,
    qtd int NULL,
    qtd01 int NULL,
    qtd02 int NULL,
    qtd03 int NULL,
    qtd04 int NULL,
    qtd05 int NULL,
    qtd06 int NULL,
    qtd07 int NULL,
    qtd08 int NULL,
    qtd09 int NULL,
    qtd10 int NULL,
    Referencia varchar(60) NULL,
    unidade int NULL,
    venda decimal(15,2) NULL,
    Venda2 decimal(15,2) NULL,
    Venda3 decimal(15,2) NULL,
    vendaAnt decimal(15,2) NULL,
    cod_cest varchar(10) NULL,
    descopro decimal(15,2) NULL,
    estatus varchar(5) NULL,
    fatpro decimal(15,4) NULL,
    grade varchar(10) NULL,
    indncm decimal(15,2) NULL,
    kitpro int NULL,
    margem decimal(15,2) NULL,
    promocao varchar(5) NULL,
    reffor varchar(60) NULL,
    tipo varchar(10) NULL,
    tproduto varchar(5) NULL,
    usuario varchar(60) NULL,
    vendaant2 decimal(15,2) NULL,
    vendaant3 decimal(15,2) NULL,
    cadastro datetime NULL
)
GO

CREATE TABLE Recebimento (
    sequencia int identity(1,1) primary key,
    CodBarras varchar(30) NULL,
    cor varchar(10) NULL,
    Data datetime NULL,
    documento int NULL,
    estatus varchar(30) NULL,
    qtd01 int NULL,
    qtd02 int NULL,
    qtd03 int NULL,
    qtd04 int NULL,
    qtd05 int NULL,
    qtd06 int NULL,
    qtd07 int NULL,
    qtd08 int NULL,
    qtd09 int NULL,
    qtd10 int NULL,
    usuario varchar(60) NULL
)
GO

CREATE TABLE Recibo (
    NumRec int identity(1,1) primary key,
    cod_for int NULL,
    controle varchar(30) NULL,
    data datetime NULL,
    dataentrega datetime NULL,
    datapgto datetime NULL,
    estatus varchar(30) NULL,
    Observacao varchar(1000) NULL,
    usufin varchar(60) NULL,
    usurev varchar(60) NULL,
    valor decimal(15,2) NULL
)
GO

CREATE TABLE RegFiscal (
    CFOP varchar(5) NULL,
    Controle varchar(30) NULL,
    data datetime NULL,
    Desconto decimal(15,2) NULL,
    Documento varchar(30) NULL,
    Nome varchar(100) NULL,
    NumNFe varchar(60) NULL,
    NumNota int NULL,
    usuario varchar(60) NULL,
    Valor varchar(30) NULL
)
GO

CREATE TABLE RegOcorrencia (
    Data datetime NULL,
    Ocorrencia varchar(1000) NULL,
    Usuario varchar(60) NULL
)
GO

CREATE TABLE rescompra (
    sequencia int identity(1,1) primary key,
    cod_fam int NULL,
    cod_for int NULL,
    custo decimal(15,2) NULL,
    data datetime NULL,
    estatus varchar(30) NULL,
    formapgto int NULL,
    mes int NULL,
    pedido int NULL,
    qtd int NULL,
    valorpedido decimal(15,2) NULL,
    vencimento datetime NULL
)
GO

CREATE TABLE RLoja (
    Atualizacao datetime NULL,
    Data datetime NULL,
    Estatus varchar(30) NULL,
    Grupo int NULL,
    NomeUnidade varchar(100) NULL,
    Unidade int NULL,
    Valor decimal(15,2) NULL
)
GO

CREATE TABLE TabExc (
    data datetime NULL,
    observacao varchar(1000) NULL,
    qtd int NULL,
    Usuario varchar(60) NULL
)
GO

CREATE TABLE TabNFE (
    Sequencia int identity(1,1) primary key,
    Data datetime NULL,
    DataEmissao datetime NULL,
    DataSaida datetime NULL,
    Documento int NULL,
    Nome varchar(100) NULL,
    Transportadora int NULL,
    UsuarioCria varchar(60) NULL,
    Valor decimal(15,2) NULL
)
GO

CREATE TABLE Transportadoras (
    cod_tra int identity(1,1) primary key,
    bairro varchar(60) NULL,
    cep varchar(30) NULL,
    cidade varchar(60) NULL,
    cnpj varchar(30) NULL,
    contato varchar(100) NULL,
    Data datetime NULL,
    desconto decimal(15,2) NULL,
    disponivel varchar(20) NULL,
    email varchar(100) NULL,
    endereco varchar(100) NULL,
    estado varchar(30) NULL,
    estatus varchar(30) NULL,
    fax varchar(20) NULL,
    IE varchar(20) NULL,
    im varchar(20) NULL,
    NomeFantasia varchar(100) NULL,
    Razao varchar(100) NULL,
    site varchar(100) NULL,
    Telefone varchar(30) NULL
)
GO

CREATE TABLE Usuarios (
    cod_usu int identity(1,1) primary key,
    acesso varchar(2) NULL,
    data datetime NULL,
    estatus varchar(5) NULL,
    login varchar(30) NULL,
    senha varchar(30) NULL,
    unidade varchar(5) NULL
)
GO

CREATE TABLE valetransp (
    cod_vt int identity(1,1) primary key,
    nome varchar(100) NULL,
    valor decimal(15,2) NULL
)
GO

CREATE TABLE Vendas (
    codbarras varchar(30) NULL,
    Data datetime NULL,
    documento int NULL,
    Loja int NULL,
    preco decimal(15,2) NULL,
    qtd int NULL,
    referencia varchar(60) NULL,
    seqcad int NULL,
    tiplan varchar(10) NULL,
    venda decimal(15,2) NULL
)
GO
-- ----------------------------------------------------------------------------
-- Tables read only by ClnProduto / ClnBalanco (columns the forms read from
-- their readers; the authors of those classes may add more).
-- ----------------------------------------------------------------------------
CREATE TABLE Grades (
    sequencia int identity(1,1) primary key,
    codigo varchar(10) NULL,
    tam01 varchar(10) NULL,
    tam02 varchar(10) NULL,
    tam03 varchar(10) NULL,
    tam04 varchar(10) NULL,
    tam05 varchar(10) NULL,
    tam06 varchar(10) NULL,
    tam07 varchar(10) NULL,
    tam08 varchar(10) NULL,
    tam09 varchar(10) NULL,
    tam10 varchar(10) NULL,
    peso01 decimal(15,2) NULL,
    peso02 decimal(15,2) NULL,
    peso03 decimal(15,2) NULL,
    peso04 decimal(15,2) NULL,
    peso05 decimal(15,2) NULL,
    peso06 decimal(15,2) NULL,
    peso07 decimal(15,2) NULL,
    peso08 decimal(15,2) NULL,
    peso09 decimal(15,2) NULL,
    peso10 decimal(15,2) NULL
)
GO

-- Balanco: working table of a stock take (stock per size and counted
-- per size, qtdNNb). HistBalanco: one row per confirmed stock take.
CREATE TABLE Balanco (
    sequencia int identity(1,1) primary key,
    unidade int NULL,
    data datetime NULL,
    barras varchar(30) NULL,
    cor varchar(10) NULL,
    digcor varchar(10) NULL,
    referencia varchar(60) NULL,
    qtd01 int NULL,
    qtd02 int NULL,
    qtd03 int NULL,
    qtd04 int NULL,
    qtd05 int NULL,
    qtd06 int NULL,
    qtd07 int NULL,
    qtd08 int NULL,
    qtd09 int NULL,
    qtd10 int NULL,
    qtd01b int NULL,
    qtd02b int NULL,
    qtd03b int NULL,
    qtd04b int NULL,
    qtd05b int NULL,
    qtd06b int NULL,
    qtd07b int NULL,
    qtd08b int NULL,
    qtd09b int NULL,
    qtd10b int NULL
)
GO

CREATE TABLE HistBalanco (
    sequencia int identity(1,1) primary key,
    data datetime NULL,
    unidade int NULL,
    estoque int NULL,
    balanco int NULL,
    diferenca decimal(15,2) NULL,
    venda decimal(15,2) NULL,
    custo decimal(15,2) NULL,
    situacao varchar(30) NULL,
    realizado varchar(60) NULL,
    gerente varchar(60) NULL,
    confirmado varchar(60) NULL,
    observacao varchar(1000) NULL,
    usuario varchar(60) NULL
)
GO

-- AuxBarras: auxiliary (supplier) barcodes mapped to a product barcode.
CREATE TABLE AuxBarras (
    sequencia int identity(1,1) primary key,
    codaux varchar(30) NULL,
    barras varchar(30) NULL,
    descricao varchar(100) NULL,
    fornecedor int NULL,
    nomefor varchar(100) NULL
)
GO

-- OutMov: direct stock write-offs / entries (BaixaProdutos).
CREATE TABLE OutMov (
    sequencia int identity(1,1) primary key,
    data datetime NULL,
    codbarras varchar(30) NULL,
    referencia varchar(60) NULL,
    unidade int NULL,
    qtd int NULL,
    custo decimal(15,2) NULL,
    venda decimal(15,2) NULL,
    observacao varchar(1000) NULL,
    usuario varchar(60) NULL,
    registro datetime NULL
)
GO

-- NCM: NCM / CEST register (read by ClnProduto.PesqNCM: cest, impost1, impost2).
CREATE TABLE NCM (
    sequencia int identity(1,1) primary key,
    cod_ncm varchar(10) NULL,
    descricao varchar(100) NULL,
    impost1 decimal(15,2) NULL,
    impost2 decimal(15,2) NULL,
    cest varchar(10) NULL
)
GO

-- ----------------------------------------------------------------------------
-- Views
-- ----------------------------------------------------------------------------
-- vPrevVendas: items sold per year / month / store (ClnVendas.PrLstVen sums qtd by
-- LEFT(codbarras,8), mes, ano and loja).
CREATE VIEW vPrevVendas AS
SELECT CONVERT(varchar(4), YEAR(cadvenda.data)) AS ano,
       CONVERT(varchar(2), MONTH(cadvenda.data)) AS mes,
       cadvenda.loja AS loja,
       cadvenda.codbarras AS codbarras,
       cadvenda.qtd AS qtd
FROM cadvenda
GO

-- vwprodppreco: store stock of each product with its selling price
-- (ClnVendas.ListaGPreco groups the stock by price).
CREATE VIEW vwprodppreco AS
SELECT produtos.venda AS Valor,
       ProdLoja.barras AS Barras,
       ProdLoja.Loja AS Loja,
       ProdLoja.qtd01 AS qtd01,
       ProdLoja.qtd02 AS qtd02,
       ProdLoja.qtd03 AS qtd03,
       ProdLoja.qtd04 AS qtd04,
       ProdLoja.qtd05 AS qtd05,
       ProdLoja.qtd06 AS qtd06,
       ProdLoja.qtd07 AS qtd07,
       ProdLoja.qtd08 AS qtd08,
       ProdLoja.qtd09 AS qtd09,
       ProdLoja.qtd10 AS qtd10
FROM ProdLoja, produtos
WHERE ProdLoja.barras = produtos.codbarras
  AND ProdLoja.cor = produtos.cor
GO

-- ----------------------------------------------------------------------------
-- First rows of a new installation
-- ----------------------------------------------------------------------------
-- Administrator: login admin, password admin. The password is stored the way
-- Usuarios.vb stores it, through Login.Crypt (each character code + 128):
-- 'admin' -> CHAR(225) CHAR(228) CHAR(237) CHAR(233) CHAR(238).
-- Access level 9 is the top level (the forms test up to >= 9, and the
-- Usuarios screen cannot grant 9). unidade empty = every unit.
INSERT INTO Usuarios (login, senha, acesso, data, estatus, unidade)
VALUES ('admin', CHAR(225) + CHAR(228) + CHAR(237) + CHAR(233) + CHAR(238), '9', GETDATE(), 'A', '')
GO

-- Company row. chave_key is empty: no activation key is made here.
-- senhaemail is kept in Crypt form like the program expects:
-- 'senha' -> CHAR(243) CHAR(229) CHAR(238) CHAR(232) CHAR(225).
-- modonfe = '2 - Homologacao' (with c-cedilla and a-tilde), test environment.
INSERT INTO Empresa (razao, endereco, cnpj, numero, chave_key, Atualizacao, NumNFe, NumPedCompra,
    modonfe, nfe, ipinfe, layoutnfe, csrt, emailfiscal, email, senhaemail, smtp, porta,
    stfin, franquias, mostracontr, grupo, BloqRec, UsuBloqRec, BloqTra, UsuBloqTra, LibRecBal, LibRecAvu)
VALUES ('EMPRESA MATRIZ LTDA', 'RUA PRINCIPAL, 100 - CENTRO - SAO PAULO - SP', '11.222.333/0001-81', '1', '', GETDATE(), 0, 0,
    '2 - Homologa' + CHAR(231) + CHAR(227) + 'o', 'S', '53', '4.00', '', 'fiscal@weldavex.local', 'loja@weldavex.local',
    CHAR(243) + CHAR(229) + CHAR(238) + CHAR(232) + CHAR(225), '127.0.0.1', 2525,
    'S', 'S', 'N', '', '', '', '', '', 'N', 'N')
GO

-- Head-office unit (cod_fil 1), own store (Pro_Fra 'P'), active.
INSERT INTO filiais (Data, razao, nomefantasia, cnpj, endereco, bairro, cidade, estado, cep, socio, telefone,
    inscest, inscmun, rg, cpf, mescalc, numip, senhaip, percente, estatus,
    AvisoCont, DataIniCont, DataTerCont, AvisoSegu, DataIniSegu, DataTerSegu, NumNotaE, Pro_Fra,
    vendas, cnae, codcidade, icms, pis, aliqpis, cofins, aliqcofins)
VALUES (GETDATE(), 'EMPRESA MATRIZ LTDA', 'MATRIZ', '11.222.333/0001-81', 'RUA PRINCIPAL, 100', 'CENTRO', 'SAO PAULO', 'SP', '01001-000', '', '(11) 0000-0000',
    '', '', '', '', '3', '', '', 100, 'A',
    0, GETDATE(), GETDATE(), 0, GETDATE(), GETDATE(), 0, 'P',
    0, '', '3550308', '102', '49', 0, '49', 0)
GO

-- Days of the month 1 to 31: the rows of the sales calendar (ClnVendas.LstCalendario).
INSERT INTO Calendario (dia) VALUES (1),(2),(3),(4),(5),(6),(7),(8),(9),(10),(11),(12),(13),(14),(15),(16),
    (17),(18),(19),(20),(21),(22),(23),(24),(25),(26),(27),(28),(29),(30),(31)
GO
