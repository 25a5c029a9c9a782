Imports System.Data.OleDb
Imports System.Windows.Forms

''' <summary>
''' One size from TbTamanhos. The shared methods open their own connection from the string passed
''' in, and hand that string to every instance they build.
''' </summary>
Public Class TamanhoFactura


#Region "DECLARACAO DE PROPRIEDADES"
    Public Property NumeroOrdem As Integer
    Public Property CodigoTamanho As String
#End Region

#Region "DADOS ADICIONAIS"
    Public Property CodigoTipoDocumento As String
    Public Property IdTamanhoGeral As String
    Public Property NomeTamanhoGeral As String
    Public Property NomeTipoDocumento As String
#End Region

    Public Property Nome As String
    Public Property Apelido As String
    Public Property Comentario As String
    Public Property Excluido As Boolean
    Public Property Posicao As Integer
    Public Property Grupo As String

    Private Property String_de_conexao_local80 As String

    Public Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50

    End Sub
    ''' <summary>
    ''' Inserts one size. Null text arguments are stored as empty strings, so no column receives
    ''' DBNull from here.
    ''' </summary>
    Public Shared Function ADICIONAR(St50 As String, IdTamanhoGeral50 As String, IdTamanho50 As String, IdTipo50 As String, NomeTamanho50 As String, Apelido50 As String, Comentario50 As String, Ordem50 As Integer, NomeGrupo50 As String) As Boolean

        Dim Sql50 As String
        Dim connection50 As New OleDbConnection
        Dim cmd50 As New OleDbCommand
        connection50.ConnectionString = St50
        connection50.Open()

        Dim Campos50 = "CodigoTamanhoGeral, CodigoTamanho, CodigoTipoDocumento, Designacao, Apelido, Comentario, Excluido, Posicao, Grupo"

        Dim Registo_11 As String
        Dim Registo_22 As String
        Dim Valores50 As String

        ' Registo_11 ends with a comma, so joining the two parts yields nine values for nine
        ' columns. A new size is always written with Excluido = False.
        Registo_11 = "?, ?, ?, ?,"
        Registo_22 = "?, ?, False, ?, ?"
        Valores50 = Registo_11 & Registo_22

        Sql50 = "INSERT INTO TbTamanhos (" & Campos50 & ") VALUES (" & Valores50 & ")"

        cmd50.CommandText = Sql50
        cmd50.CommandType = CommandType.Text
        cmd50.Connection = connection50
        ' OLE DB binds "?" by position and ignores these names. The eight parameters must follow
        ' the column order of Campos50, skipping Excluido, which is a literal.
        cmd50.Parameters.AddWithValue("@CodigoTamanhoGeral", If(IdTamanhoGeral50, ""))
        cmd50.Parameters.AddWithValue("@CodigoTamanho", If(IdTamanho50, ""))
        cmd50.Parameters.AddWithValue("@CodigoTipoDocumento", If(IdTipo50, ""))
        cmd50.Parameters.AddWithValue("@Designacao", If(NomeTamanho50, ""))
        cmd50.Parameters.AddWithValue("@Apelido", If(Apelido50, ""))
        cmd50.Parameters.AddWithValue("@Comentario", If(Comentario50, ""))
        cmd50.Parameters.AddWithValue("@Posicao", Ordem50)
        cmd50.Parameters.AddWithValue("@Grupo", If(NomeGrupo50, ""))

        Dim dr50 As OleDbDataReader
        dr50 = cmd50.ExecuteReader

        connection50.Close()


        Return True

    End Function

    ''' <summary>
    ''' Updates the size whose CodigoTamanho matches IdTamanho50. The code itself is never changed
    ''' by this method.
    ''' </summary>
    Public Shared Function ACTUALIZA(St50 As String, IdGeral50 As String, IdTamanho50 As String, IdTipo50 As String, NomeTamanho50 As String, Apelido50 As String, Comentario50 As String, Ordem50 As Integer, NomeGrupo50 As String) As Boolean

        Dim Sql50 As String
        Dim connection50 As New OleDbConnection
        Dim cmd50 As New OleDbCommand

        ' *------------------------------------------------------
        ' * OPEN CONEXAO
        ' *------------------------------------------------------
        connection50.ConnectionString = St50
        connection50.Open()

        ' *------------------------------------------------------
        ' * ACTUALIZAR DADOS
        ' *------------------------------------------------------
        Dim Registo_11 As String
        Dim Registo_22 As String
        Dim registos50 As String
        Dim Condicao50 As String


        ' Registo_11 ends with a comma so that the two SET parts join into one list.
        Registo_11 = "CodigoTamanhoGeral = ?, CodigoTipoDocumento = ?, Designacao = ?,"
        Registo_22 = "Apelido = ?, Comentario = ?, Posicao = ?, Grupo = ?"

        registos50 = Registo_11 & Registo_22

        Condicao50 = " WHERE CodigoTamanho = ?"

        Sql50 = "UPDATE TbTamanhos SET " & registos50 & "" & Condicao50 & ""

        cmd50.CommandText = Sql50
        cmd50.CommandType = CommandType.Text
        cmd50.Connection = connection50
        cmd50.Parameters.AddWithValue("@CodigoTamanhoGeral", If(IdGeral50, ""))
        cmd50.Parameters.AddWithValue("@CodigoTipoDocumento", If(IdTipo50, ""))
        cmd50.Parameters.AddWithValue("@Designacao", If(NomeTamanho50, ""))
        cmd50.Parameters.AddWithValue("@Apelido", If(Apelido50, ""))
        cmd50.Parameters.AddWithValue("@Comentario", If(Comentario50, ""))
        cmd50.Parameters.AddWithValue("@Posicao", Ordem50)
        cmd50.Parameters.AddWithValue("@Grupo", If(NomeGrupo50, ""))
        ' Added last because its "?" sits in the WHERE clause, after the seven SET placeholders.
        ' Moving it up would shift every value into the wrong column.
        cmd50.Parameters.AddWithValue("@CodigoTamanho", If(IdTamanho50, ""))

        Dim dr As OleDbDataReader
        dr = cmd50.ExecuteReader

        Dim LinhasAfectadas As Integer

        LinhasAfectadas = dr.RecordsAffected

        '*------------------------------------------------------
        ' * fecha a conexao         
        '*------------------------------------------------------
        connection50.Close()

        If LinhasAfectadas = 1 Then
            Return True
        Else
            Return False
        End If


    End Function
    ''' <summary>
    ''' Loads one size together with the names of its general size and document type. It expects a
    ''' matching row: with none, the column reads below raise an exception.
    ''' </summary>
    Public Shared Function BUSCAR_UM_TAMANHO(St50 As String, IdTamanho50 As String) As TamanhoFactura

        Dim Sql50 As String
        Dim connection50 As New OleDbConnection
        Dim cmd50 As New OleDbCommand
        connection50.ConnectionString = St50
        connection50.Open()

        Dim campos_11 As String
        Dim campos_22 As String
        Dim campos_33 As String

        Dim campos_44 As String
        Dim campos_deste_parametro As String

        campos_11 = "T.CodigoTamanhoGeral, T.CodigoTamanho, T.CodigoTipoDocumento, T.Designacao,"
        campos_22 = "T.Apelido, T.Comentario, T.Excluido,"
        campos_33 = "T.Posicao, T.Grupo,"
        campos_44 = "G.Designacao, D.Designacao" ' -se justifica neste modulo
        ' This string starts with " AND", so it must follow the WHERE clause. A size is only found
        ' when both its general size and its document type exist in their tables.
        campos_deste_parametro = " AND T.CodigoTamanhoGeral = G.CodigoTamanhoGeral AND T.CodigoTipoDocumento = D.CodigoTipoDocumento" ' - se justifica neste modulo
        Dim campos50 As String

        ' The reader indices used below depend on this order. 0 to 8 are TbTamanhos columns, 9 is
        ' G.Designacao and 10 is D.Designacao.
        campos50 = campos_11 & campos_22 & campos_33 & campos_44

        Dim condicao_11 As String
        Dim condicao_22 As String
        Dim condicao50 As String
        condicao_11 = " WHERE CodigoTamanho = ?"
        condicao_22 = " ORDER BY T.Designacao ASC"
        condicao50 = condicao_11 & campos_deste_parametro & condicao_22

        Sql50 = "SELECT " & campos50 & " FROM TbTamanhos as T, TbTamanhosGerais as G, TbTiposDocumentos as D" + condicao50 + ""
        Sql50 = Sql50
        cmd50.CommandText = Sql50
        cmd50.CommandType = CommandType.Text
        cmd50.Connection = connection50
        cmd50.Parameters.AddWithValue("@CodigoTamanho", If(IdTamanho50, ""))


        Dim dr50 As OleDbDataReader
        dr50 = cmd50.ExecuteReader

        Try
        dr50.Read()

        Dim TamanhoFactura50 As New TamanhoFactura(St50)    '- criar uma instancia da classe
        ' A single lookup always carries order number 1.
        TamanhoFactura50.NumeroOrdem = 1
        TamanhoFactura50.IdTamanhoGeral = dr50(0)
        TamanhoFactura50.CodigoTamanho = dr50(1)
        TamanhoFactura50.CodigoTipoDocumento = dr50(2)
        TamanhoFactura50.Nome = dr50(3)
        TamanhoFactura50.Apelido = dr50(4)
        TamanhoFactura50.Comentario = dr50(5)
        TamanhoFactura50.Excluido = dr50(6)
        TamanhoFactura50.Posicao = dr50(7)
        TamanhoFactura50.Grupo = dr50(8)

        ' TAGS
        TamanhoFactura50.NomeTamanhoGeral = dr50(9)
        TamanhoFactura50.NomeTipoDocumento = dr50(10)


        Return TamanhoFactura50

        Finally
            '*------------------------------------------------------
            ' * fecha a conexao         
            '*------------------------------------------------------
            connection50.Close()
        End Try

    End Function

    Public Shared Function LISTAR_TODOS_TAMANHOS_DE_facturas(St50 As String, IdTamanhoGeral50 As String, IdTipo50 As String) As List(Of TamanhoFactura)

        Dim Sql50 As String
        Dim Condicao_Adicional_11 As String = ""

        If Not UCase(IdTamanhoGeral50) = "" And Not UCase(IdTamanhoGeral50) = "TODOS" Then
            Condicao_Adicional_11 = " AND CodigoTamanhoGeral = ?"
        End If

        Dim Condicao_Adicional_22 As String = ""

        If Not UCase(IdTipo50) = "" And Not UCase(IdTipo50) = "TODOS" Then
            Condicao_Adicional_22 = " AND CodigoTipoDocumento = ?"
        End If

        Dim connection50 As New OleDbConnection
        Dim cmd50 As New OleDbCommand
        connection50.ConnectionString = St50
        connection50.Open()

        '***************************************


        Dim Campos50 As String
        Dim Condicao50 As String
        Dim Tabela50 As String
        Dim Condicao_Adicional_Final50 As String

        '---

        Condicao50 = " WHERE Excluido = False"

        Tabela50 = "TbTamanhos"

        Campos50 = "CodigoTamanho"

        Condicao_Adicional_Final50 = Condicao_Adicional_11 & Condicao_Adicional_22

        Dim complemento50 As String
        Dim condicao_a_seguir_sql_select As String
        complemento50 = Condicao50 & Condicao_Adicional_Final50
        condicao_a_seguir_sql_select = complemento50
        Sql50 = "SELECT " & Campos50 & " FROM " & Tabela50 & "" & condicao_a_seguir_sql_select & ""

        cmd50.CommandText = Sql50
        cmd50.CommandType = CommandType.Text
        cmd50.Connection = connection50

        ' Parameters are added in the same order as the conditions, group first and then type, to
        ' match the positional "?".
        If Not Condicao_Adicional_11 = "" Then
            cmd50.Parameters.AddWithValue("@CodigoTamanhoGeral", IdTamanhoGeral50)
        End If

        If Not Condicao_Adicional_22 = "" Then
            cmd50.Parameters.AddWithValue("@CodigoTipoDocumento", IdTipo50)
        End If

        Dim dr50 As OleDbDataReader
        dr50 = cmd50.ExecuteReader


        Dim ListaTamanhosFactura50 As New List(Of TamanhoFactura)

        Dim Contador50 As Integer
        ' Each code is reloaded through BUSCAR_UM_TAMANHO on a second connection while this reader
        ' stays open. A size whose group or document type is missing makes that lookup raise an
        ' exception. The list follows the unsorted order of this query.
        Do While dr50.Read
            Contador50 = Contador50 + 1

            Dim TamanhoFactura10 As New TamanhoFactura(St50)
            Dim Codigo50 As String
            Codigo50 = CStr(dr50(0))

            ' AQUI ENVIO O CODIGO

            TamanhoFactura10 = BUSCAR_UM_TAMANHO(St50, Codigo50)

            ' ADICIONAR NA LISTA

            ListaTamanhosFactura50.Add(TamanhoFactura10)
        Loop

        '*------------------------------------------------------
        ' * fecha a conexao         
        '*------------------------------------------------------
        connection50.Close()

        Return ListaTamanhosFactura50

    End Function


    ''' <summary>
    ''' Returns the code of the first size with this name. With no match, reading the column raises
    ''' an exception.
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_POR_DESIGNACAO1(St50 As String, Designacao50 As String) As String

        Dim Sql50 As String
        Dim connection50 As New OleDbConnection
        Dim cmd50 As New OleDbCommand
        connection50.ConnectionString = St50
        connection50.Open()

        Sql50 = "SELECT CodigoTamanho FROM TbTamanhos WHERE Designacao = ?"
        cmd50.CommandText = Sql50
        cmd50.CommandType = CommandType.Text
        cmd50.Connection = connection50
        cmd50.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))

        Dim dr50 As OleDbDataReader
        dr50 = cmd50.ExecuteReader
        Try
            dr50.Read()

            Dim Retorno50 As String = dr50.Item(0)

            Return Retorno50
        Finally
            connection50.Close()
        End Try
    End Function

    ''' <summary>
    ''' Looks up a size name by its CodigoTamanho. With no match, reading the column raises an
    ''' exception.
    ''' </summary>
    Public Shared Function BUSCAR_DESIGNACAO_POR_CODIGO(St50 As String, CodigoTipoDoc50 As String) As String

        Dim Sql50 As String
        Dim connection50 As New OleDbConnection
        Dim cmd50 As New OleDbCommand
        connection50.ConnectionString = St50
        connection50.Open()


        Sql50 = "SELECT Designacao FROM TbTamanhos WHERE CodigoTamanho = ?"
        cmd50.CommandText = Sql50
        cmd50.CommandType = CommandType.Text
        cmd50.Connection = connection50
        cmd50.Parameters.AddWithValue("@CodigoTamanho", If(CodigoTipoDoc50, ""))

        Dim dr50 As OleDbDataReader
        dr50 = cmd50.ExecuteReader
        Try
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

        ' CStr(False) gives "False", so the query reads "WHERE Excluido = False".
        Sql50 = "SELECT Designacao FROM TbTamanhos" & " WHERE Excluido = " & CStr(False) & " ORDER BY Designacao"
        cmd50.CommandText = Sql50
        cmd50.CommandType = CommandType.Text
        cmd50.Connection = connection50

        Dim dr50 As OleDbDataReader
        dr50 = cmd50.ExecuteReader

        ' The list is cleared first, so repeated calls do not duplicate names.
        comboDesignacao50.Items.Clear()

        While dr50.Read
            comboDesignacao50.Items.Add(dr50(0))
        End While

        connection50.Close()

    End Sub

    Public Shared Function LISTAR_TODOS_NOMES_DE_TAMANHOS_DE_FACTURA_DESTE_TAMANHO_GERAL(St50 As String, IdTamanhoGeral50 As String) As List(Of String)

        Dim Condicao_Adicional_Final50 As String = ""

        If Not UCase(IdTamanhoGeral50) = "TODOS" Then
            Condicao_Adicional_Final50 = " AND CodigoTamanhoGeral = ?"
        End If

        ' ***************************

        Dim connection50 As New OleDbConnection
        Dim comm50 As New OleDbCommand
        connection50.ConnectionString = St50
        connection50.Open()

        comm50.CommandText = "SELECT Designacao FROM TbTamanhos where Excluido = False" & Condicao_Adicional_Final50 & " ORDER BY Designacao"
        comm50.CommandType = CommandType.Text
        comm50.Connection = connection50

        If Not Condicao_Adicional_Final50 = "" Then
            comm50.Parameters.AddWithValue("@CodigoTamanhoGeral", If(IdTamanhoGeral50, ""))
        End If

        Dim dr50 As OleDbDataReader
        dr50 = comm50.ExecuteReader

        Dim lista As New List(Of String)

        Do While dr50.Read
            ' GetString raises an exception if a Designacao is null.
            lista.Add(dr50.GetString(0))
        Loop

        connection50.Close()

        Return lista

    End Function
    Public Shared Function LISTAR_TODOS_TAMANHOS_DESTE_TIPO_DE_DOCUMENTO(St50 As String, IdTipo50 As String) As List(Of String)

        ' **************************
        Dim Sql50 As String
        Dim Condicao_Adicional_Final50 As String = ""


        ' **************************

        '* SE NAO SELECCIONOU UM TIPO DE DOCUMENTO 
        ' NESTE CASO, IGONORAR A CONDICAO

        If Not IdTipo50 = "" And Not UCase(IdTipo50) = "TODOS" Then
            Condicao_Adicional_Final50 = " AND CodigoTipoDocumento = ?"
        End If

        '*------------------------
        Dim connection50 As New OleDbConnection
        Dim cmd50 As New OleDbCommand
        connection50.ConnectionString = St50
        connection50.Open()


        Sql50 = "SELECT Designacao FROM TbTamanhos where Excluido = False" & Condicao_Adicional_Final50 & " ORDER BY Designacao"
        cmd50.CommandText = Sql50
        cmd50.CommandType = CommandType.Text
        cmd50.Connection = connection50

        If Not Condicao_Adicional_Final50 = "" Then
            cmd50.Parameters.AddWithValue("@CodigoTipoDocumento", IdTipo50)
        End If

        Dim dr50 As OleDbDataReader
        dr50 = cmd50.ExecuteReader

        Dim lista As New List(Of String)

        Do While dr50.Read
            lista.Add(dr50.GetString(0))
        Loop

        connection50.Close()

        Return lista

    End Function


End Class
