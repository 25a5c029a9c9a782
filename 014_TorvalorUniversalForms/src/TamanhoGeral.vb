Imports System.Data.OleDb
Imports System.Windows.Forms

''' <summary>
''' A general size group from TbTamanhosGerais. CodigoTamanho holds the group's CodigoTamanhoGeral.
''' </summary>
Public Class TamanhoGeral


#Region "DECLARACAO DE PROPRIEDADES"
    Public Property NumeroOrdem As Integer
#End Region

    Public Property CodigoTamanho As String
    Public Property Nome As String
    Public Property Apelido As String
    Public Property Comentario As String
    Public Property Excluido As Boolean

    Private Property String_de_conexao_local80 As String

    Public Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50

    End Sub
    ''' <summary>
    ''' Reads the first general size whose CodigoTipoDocumento equals the given code. With no row,
    ''' the column reads below raise an exception.
    ''' </summary>
    Public Shared Function BUSCAR_UM_TAMANHO_DE_DOCUMENTO(St50 As String, CodigoTipo50 As String) As TamanhoGeral

        Dim Sql50 As String
        Dim connection50 As New OleDbConnection
        Dim cmd50 As New OleDbCommand
        connection50.ConnectionString = St50
        connection50.Open()

        Dim campos_11 As String
        Dim campos50 As String

        campos_11 = "CodigoTamanhoGeral, Designacao, Apelido, Comentario, Excluido"
        campos50 = campos_11

        Dim condicao_11 As String
        Dim condicao50 As String

        condicao_11 = " WHERE CodigoTipoDocumento = ?"
        condicao50 = condicao_11

        Sql50 = "SELECT " & campos50 & " FROM TbTamanhosGerais" + condicao50 + ""
        Sql50 = Sql50
        cmd50.CommandText = Sql50
        cmd50.CommandType = CommandType.Text
        cmd50.Connection = connection50
        cmd50.Parameters.AddWithValue("@CodigoTipoDocumento", If(CodigoTipo50, ""))


        Dim dr50 As OleDbDataReader
        Try
        dr50 = cmd50.ExecuteReader

        dr50.Read()

        Dim TamanhoGeral50 As New TamanhoGeral(St50)    '- criar uma instancia da classe
        TamanhoGeral50.NumeroOrdem = 1
        ' Column 0 is CodigoTamanhoGeral, stored in CodigoTamanho.
        TamanhoGeral50.CodigoTamanho = dr50(0)
        TamanhoGeral50.Nome = dr50(1)
        TamanhoGeral50.Apelido = dr50(2)
        TamanhoGeral50.Comentario = dr50(3)
        TamanhoGeral50.Excluido = dr50(4)


            Return TamanhoGeral50
        Finally
        '*------------------------------------------------------
        ' * fecha a conexao         
        '*------------------------------------------------------
            connection50.Close()
        End Try

    End Function

    ''' <summary>
    ''' Reads one M.CodigoTipoDocumento per active model whose size and document type both exist. The same
    ''' code can therefore be read more than once.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_TAMANHOS_DE_DOCUMENTOS(St50) As List(Of TamanhoGeral)

        Dim Sql50 As String
        Dim connection50 As New OleDbConnection
        Dim cmd50 As New OleDbCommand
        connection50.ConnectionString = St50
        connection50.Open()

        '***************************************


        Dim Campos50 As String
        Dim Condicao50 As String
        Dim Tabela50 As String

        '---

        Condicao50 = " WHERE M.Excluido = False"

        Dim Mesmas_11 As String
        ' Starts with " AND", so it must follow Condicao50.
        Mesmas_11 = " AND M.CodigoTamanho = T.CodigoTamanho AND M.CodigoTipoDocumento = C.CodigoTipoDocumento" ' este modulo

        Tabela50 = "TbModelos as M, TbTamanhos as T, TbTiposDocumentos as C"

        Campos50 = "M.CodigoTipoDocumento"


        Dim complemento50 As String
        Dim condicao_a_seguir_sql_select As String
        complemento50 = Condicao50 & Mesmas_11
        condicao_a_seguir_sql_select = complemento50
        Sql50 = "SELECT " & Campos50 & " FROM " & Tabela50 & "" & condicao_a_seguir_sql_select & ""

        cmd50.CommandText = Sql50
        cmd50.CommandType = CommandType.Text
        cmd50.Connection = connection50

        Dim dr50 As OleDbDataReader
        Dim ListaTamanhoGeral50 As New List(Of TamanhoGeral)
        Try
        dr50 = cmd50.ExecuteReader


        Dim Contador50 As Integer
        ' Each code read here is passed as the document-type code of
        ' BUSCAR_UM_TAMANHO_DE_DOCUMENTO, on a second connection while this reader stays open.
        Do While dr50.Read
            Contador50 = Contador50 + 1

            Dim TamanhoGeral10 As New TamanhoGeral(St50)
            Dim Codigo50 As String
            Codigo50 = CStr(dr50(0))

            ' AQUI ENVIO O CODIGO

            TamanhoGeral10 = BUSCAR_UM_TAMANHO_DE_DOCUMENTO(St50, Codigo50)

            ' ADICIONAR NA LISTA

            ListaTamanhoGeral50.Add(TamanhoGeral10)
        Loop

        '*------------------------------------------------------
        ' * fecha a conexao         
        '*------------------------------------------------------
        Finally
            connection50.Close()
        End Try

        Return ListaTamanhoGeral50

    End Function

    ''' <summary>
    ''' Returns the code of the first general size with this name. With no match, reading the column
    ''' raises an exception.
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_POR_DESIGNACAO1(St50 As String, Designacao50 As String) As String

        Dim Sql50 As String
        Dim connection50 As New OleDbConnection
        Dim cmd50 As New OleDbCommand
        connection50.ConnectionString = St50
        connection50.Open()

        Sql50 = "SELECT CodigoTamanhoGeral FROM TbTamanhosGerais WHERE Designacao = ?"
        cmd50.CommandText = Sql50
        cmd50.CommandType = CommandType.Text
        cmd50.Connection = connection50
        cmd50.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))

        Dim dr50 As OleDbDataReader
        Try
            dr50 = cmd50.ExecuteReader
            dr50.Read()

            Dim Retorno50 As String = dr50.Item(0)
            Return Retorno50
        Finally
            connection50.Close()
        End Try

    End Function

    ''' <summary>
    ''' With no general size for this code, reading the column raises an exception.
    ''' </summary>
    Public Shared Function BUSCAR_DESIGNACAO_POR_CODIGO(St50 As String, CodigoTipoDoc50 As String) As String

        Dim Sql50 As String
        Dim connection50 As New OleDbConnection
        Dim cmd50 As New OleDbCommand
        connection50.ConnectionString = St50
        connection50.Open()


        Sql50 = "SELECT Designacao FROM TbTamanhosGerais WHERE CodigoTamanhoGeral = ?"
        cmd50.CommandText = Sql50
        cmd50.CommandType = CommandType.Text
        cmd50.Connection = connection50
        cmd50.Parameters.AddWithValue("@CodigoTamanhoGeral", If(CodigoTipoDoc50, ""))

        Dim dr50 As OleDbDataReader
        Try
            dr50 = cmd50.ExecuteReader
            dr50.Read()

            Dim Retorno50 As String = dr50.Item(0)
            Return Retorno50
        Finally
            connection50.Close()
        End Try

    End Function
    Public Shared Sub LISTAR_NO_COMBO_BOX(St50 As String, comboDesignacao50 As ComboBox)

        Dim Sql50 As String
        Dim connection50 As New OleDbConnection
        Dim cmd50 As New OleDbCommand
        connection50.ConnectionString = St50
        connection50.Open()

        ' CStr(False) gives "False", so only groups with Excluido = False are listed.
        Sql50 = "SELECT Designacao FROM TbTamanhosGerais" & " WHERE Excluido = " & CStr(False) & " ORDER BY Designacao"
        cmd50.CommandText = Sql50
        cmd50.CommandType = CommandType.Text
        cmd50.Connection = connection50

        Dim dr50 As OleDbDataReader
        dr50 = cmd50.ExecuteReader

        ' Cleared first so repeated calls do not duplicate names.
        comboDesignacao50.Items.Clear()

        While dr50.Read
            comboDesignacao50.Items.Add(dr50(0))
        End While

        connection50.Close()

    End Sub
    ''' <summary>
    ''' Names of all active general sizes, sorted. GetString raises an exception if a Designacao is
    ''' null.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_NOMES(St50 As String) As List(Of String)


        ' ***************************

        Dim connection50 As New OleDbConnection
        Dim comm50 As New OleDbCommand
        connection50.ConnectionString = St50
        connection50.Open()

        comm50.CommandText = "SELECT Designacao FROM TbTamanhosGerais where Excluido = False ORDER BY Designacao"
        comm50.CommandType = CommandType.Text
        comm50.Connection = connection50

        Dim dr50 As OleDbDataReader
        dr50 = comm50.ExecuteReader

        Dim lista As New List(Of String)

        Try
        Do While dr50.Read
            lista.Add(dr50.GetString(0))
        Loop
        Finally
            connection50.Close()
        End Try

        Return lista

    End Function


End Class
