' Runs SQL text against SQL Server through SqlClient, opening a new connection for every call from
' the connection string captured in the constructor. ExecutaComando runs statements that return no
' rows, RetornaDataSet loads results into a DataSet, and RetornaDataReader hands back a
' forward-only reader, each with an overload that adds SqlParameter values. Every method opens
' through AbreBanco; the command and DataSet methods close through FechaBanco in Finally, while
' the reader methods leave the connection open for the caller, who must close the reader to
' release it.
Imports System.Data.SqlClient

Public Class ClConBanco

    Private _caminho As String
    Private StringConexao As String

    Public Sub New()

        ' The value is copied once here, so a later change to Login.wcxbanco is not seen by an
        ' instance that already exists.
        StringConexao = Login.wcxbanco.ToString

    End Sub

    ''' <summary>
    ''' Returns a connection that is already open; if Open throws, nothing is returned and the
    ''' caller keeps its own unopened connection object.
    ''' </summary>
    Private Function AbreBanco() As SqlConnection
        Dim Conn As New SqlConnection
        With Conn
            .ConnectionString = StringConexao
            .Open()
        End With
        Return Conn
    End Function

    Private Sub FechaBanco(ByVal Conn As SqlConnection)

        ' The state check makes closing a connection that never opened, or is already closed, do
        ' nothing, which the Finally blocks depend on when AbreBanco fails.
        If Conn.State = ConnectionState.Open Then
            Conn.Close()
        End If

    End Sub

    Public Sub ExecutaComando(ByVal strQuery As String)

        Dim Conn As New SqlConnection
        Try
            ' The connection created above is only replaced here, so Finally always has a non-null
            ' object to pass to FechaBanco even if opening fails.
            Conn = AbreBanco()
            Dim cmd As New SqlCommand
            With cmd
                .CommandText = strQuery
                .CommandType = CommandType.Text
                .Connection = Conn
                .ExecuteNonQuery()
            End With
        Catch ex As Exception
            Throw ex
        Finally
            FechaBanco(Conn)
        End Try

    End Sub

    Public Sub ExecutaComando(ByVal strQuery As String, ByVal ParamArray parametros() As SqlParameter)

        Dim Conn As New SqlConnection
        Try
            Conn = AbreBanco()
            Dim cmd As New SqlCommand
            With cmd
                .CommandText = strQuery
                .CommandType = CommandType.Text
                .Connection = Conn
                ' An empty ParamArray adds nothing, and each parameter name must match a
                ' placeholder in strQuery.
                .Parameters.AddRange(parametros)
                .ExecuteNonQuery()
            End With
        Catch ex As Exception
            Throw ex
        Finally
            FechaBanco(Conn)
        End Try

    End Sub

    Public Function RetornaDataSet(ByVal strQuery As String) As DataSet

        Dim Conn As New SqlConnection
        Try
            Conn = AbreBanco()
            Dim cmd As New SqlCommand
            With cmd
                .CommandText = strQuery
                .CommandType = CommandType.Text
                .Connection = Conn
            End With

            Dim da As New SqlDataAdapter
            Dim ds As New DataSet
            da.SelectCommand = cmd
            ' Fill reads every result set into its own table before Finally closes the connection,
            ' so the returned DataSet stays usable after the close.
            da.Fill(ds)
            Return ds

        Catch ex As Exception
            Throw ex
        Finally
            FechaBanco(Conn)
        End Try

    End Function

    Public Function RetornaDataSet(ByVal strQuery As String, ByVal ParamArray parametros() As SqlParameter) As DataSet

        Dim Conn As New SqlConnection
        Try
            Conn = AbreBanco()
            Dim cmd As New SqlCommand
            With cmd
                .CommandText = strQuery
                .CommandType = CommandType.Text
                .Connection = Conn
                .Parameters.AddRange(parametros)
            End With

            Dim da As New SqlDataAdapter
            Dim ds As New DataSet
            da.SelectCommand = cmd
            da.Fill(ds)
            Return ds

        Catch ex As Exception
            Throw ex
        Finally
            FechaBanco(Conn)
        End Try

    End Function

    ''' <summary>
    ''' The caller owns the returned reader and must close it, because that is the only thing that
    ''' closes this connection.
    ''' </summary>
    Public Function RetornaDataReader(ByVal strQuery As String) As SqlDataReader

        Dim Conn As New SqlConnection
        Try
            Conn = AbreBanco()
            Dim cmd As New SqlCommand
            With cmd
                .CommandText = strQuery
                .CommandType = CommandType.Text
                .Connection = Conn
            End With
            ' There is no close in Finally here. The returned reader needs the connection open
            ' while it is read, and closing the reader closes it.
            Return cmd.ExecuteReader(CommandBehavior.CloseConnection)

        Catch ex As Exception
            Throw ex
        Finally
        End Try

    End Function

    Public Function RetornaDataReader(ByVal strQuery As String, ByVal ParamArray parametros() As SqlParameter) As SqlDataReader

        Dim Conn As New SqlConnection
        Try
            Conn = AbreBanco()
            Dim cmd As New SqlCommand
            With cmd
                .CommandText = strQuery
                .CommandType = CommandType.Text
                .Connection = Conn
                .Parameters.AddRange(parametros)
            End With
            ' The connection stays open while the reader is read and closes with the reader.
            Return cmd.ExecuteReader(CommandBehavior.CloseConnection)

        Catch ex As Exception
            ' No reader was returned, so nothing else would close the connection.
            FechaBanco(Conn)
            Throw ex
        End Try

    End Function


End Class
