''' <summary>
''' Confere os dígitos verificadores de CPF e CNPJ (módulo 11). Set cpf or cnpj with the text as
''' typed (mask characters such as . , / - and blanks are ignored), then call isCpfValido or
''' isCnpjValido.
''' </summary>
Public Class valida_CNPJ_CPF

    Private _cpf As String = ""
    Private _cnpj As String = ""

    Public Property cpf() As String
        Get
            Return _cpf
        End Get
        Set(ByVal value As String)
            _cpf = SoDigitos(value)
        End Set
    End Property

    Public Property cnpj() As String
        Get
            Return _cnpj
        End Get
        Set(ByVal value As String)
            _cnpj = SoDigitos(value)
        End Set
    End Property

    ''' <summary>
    ''' True only for 11 digits, not all equal, whose two check digits match: the first from the
    ''' nine base digits with weights 10..2, the second from the ten first digits with weights 11..2.
    ''' </summary>
    Public Function isCpfValido() As Boolean
        If _cpf.Length <> 11 OrElse DigitosIguais(_cpf) Then Return False

        Dim dv1 As Integer = DigitoMod11(_cpf.Substring(0, 9), New Integer() {10, 9, 8, 7, 6, 5, 4, 3, 2})
        Dim dv2 As Integer = DigitoMod11(_cpf.Substring(0, 10), New Integer() {11, 10, 9, 8, 7, 6, 5, 4, 3, 2})

        Return _cpf.Substring(9, 2) = dv1.ToString & dv2.ToString
    End Function

    ''' <summary>
    ''' True only for 14 digits, not all equal, whose two check digits match: the first from the
    ''' twelve base digits with weights 5..2,9..2, the second from the thirteen first digits with
    ''' weights 6..2,9..2.
    ''' </summary>
    Public Function isCnpjValido() As Boolean
        If _cnpj.Length <> 14 OrElse DigitosIguais(_cnpj) Then Return False

        Dim dv1 As Integer = DigitoMod11(_cnpj.Substring(0, 12), New Integer() {5, 4, 3, 2, 9, 8, 7, 6, 5, 4, 3, 2})
        Dim dv2 As Integer = DigitoMod11(_cnpj.Substring(0, 13), New Integer() {6, 5, 4, 3, 2, 9, 8, 7, 6, 5, 4, 3, 2})

        Return _cnpj.Substring(12, 2) = dv1.ToString & dv2.ToString
    End Function

    ''' <summary>
    ''' Weighted sum mod 11: a remainder below 2 gives digit 0, otherwise 11 - remainder.
    ''' </summary>
    Private Shared Function DigitoMod11(ByVal base As String, ByVal pesos() As Integer) As Integer
        Dim soma As Integer = 0
        For i As Integer = 0 To pesos.Length - 1
            soma += (AscW(base(i)) - AscW("0"c)) * pesos(i)
        Next
        Dim resto As Integer = soma Mod 11
        If resto < 2 Then Return 0
        Return 11 - resto
    End Function

    ''' <summary>
    ''' Keeps only 0-9, so "123.456.789-09", "123,456,789-09" and an empty mask all reduce cleanly.
    ''' Nothing gives "".
    ''' </summary>
    Private Shared Function SoDigitos(ByVal valor As String) As String
        Dim sb As New Text.StringBuilder
        For Each c As Char In If(valor, "")
            If c >= "0"c AndAlso c <= "9"c Then sb.Append(c)
        Next
        Return sb.ToString
    End Function

    ''' <summary>
    ''' 000.000.000-00, 111.111.111-11 and the like pass the mod 11 test but are not valid numbers.
    ''' </summary>
    Private Shared Function DigitosIguais(ByVal numero As String) As Boolean
        Return numero.Replace(numero.Substring(0, 1), "").Length = 0
    End Function

End Class
