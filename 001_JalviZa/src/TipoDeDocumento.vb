' Reads and updates rows of tb100TiposDocAGT, where each document type holds the codes of its
' automatic series (CodigoSerieAplicacao) and its manual series (CodigoSerieManual). Each shared
' method opens and closes its own OLE DB connection. Listing collects the type codes not marked
' Excluido and reloads each one through the single-row lookup. Serie.ADICIONAR33 calls
' ACTUALIZAR_SERIE_DESTE_TIPO_DE_DOCUMENTO to point a type at a newly added series.
Imports System.Data.OleDb
Imports Torvalor

Public Class TipoDeDocumento

    Public Property CodigoTipoDocumento As String
    Public Property Designacao As String
    Public Property Apelido As String


    'Nas Counicações com a AGT 
    Public Property CodigoSerieAplicacao As String
    Public Property CodigoSerieManual As String

    ''' <summary>
    ''' Reads the first matching row by column position, so ordinals 0 to 4 must follow the order of
    ''' the SELECT list. The Object values reach the String properties by implicit conversion. A
    ''' missing row makes the reads throw, and Finally closes the connection in every case.
    ''' </summary>
    Public Shared Function BUSCAR_UM_CLIENTE_POR_CODIGO(ByVal CodigoTipoDocumento50 As String) As TipoDeDocumento

        Dim Cnn = New OleDbConnection
        Dim Cmd = New OleDbCommand
        Cnn.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Cnn.Open()


        Dim Qr As String


        Dim DbAliasProperiedades, DbAliasAplicacao As String
        ' The trailing comma joins this list to DbAliasAplicacao, so keep it if either list
        ' changes.
        DbAliasProperiedades = "CodigoTipoDocumento, Designacao, Apelido,"
        DbAliasAplicacao = "CodigoSerieAplicacao, CodigoSerieManual"

        Qr = "SELECT " & DbAliasProperiedades & DbAliasAplicacao & " FROM tb100TiposDocAGT WHERE CodigoTipoDocumento = ?"
        Cmd.CommandText = Qr
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cnn
        Cmd.Parameters.AddWithValue("?", If(CodigoTipoDocumento50, ""))

        Dim rd As OleDbDataReader
        Try
        rd = Cmd.ExecuteReader()

        rd.Read()

        Dim Objecto As New TipoDeDocumento


        Objecto.CodigoTipoDocumento = rd(0)
        Objecto.Designacao = rd(1)
        Objecto.Apelido = rd(2)

        Objecto.CodigoSerieAplicacao = rd(3)
        Objecto.CodigoSerieManual = rd(4)

        Return Objecto
        Finally
            Cnn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns one TipoDeDocumento for each row not marked Excluido, each reloaded by its own query
    ''' while this reader stays open. The order is whatever the database yields because Ordenar is
    ''' empty.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_CLIENTES() As List(Of TipoDeDocumento)
        Dim Cnn = New OleDbConnection
        Dim Cmd = New OleDbCommand
        Cnn.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Cnn.Open()

        Dim Qr As String
        Dim Condicao As String
        Dim Ordenar As String


        Condicao = " WHERE Excluido = False"
        Ordenar = ""
        Qr = "SELECT CodigoTipoDocumento FROM tb100TiposDocAGT" & Condicao & Ordenar
        Cmd.CommandText = Qr
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cnn
        Dim dr As OleDbDataReader
        Try
        dr = Cmd.ExecuteReader

        Dim ListaGeral As New List(Of TipoDeDocumento)

        Dim ObjectoExtraido As TipoDeDocumento

        Do While dr.Read
            ObjectoExtraido = New TipoDeDocumento
            ObjectoExtraido = BUSCAR_UM_CLIENTE_POR_CODIGO(dr(0))
            ListaGeral.Add(ObjectoExtraido)
        Loop

        Return ListaGeral
        Finally
            Cnn.Close()
        End Try
    End Function

    Public Shared Function ACTUALIZAR_SERIE_DESTE_TIPO_DE_DOCUMENTO(CodigoTipoDocumento50 As String, CodigoSerie50 As String, Tipo_N_C_50 As String) As Boolean
        ' Any value other than "N" or "C" shows a message and returns False without touching the
        ' database.
        If Tipo_N_C_50 = "N" Or Tipo_N_C_50 = "C" Then

            'Vão haver pelo menos duas Series por cada Tipo_de_Documento
            'a) Serie da Aplicação Automática  - Com N
            'b) Serie de Emisão Manual         - Com C

            Dim FormaCompleta = ""

            ' "N" writes the series into CodigoSerieAplicacao, and "C" writes it into
            ' CodigoSerieManual.
            If Tipo_N_C_50 = "N" Then
                FormaCompleta = "CodigoSerieAplicacao = ?"
            Else
                FormaCompleta = "CodigoSerieManual = ?"
            End If

            Dim Cnn = New OleDbConnection
            Dim Cmd = New OleDbCommand
            Cnn.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
            Cnn.Open()

            Dim Qr As String
            Dim Condicao As String
            Dim Ordenar As String


            Condicao = " WHERE CodigoTipoDocumento = ?"
            Ordenar = ""

            Qr = "UPDATE tb100TiposDocAGT SET " & FormaCompleta & Condicao & Ordenar
            Cmd.CommandText = Qr
            Cmd.CommandType = CommandType.Text
            Cmd.Connection = Cnn
            ' Parameters are bound by position. The series fills the SET placeholder and the type
            ' fills the WHERE placeholder, so this order must follow the SQL.
            Cmd.Parameters.AddWithValue("?", If(CodigoSerie50, ""))
            Cmd.Parameters.AddWithValue("?", If(CodigoTipoDocumento50, ""))
            Dim dr As OleDbDataReader
            dr = Cmd.ExecuteReader

            Dim LinhasAfectadas As Integer

            LinhasAfectadas = dr.RecordsAffected

            Cnn.Close()

            ' True when at least one row matched, and False when the type code is unknown.
            If LinhasAfectadas > 0 Then
                Return True
            End If

            Return False
        Else
            MessageBox.Show("O tipo deve ser N ou C")
            Return False
        End If

    End Function

    ''' <summary>
    ''' ExecuteScalar gives Nothing when no row matches, which returns "Vazio". A row whose column
    ''' is NULL yields DBNull, whose ToString is an empty string.
    ''' </summary>
    Public Shared Function BUSCAR_SERIE_APLICACAO(ByVal CodigoTipoDocumento50 As String) As String

        Dim Cnn = New OleDbConnection
        Dim Cmd = New OleDbCommand
        Cnn.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Cnn.Open()


        Dim Qr As String


        Dim DbAliasProperiedades As String


        DbAliasProperiedades = "CodigoSerieAplicacao"

        Qr = "SELECT " & DbAliasProperiedades & " FROM tb100TiposDocAGT WHERE CodigoTipoDocumento = ?"
        Cmd.CommandText = Qr
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cnn
        Cmd.Parameters.AddWithValue("?", If(CodigoTipoDocumento50, ""))

        Dim valorObtido As Object = Cmd.ExecuteScalar()

        Cnn.Close()

        If valorObtido IsNot Nothing Then
            Return valorObtido.ToString()
        Else
            Return "Vazio"
        End If

    End Function


    ''' <summary>
    ''' Returns Designacao for the code, or the code itself when no row matches. A NULL Designacao
    ''' comes back as an empty string.
    ''' </summary>
    Public Shared Function BUSCAR_NOME_DO_TIPO_DE_DOCUMENTO(ByVal CodigoTipoDocumento50 As String) As String

        Dim Cnn = New OleDbConnection
        Dim Cmd = New OleDbCommand
        Cnn.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Cnn.Open()


        Dim Qr As String


        Dim DbAliasProperiedades As String


        DbAliasProperiedades = "Designacao"

        Qr = "SELECT " & DbAliasProperiedades & " FROM tb100TiposDocAGT WHERE CodigoTipoDocumento = ?"
        Cmd.CommandText = Qr
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cnn
        Cmd.Parameters.AddWithValue("?", If(CodigoTipoDocumento50, ""))

        Dim valorObtido As Object = Cmd.ExecuteScalar()

        Cnn.Close()

        If valorObtido IsNot Nothing Then
            Return valorObtido.ToString()
        Else
            Return CodigoTipoDocumento50
        End If

    End Function

End Class
