' Reads the three series codes configured per document type from table tb100TiposDocAGT through
' OleDb, either all at once into a Seriedor instance or one column at a time. It also counts rows
' whose series are still set to the text Vazio. Every shared method opens its own connection from
' the passed connection string, runs one query, reads the first row and closes, so the calls are
' independent and need no order. A series counts as up to date when its code is not Vazio.
Imports System.Data.OleDb

Public Class Seriedor
    Public Shared Function BUSCAR_INFORMACAO_SERIAL_DE_UM_TIPO_DE_DOCUMENTO(ByVal StConexao80 As String, ByVal IdTipoDoc50 As String) As Seriedor
        Using Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Dim Lido As OleDbDataReader

        Conexao.ConnectionString = StConexao80
        Conexao.Open()

        'SERIE LOCAL
        Dim CampoSerieAplicacao As String = "CodigoSerieAplicacao, CodigoSerieManual, CodigoSerieIntegrado" 'Ordenar no Datareader como esta aqui(0, 1 e 2)
        Dim Sql_Cond_SerieAplicacao As String = " WHERE CodigoTipoDocumento = ?"
        Dim TbTiposDoc As String = "tb100TiposDocAGT"

        Dim ExpressaoSerieAplicacao As String = "SELECT " & CampoSerieAplicacao & " FROM " & TbTiposDoc & Sql_Cond_SerieAplicacao
        ExpressaoSerieAplicacao = If(ExpressaoSerieAplicacao, "")

        Comando.CommandText = ExpressaoSerieAplicacao
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("@CodigoTipoDocumento", If(IdTipoDoc50, ""))

        Lido = Comando.ExecuteReader()
        Lido.Read()

        Dim Serieira As New Seriedor
        Serieira.Serie_da_aplicacao = Lido.GetString(0)
        Serieira.Serie_Manual = Lido.GetString(1) '(1)
        Serieira.Serie_Integrada = Lido.GetString(2) '(2)

        ' The stored codes are upper-cased, so vazio or VAZIO also count as unset. For example,
        ' application series A, manual series Vazio and integrated series B give False.
        Serieira.Todas_series_em_dia = (UCase(Serieira.Serie_da_aplicacao) <> "VAZIO") And
                                       (UCase(Serieira.Serie_Manual) <> "VAZIO") And
                                       (UCase(Serieira.Serie_Integrada) <> "VAZIO")

        ' The Using block also disposes the connection on exit, which releases it even if a read
        ' above throws.
        Conexao.Close()
        Return Serieira
        End Using

    End Function

    ''' <summary>
    ''' Counts the rows, across every document type, where any of the three series equals Vazio.
    ''' Unlike Todas_series_em_dia, which upper-cases in code, this comparison is left to the
    ''' database's own string matching.
    ''' </summary>
    Public Shared Function TODAS_AS_SERIES_ESTAO_EM_DIAS(ByVal StConexao80 As String) As Boolean
        Using Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Dim Lido As OleDbDataReader

        Conexao.ConnectionString = StConexao80
        Conexao.Open()

        Dim Sql_VerqueExisteAlgumaSerieSemOrdenacao As String = " WHERE CodigoSerieAplicacao = 'Vazio' OR CodigoSerieManual = 'Vazio' OR CodigoSerieIntegrado = 'Vazio'"
        Dim ExpressaoSerieAplicacao As String = "SELECT COUNT(CodigoTipoDocumento) FROM tb100TiposDocAGT" & Sql_VerqueExisteAlgumaSerieSemOrdenacao
        ExpressaoSerieAplicacao = If(ExpressaoSerieAplicacao, "")

        Comando.CommandText = ExpressaoSerieAplicacao
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao

        Lido = Comando.ExecuteReader()
        Lido.Read()

        ' Lido(0) returns an Object that is converted implicitly to Integer. For example, two
        ' types with a Vazio series give 2, and the method returns False.
        Dim QntdSeries_sem_ordenacao As Integer = Lido(0)
        Conexao.Close()

        Return QntdSeries_sem_ordenacao <= 0
        End Using
    End Function

    ''' <summary>
    ''' Runs the same count restricted to one document type. A type with no row in the table also
    ''' counts 0 and returns True, just like a type whose series are all set.
    ''' </summary>
    Public Shared Function TODAS_AS_SERIES_DESTE_DOCUMENTO_ESTAO_EM_DIAS(ByVal StConexao80 As String, ByVal IdTipoDoc50 As String) As Boolean
        Using Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Dim Lido As OleDbDataReader

        Conexao.ConnectionString = StConexao80
        Conexao.Open()

        Dim condicao As String = " WHERE CodigoTipoDocumento = ? and (CodigoSerieAplicacao = 'Vazio' OR CodigoSerieManual = 'Vazio' OR CodigoSerieIntegrado = 'Vazio')"
        Dim ExpressaoSerieAplicacao As String = "SELECT COUNT(CodigoTipoDocumento) FROM tb100TiposDocAGT" & condicao
        ExpressaoSerieAplicacao = If(ExpressaoSerieAplicacao, "")

        Comando.CommandText = ExpressaoSerieAplicacao
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("@CodigoTipoDocumento", If(IdTipoDoc50, ""))

        Lido = Comando.ExecuteReader()
        Lido.Read()

        Dim QntdSeries_sem_ordenacao As Integer = Lido(0)
        Conexao.Close()

        Return QntdSeries_sem_ordenacao <= 0
        End Using
    End Function

    ''' <summary>
    ''' Returns only CodigoSerieAplicacao, using the same one-row lookup. The stored text comes back
    ''' as is, so Vazio is returned unchanged and not treated as missing. An unknown type makes
    ''' GetString throw.
    ''' </summary>
    Public Shared Function BUSCAR_SERIE_LOCAL_DESTE_DOCUMENTO(ByVal StConexao80 As String, ByVal IdTipoDoc50 As String) As String
        Using Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Dim Lido As OleDbDataReader

        Conexao.ConnectionString = StConexao80
        Conexao.Open()

        'SERIE LOCAL
        Dim CampoSerieAplicacao As String = "CodigoSerieAplicacao"
        Dim Sql_Cond_SerieAplicacao As String = " WHERE CodigoTipoDocumento = ?"
        Dim TbTiposDoc As String = "tb100TiposDocAGT"

        Dim ExpressaoSerieAplicacao As String = "SELECT " & CampoSerieAplicacao & " FROM " & TbTiposDoc & Sql_Cond_SerieAplicacao
        ExpressaoSerieAplicacao = If(ExpressaoSerieAplicacao, "")

        Comando.CommandText = ExpressaoSerieAplicacao
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("@CodigoTipoDocumento", If(IdTipoDoc50, ""))

        Lido = Comando.ExecuteReader()
        Lido.Read()

        Dim SerieAplicacao As String = Lido.GetString(0)

        Conexao.Close()
        Return SerieAplicacao
        End Using
    End Function
    ''' <summary>
    ''' Reads CodigoSerieManual with the same positional-parameter, first-row pattern, and behaves
    ''' the same on unknown types.
    ''' </summary>
    Public Shared Function BUSCAR_SERIE_MANUAL_DESTE_DOCUMENTO(ByVal StConexao80 As String, ByVal IdTipoDoc50 As String) As String
        Using Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Dim Lido As OleDbDataReader

        Conexao.ConnectionString = StConexao80
        Conexao.Open()

        Dim CampoSerieAplicacao As String = "CodigoSerieManual"
        Dim Sql_Cond_SerieAplicacao As String = " WHERE CodigoTipoDocumento = ?"
        Dim TbTiposDoc As String = "tb100TiposDocAGT"

        Dim ExpressaoSerieAplicacao As String = "SELECT " & CampoSerieAplicacao & " FROM " & TbTiposDoc & Sql_Cond_SerieAplicacao
        ExpressaoSerieAplicacao = If(ExpressaoSerieAplicacao, "")

        Comando.CommandText = ExpressaoSerieAplicacao
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("@CodigoTipoDocumento", If(IdTipoDoc50, ""))

        Lido = Comando.ExecuteReader()
        Lido.Read()

        Dim SerieManual As String = Lido.GetString(0)
        Conexao.Close()
        Return SerieManual
        End Using

    End Function
    ''' <summary>
    ''' Reads CodigoSerieIntegrado the same way.
    ''' </summary>
    Public Shared Function BUSCAR_SERIE_INTEGRADO_DESTE_DOCUMENTO(ByVal StConexao80 As String, ByVal IdTipoDoc50 As String) As String
        Using Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Dim Lido As OleDbDataReader

        Conexao.ConnectionString = StConexao80
        Conexao.Open()

        Dim CampoSerieAplicacao As String = "CodigoSerieIntegrado"
        Dim Sql_Cond_SerieAplicacao As String = " WHERE CodigoTipoDocumento = ?"
        Dim TbTiposDoc As String = "tb100TiposDocAGT"

        Dim ExpressaoSerieAplicacao As String = "SELECT " & CampoSerieAplicacao & " FROM " & TbTiposDoc & Sql_Cond_SerieAplicacao
        ExpressaoSerieAplicacao = If(ExpressaoSerieAplicacao, "")

        Comando.CommandText = ExpressaoSerieAplicacao
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("@CodigoTipoDocumento", If(IdTipoDoc50, ""))

        Lido = Comando.ExecuteReader()
        Lido.Read()

        Dim SerieIntegrado As String = Lido.GetString(0)

        Conexao.Close()
        Return SerieIntegrado
        End Using

    End Function

    ''' <summary>
    ''' Only BUSCAR_INFORMACAO_SERIAL_DE_UM_TIPO_DE_DOCUMENTO fills these fields.
    ''' Todas_series_em_dia is computed once there and is not refreshed if the other fields change
    ''' afterwards.
    ''' </summary>
    Public Serie_da_aplicacao As String
    Public Serie_Manual As String
    Public Serie_Integrada As String
    Public Todas_series_em_dia As Boolean
End Class
