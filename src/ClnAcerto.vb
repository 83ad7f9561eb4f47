' Holds the fields of a TabExc record and runs fixed queries on the movimento, cadvenda and TabExc
' tables through ClConBanco. Lista, Lista2 and Lista3 take a start date as text and return rows
' dated on or after it. Lista4 uses its argument as the lower bound and the Data property as the
' upper bound, so Data must be set before calling it. Gravar inserts the current property values
' as one row. Every value is sent as VarChar through Parametro, so comparisons with the date
' columns depend on SQL Server converting that text.
Imports System.Text
Imports System.Data.SqlClient

Public Class ClnAcerto

    Private _usuario As String
    Private _data As String
    Private _Qtd As String
    Private _observacao As String

    Public Property Observacao() As String
        Get
            Return _observacao
        End Get
        Set(ByVal value As String)
            _observacao = value
        End Set
    End Property
    Public Property Usuario() As String
        Get
            Return _usuario
        End Get
        Set(ByVal value As String)
            ' Stored in lower case, so the same name typed with different capitals is saved
            ' identically; assigning Nothing throws, because ToLower is called on it.
            _usuario = value.ToLower()
        End Set

    End Property
    Public Property Qtd() As String
        Get
            Return _Qtd
        End Get
        Set(ByVal value As String)
            _Qtd = value
        End Set

    End Property

    Public Property Data() As String
        Get
            Return _data
        End Get
        Set(ByVal value As String)
            _data = value
        End Set
    End Property

    Private Shared Function Parametro(ByVal nome As String, ByVal valor As String) As SqlParameter
        Dim p As New SqlParameter(nome, SqlDbType.VarChar)
        ' Nothing becomes an empty string, so a property that is never set is written as '' rather
        ' than NULL.
        p.Value = If(valor, "")
        Return p
    End Function

    ''' <summary>
    ''' strDescricao is passed ByRef but only read, with surrounding spaces trimmed before it is
    ''' used as the start date.
    ''' </summary>
    Public Function Lista(ByRef strDescricao As String) As DataSet

        Dim strSql As New StringBuilder
        strSql.Append(" select movimento.data, movimento.codbarras, movimento.cor, movimento.destino, movimento.qtd01, movimento.qtd02, movimento.qtd03, movimento.qtd04, movimento.qtd05, movimento.qtd06, movimento.qtd07, movimento.qtd08, movimento.qtd09, movimento.qtd10")
        strSql.Append(" from movimento")
        ' Beyond the date filter, only rows whose entrega column holds exactly '/' are returned.
        strSql.Append(" where movimento.data >= @data" + " and entrega = '/'")
        Dim ConsultaDAL As New ClConBanco
        Return ConsultaDAL.RetornaDataSet(strSql.ToString, Parametro("@data", Trim(strDescricao)))
    End Function
    Public Function Lista2(ByRef strDescricao As String) As DataSet

        Dim strSql As New StringBuilder
        strSql.Append(" select movimento.data, movimento.codbarras, movimento.cor, movimento.origem, movimento.qtd01, movimento.qtd02, movimento.qtd03, movimento.qtd04, movimento.qtd05, movimento.qtd06, movimento.qtd07, movimento.qtd08, movimento.qtd09, movimento.qtd10, movimento.destino")
        strSql.Append(" from movimento")
        ' Keeps only movements whose origem differs from destino, and adds destino as the last
        ' column.
        strSql.Append(" where movimento.data >= @data" + " and  movimento.origem <> movimento.destino")
        Dim ConsultaDAL As New ClConBanco
        Return ConsultaDAL.RetornaDataSet(strSql.ToString, Parametro("@data", Trim(strDescricao)))
    End Function

    Public Function Lista3(ByRef strDescricao As String) As DataSet

        Dim strSql As New StringBuilder
        strSql.Append(" SELECT  cadvenda.data, cadvenda.qtd as Qtd, cadvenda.codbarras as Codigo,cadvenda.loja")
        strSql.Append(" FROM cadvenda ")
        strSql.Append(" WHERE cadvenda.data >= @data ")

        Dim ConsultaDAL3 As New ClConBanco
        Return ConsultaDAL3.RetornaDataSet(strSql.ToString, Parametro("@data", Trim(strDescricao)))
    End Function

    Public Function Lista4(ByRef strDescricao As String) As DataSet

        Dim strSql As New StringBuilder
        strSql.Append(" SELECT  Data, observacao as Registro, Usuario")
        strSql.Append(" FROM TabExc ")
        strSql.Append(" WHERE data >= @datainicial and data <= @datafinal")

        Dim ConsultaDAL4 As New ClConBanco
        ' Both bounds are inclusive, and an unset Data becomes an empty string, which is then
        ' compared against the data column as the upper limit.
        Return ConsultaDAL4.RetornaDataSet(strSql.ToString, Parametro("@datainicial", Trim(strDescricao)), Parametro("@datafinal", Trim(_data)))
    End Function

    Public Sub Gravar()

        Dim sql As New StringBuilder

        sql.Append(" INSERT INTO TabExc ")
        sql.Append(" ( ")
        sql.Append(" data ")
        sql.Append(", observacao ")
        sql.Append(", qtd ")
        sql.Append(", usuario ")
        sql.Append(" ) ")
        sql.Append(" VALUES ( ")
        sql.Append(" @data ")
        sql.Append(", @observacao")
        sql.Append(", @qtd")
        sql.Append(", @usuario")
        sql.Append(" ); ")

        Dim contab As ClConBanco
        contab = New ClConBanco
        ' The four parameters line up with the placeholders by name, and ClConBanco opens and
        ' closes its own connection for this single insert.
        contab.ExecutaComando(sql.ToString, Parametro("@data", _data), Parametro("@observacao", _observacao), Parametro("@qtd", _Qtd), Parametro("@usuario", _usuario))

    End Sub

End Class
