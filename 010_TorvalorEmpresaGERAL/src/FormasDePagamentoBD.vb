' Reads and updates payment methods stored in tb100FormasDePgmto through OleDb. The class plays
' two roles: each instance holds a connection string from its constructor and runs queries with
' it, and the same type is the row object those queries return, filled column by column. Every
' method opens its own connection and closes it before returning, so calls share no open state.
' Lookups convert between Designacao and CodigoForma, and updates report success from
' RecordsAffected. PADRONIZAR_ESTA_FORMA sets one default without clearing others, so a single
' default holds only if DESPADRONIZAR_TUDO runs first.
Imports System.Data.OleDb
Imports Torvalor.JalviZa

Public Class FormasDePagamentoBD

    Public Property Designacao As String
    ''' <summary>
    ''' Filled from column CodigoForma, which is the key the update methods match on.
    ''' </summary>
    Public Property CodigoAGT As String
    Public Property EhPadrao As Boolean
    ''' <summary>
    ''' Text mirror of EhPadrao, "Sim" or "Não", set only by the methods that build rows; assigning
    ''' EhPadrao later does not update it.
    ''' </summary>
    Public Property EhPadraoPortugues As String
    Public Property Comentario As String
    Public Property Numeracao As Integer
    ''' <summary>
    ''' Filled from column VamosUsar; EmUsoPortugues holds its "Sim"/"Não" text.
    ''' </summary>
    Public Property EmUso As Boolean
    Public Property TaxaDesconto As Double
    Public Property EmUsoPortugues As String
    ''' <summary>
    ''' Filled from column Conta; Nothing when that column is NULL.
    ''' </summary>
    Public Property ContaRelacionada As String

    ''' <summary>
    ''' Used by every method to open a connection; rows built from query results receive the same
    ''' string, so a returned row can run these methods too.
    ''' </summary>
    Private Property String_de_conexao_local80 As String

    Sub New(String_de_conexao_local50 As String)
        Me.String_de_conexao_local80 = String_de_conexao_local50
    End Sub
    ''' <summary>
    ''' Builds one row object per record, in whatever order the database returns them since there is
    ''' no ORDER BY; no matches gives an empty list. Only Comentario and Conta are NULL-checked, so
    ''' a NULL in any other selected column makes the implicit conversion throw.
    ''' </summary>
    Public Function LISTAR_TODAS_FORMAS(So_os_activos50 As Boolean) As List(Of FormasDePagamentoBD)

        'bd
        Dim connectadb As OleDb.OleDbConnection = New OleDb.OleDbConnection()
        Dim comandooleDb As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        connectadb.ConnectionString = String_de_conexao_local80
        connectadb.Open()
        Dim oledbreader As OleDb.OleDbDataReader

        Dim NOMES_DAS_COLUMNAS As String
        NOMES_DAS_COLUMNAS = "Numeracao, CodigoForma, Designacao, EhPadrao," + "Comentario, VamosUsar, Conta, TaxaDesconto"

        Dim TABELA As String
        TABELA = "tb100FormasDePgmto"

        Dim CONDICOES As String
        Dim Condicao1 As String
        Dim Condicao2 As String


        Condicao2 = ""
        ' Condicao1 is always present so Condicao2 can begin with AND; with So_os_activos50 True
        ' the text becomes " WHERE CodigoForma <> 'MF' AND VamosUsar = True", otherwise only the
        ' first condition applies.
        Condicao1 = " WHERE CodigoForma <> 'MF'"

        If So_os_activos50 = True Then
            Condicao2 = " AND VamosUsar = True"
        Else
        End If

        CONDICOES = Condicao1 & Condicao2

        Dim strsql As String = ""


        strsql = "SELECT " + NOMES_DAS_COLUMNAS + " FROM " + TABELA + CONDICOES + ""


        comandooleDb.CommandText = strsql
        comandooleDb.CommandType = CommandType.Text
        comandooleDb.Connection = connectadb
        oledbreader = comandooleDb.ExecuteReader

        Dim MFS As New List(Of FormasDePagamentoBD)

        Dim A As Integer = 0
        While oledbreader.Read()
            A += 1
            ' Each row gets the owner's connection string, not a copy of any other state.
            Dim AGF As New FormasDePagamentoBD(String_de_conexao_local80)
            AGF.Numeracao = oledbreader(0)
            AGF.CodigoAGT = oledbreader(1)
            AGF.Designacao = oledbreader(2)
            AGF.EhPadrao = oledbreader(3)
            ' Index 4 is Comentario and index 6 is Conta, following the order in
            ' NOMES_DAS_COLUMNAS; changing that list requires changing these indices.
            AGF.Comentario = If(oledbreader.IsDBNull(4), Nothing, CStr(oledbreader(4)))
            AGF.EmUso = oledbreader(5)
            AGF.ContaRelacionada = If(oledbreader.IsDBNull(6), Nothing, CStr(oledbreader(6)))
            AGF.TaxaDesconto = oledbreader(7)

            ' Derives the display texts from the booleans just read, so they always match the
            ' record at load time.
            If AGF.EmUso = True Then
                AGF.EmUsoPortugues = "Sim"
            Else
                AGF.EmUsoPortugues = "Não"
            End If

            If AGF.EhPadrao = True Then
                AGF.EhPadraoPortugues = "Sim"
            Else
                AGF.EhPadraoPortugues = "Não"
            End If


            MFS.Add(AGF)
        End While

        connectadb.Close()
        Return MFS
    End Function
    ''' <summary>
    ''' Returns every Designacao in the table, including the 'MF' row and inactive methods, unlike
    ''' LISTAR_TODAS_FORMAS; GetString throws if a Designacao is NULL.
    ''' </summary>
    Public Function LISTAR_NOMES() As List(Of String)


        'bd
        Dim connectadb As OleDb.OleDbConnection = New OleDb.OleDbConnection()
        Dim comandooleDb As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        connectadb.ConnectionString = String_de_conexao_local80
        connectadb.Open()
        Dim oledbreader As OleDb.OleDbDataReader

        Dim NOMES_DAS_COLUMNAS As String
        NOMES_DAS_COLUMNAS = "Designacao"

        Dim TABELA As String
        TABELA = "tb100FormasDePgmto"

        Dim CONDICOES As String

        CONDICOES = ""

        Dim strsql As String = ""


        strsql = "SELECT " + NOMES_DAS_COLUMNAS + " FROM " + TABELA + CONDICOES + ""


        comandooleDb.CommandText = strsql
        comandooleDb.CommandType = CommandType.Text
        comandooleDb.Connection = connectadb
        oledbreader = comandooleDb.ExecuteReader

        Dim NOMES As New List(Of String)

        While oledbreader.Read()

            NOMES.Add(oledbreader.GetString(0))
        End While

        connectadb.Close()
        Return NOMES
    End Function
    ''' <summary>
    ''' Looks up the row whose Designacao equals the argument exactly and maps it like
    ''' LISTAR_TODAS_FORMAS does. The result of Read is ignored: with no match, reading column 0
    ''' throws, and with several matches the first returned is used. The Finally block closes the
    ''' connection on both return and throw.
    ''' </summary>
    Public Function BUSCAR_TIPO_DE_PAGAMENTO_EM_STRING_POR_DESIGNACAO(DESIGNACAO50 As String) As FormasDePagamentoBD

        'bd
        Dim connectadb As OleDb.OleDbConnection = New OleDb.OleDbConnection()
        Dim comandooleDb As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        connectadb.ConnectionString = String_de_conexao_local80
        connectadb.Open()
        Dim oledbreader As OleDb.OleDbDataReader

        Dim NOMES_DAS_COLUMNAS As String = "Numeracao, CodigoForma, Designacao, EhPadrao," & "Comentario, VamosUsar, Conta, TaxaDesconto"

        Dim TABELA As String = "tb100FormasDePgmto"

        Dim CONDICOES As String = " WHERE Designacao = ?"

        Dim strsql As String = ""


        strsql = "SELECT " + NOMES_DAS_COLUMNAS + " FROM " + TABELA + CONDICOES + ""


        comandooleDb.CommandText = strsql
        comandooleDb.CommandType = CommandType.Text
        comandooleDb.Connection = connectadb
        ' OleDb parameters are positional, so the single ? is bound by order, not by name; a
        ' Nothing argument is sent as an empty string, which matches only a row whose Designacao
        ' is empty.
        comandooleDb.Parameters.AddWithValue("?", If(DESIGNACAO50, ""))
        oledbreader = comandooleDb.ExecuteReader

        Try
        oledbreader.Read()

        Dim AGF As New FormasDePagamentoBD(String_de_conexao_local80)

        AGF.Numeracao = oledbreader(0)
        AGF.CodigoAGT = oledbreader(1)
        AGF.Designacao = oledbreader(2)
        AGF.EhPadrao = oledbreader(3)
        AGF.Comentario = If(oledbreader.IsDBNull(4), Nothing, CStr(oledbreader(4)))
        AGF.EmUso = oledbreader(5)
        AGF.ContaRelacionada = If(oledbreader.IsDBNull(6), Nothing, CStr(oledbreader(6)))
        AGF.TaxaDesconto = oledbreader(7)

        If AGF.EmUso = True Then
            AGF.EmUsoPortugues = "Sim"
        Else
            AGF.EmUsoPortugues = "Não"
        End If

        If AGF.EhPadrao = True Then
            AGF.EhPadraoPortugues = "Sim"
        Else
            AGF.EhPadraoPortugues = "Não"
        End If


        Return AGF
        Finally
            connectadb.Close()
        End Try
    End Function
    ''' <summary>
    ''' Runs the same query and mapping as BUSCAR_TIPO_DE_PAGAMENTO_EM_STRING_POR_DESIGNACAO, with
    ''' the same behaviour on zero or several matches.
    ''' </summary>
    Public Function BUSCAR_UMA_FORMA(DESIGNACAO50 As String) As FormasDePagamentoBD

        'bd
        Dim connectadb As OleDb.OleDbConnection = New OleDb.OleDbConnection()
        Dim comandooleDb As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        connectadb.ConnectionString = String_de_conexao_local80
        connectadb.Open()
        Dim oledbreader As OleDb.OleDbDataReader

        Dim NOMES_DAS_COLUMNAS As String = "Numeracao, CodigoForma, Designacao, EhPadrao," & "Comentario, VamosUsar, Conta, TaxaDesconto"

        Dim TABELA As String = "tb100FormasDePgmto"

        Dim CONDICOES As String = " WHERE Designacao = ?"

        Dim strsql As String = ""


        strsql = "SELECT " + NOMES_DAS_COLUMNAS + " FROM " + TABELA + CONDICOES + ""


        comandooleDb.CommandText = strsql
        comandooleDb.CommandType = CommandType.Text
        comandooleDb.Connection = connectadb
        comandooleDb.Parameters.AddWithValue("?", If(DESIGNACAO50, ""))
        oledbreader = comandooleDb.ExecuteReader

        Try
        oledbreader.Read()

        Dim AGF As New FormasDePagamentoBD(String_de_conexao_local80)

        AGF.Numeracao = oledbreader(0)
        AGF.CodigoAGT = oledbreader(1)
        AGF.Designacao = oledbreader(2)
        AGF.EhPadrao = oledbreader(3)
        AGF.Comentario = If(oledbreader.IsDBNull(4), Nothing, CStr(oledbreader(4)))
        AGF.EmUso = oledbreader(5)
        AGF.ContaRelacionada = If(oledbreader.IsDBNull(6), Nothing, CStr(oledbreader(6)))
        AGF.TaxaDesconto = oledbreader(7)

        If AGF.EmUso = True Then
            AGF.EmUsoPortugues = "Sim"
        Else
            AGF.EmUsoPortugues = "Não"
        End If

        If AGF.EhPadrao = True Then
            AGF.EhPadraoPortugues = "Sim"
        Else
            AGF.EhPadraoPortugues = "Não"
        End If


        Return AGF
        Finally
            connectadb.Close()
        End Try
    End Function
    ''' <summary>
    ''' Maps a Designacao to its CodigoForma, the inverse of BUSCAR_NOME_POR_CODIGO; with no
    ''' matching row, reading column 0 throws instead of returning Nothing.
    ''' </summary>
    Public Function BUSCAR_CODIGO_POR_NOME(Nome50 As String) As String

        'bd
        Dim connectadb As OleDb.OleDbConnection = New OleDb.OleDbConnection()
        Dim comandooleDb As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        connectadb.ConnectionString = String_de_conexao_local80
        connectadb.Open()
        Dim oledbreader As OleDb.OleDbDataReader

        Dim CONDICOES As String = " WHERE Designacao = ?"
        Dim strsql As String = ""

        strsql = "SELECT CodigoForma FROM tb100FormasDePgmto" + CONDICOES + ""

        comandooleDb.CommandText = strsql
        comandooleDb.CommandType = CommandType.Text
        comandooleDb.Connection = connectadb
        comandooleDb.Parameters.AddWithValue("?", If(Nome50, ""))
        oledbreader = comandooleDb.ExecuteReader

        Try
        oledbreader.Read()

        Dim Codigo As String = oledbreader(0)

        Return Codigo
        Finally
            connectadb.Close()
        End Try
    End Function
    ''' <summary>
    ''' Returns True only when exactly one row has VamosUsar = True; for example 0 or 2 active
    ''' methods both give False. The count covers the 'MF' row too, and COUNT(CodigoForma) skips
    ''' rows whose code is NULL.
    ''' </summary>
    Public Function UNIFORMA_DE_PAGAMENTO() As Boolean

        'bd
        Dim connectadb As OleDb.OleDbConnection = New OleDb.OleDbConnection()
        Dim comandooleDb As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        connectadb.ConnectionString = String_de_conexao_local80
        connectadb.Open()
        Dim oledbreader As OleDb.OleDbDataReader

        Dim CONDICOES As String = " WHERE VamosUsar = True"
        Dim strsql As String = ""

        strsql = "SELECT COUNT(CodigoForma) FROM tb100FormasDePgmto" + CONDICOES + ""

        comandooleDb.CommandText = strsql
        comandooleDb.CommandType = CommandType.Text
        comandooleDb.Connection = connectadb
        oledbreader = comandooleDb.ExecuteReader

        ' An aggregate query always yields one row, so Read succeeds here even on an empty table,
        ' giving 0.
        oledbreader.Read()

        Dim Quantidade As Integer = oledbreader(0)

        connectadb.Close()

        If Quantidade = 1 Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Maps a CodigoForma to its Designacao; with no match, reading column 0 throws.
    ''' PADRONIZAR_ESTA_FORMA relies on this after its update.
    ''' </summary>
    Public Function BUSCAR_NOME_POR_CODIGO(Codigo50 As String) As String

        'bd
        Dim connectadb As OleDb.OleDbConnection = New OleDb.OleDbConnection()
        Dim comandooleDb As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        connectadb.ConnectionString = String_de_conexao_local80
        connectadb.Open()
        Dim oledbreader As OleDb.OleDbDataReader

        Dim CONDICOES As String = " WHERE CodigoForma = ?"
        Dim strsql As String = ""

        strsql = "SELECT Designacao FROM tb100FormasDePgmto" + CONDICOES + ""

        comandooleDb.CommandText = strsql
        comandooleDb.CommandType = CommandType.Text
        comandooleDb.Connection = connectadb
        comandooleDb.Parameters.AddWithValue("?", If(Codigo50, ""))
        oledbreader = comandooleDb.ExecuteReader

        Try
        oledbreader.Read()

        Dim Nome As String = oledbreader(0)

        Return Nome
        Finally
            connectadb.Close()
        End Try
    End Function
    ''' <summary>
    ''' Returns the Designacao of the first row returned with EhPadrao = True; without ORDER BY,
    ''' which row wins when several are marked is up to the database, and with none marked the read
    ''' of column 0 throws.
    ''' </summary>
    Public Function BUSCAR_NOME_DA_FORMA_PADRAO() As String

        'bd
        Dim connectadb As OleDb.OleDbConnection = New OleDb.OleDbConnection()
        Dim comandooleDb As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        connectadb.ConnectionString = String_de_conexao_local80
        connectadb.Open()
        Dim oledbreader As OleDb.OleDbDataReader

        Dim CONDICOES As String = " WHERE EhPadrao = True"
        Dim strsql As String = ""

        strsql = "SELECT Designacao FROM tb100FormasDePgmto" + CONDICOES + ""

        comandooleDb.CommandText = strsql
        comandooleDb.CommandType = CommandType.Text
        comandooleDb.Connection = connectadb
        oledbreader = comandooleDb.ExecuteReader

        Try
        oledbreader.Read()

        Dim Nome As String = oledbreader(0)

        Return Nome
        Finally
            connectadb.Close()
        End Try
    End Function
    ''' <summary>
    ''' Clears EhPadrao on every row, the 'MF' row included. RecordsAffected from the UPDATE gives
    ''' the row count, so the result is False only when no row was touched, for example on an empty
    ''' table.
    ''' </summary>
    Public Function DESPADRONIZAR_TUDO() As Boolean

        'bd
        Dim connectadb As OleDb.OleDbConnection = New OleDb.OleDbConnection()
        Dim comandooleDb As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        connectadb.ConnectionString = String_de_conexao_local80
        connectadb.Open()
        Dim oledbreader As OleDb.OleDbDataReader

        Dim SET_ As String = "EhPadrao = False"
        Dim strsql As String = ""

        strsql = "UPDATE tb100FormasDePgmto SET " + SET_ + ""

        comandooleDb.CommandText = strsql
        comandooleDb.CommandType = CommandType.Text
        comandooleDb.Connection = connectadb
        oledbreader = comandooleDb.ExecuteReader

        Dim CO As Integer = oledbreader.RecordsAffected

        connectadb.Close()
        If CO > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Sets TaxaDesconto for one CodigoForma and returns True only when exactly one row was
    ''' affected; an unknown code gives 0 and False, and duplicate codes give False even though
    ''' every duplicate was updated.
    ''' </summary>
    Public Function ACTUALIZAR_TAXA_DE_DESCONTO(Codigo_Forma50 As String, Valor50 As Double) As Boolean

        'bd
        Dim connectadb As OleDb.OleDbConnection = New OleDb.OleDbConnection()
        Dim comandooleDb As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        connectadb.ConnectionString = String_de_conexao_local80
        connectadb.Open()
        Dim oledbreader As OleDb.OleDbDataReader

        Dim SET_ As String = "TaxaDesconto" & " = ?"
        Dim WHERE As String = " WHERE CodigoForma = ?"

        Dim strsql As String = ""

        strsql = "UPDATE tb100FormasDePgmto SET " + SET_ + WHERE + ""

        comandooleDb.CommandText = strsql
        comandooleDb.CommandType = CommandType.Text
        comandooleDb.Connection = connectadb
        ' Parameters bind in the order the ? marks appear: the rate for SET first, then the code
        ' for WHERE; swapping these two calls would put the rate into the WHERE test.
        comandooleDb.Parameters.AddWithValue("?", Valor50)
        comandooleDb.Parameters.AddWithValue("?", If(Codigo_Forma50, ""))
        oledbreader = comandooleDb.ExecuteReader

        Dim CO As Integer = oledbreader.RecordsAffected

        connectadb.Close()
        If CO = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function USAR_ESTA_FORMA(Codigo_Forma50 As String, uSA50 As Boolean) As Boolean

        'bd
        Dim connectadb As OleDb.OleDbConnection = New OleDb.OleDbConnection()
        Dim comandooleDb As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        connectadb.ConnectionString = String_de_conexao_local80
        connectadb.Open()
        Dim oledbreader As OleDb.OleDbDataReader

        ' The Boolean is concatenated into the SQL text, giving "VamosUsar = True" or "VamosUsar =
        ' False"; only the code goes through a parameter.
        Dim SET_ As String = "VamosUsar" & " = " & uSA50 & ""
        Dim WHERE As String = " WHERE CodigoForma = ?"

        Dim strsql As String = ""

        strsql = "UPDATE tb100FormasDePgmto SET " + SET_ + WHERE + ""

        comandooleDb.CommandText = strsql
        comandooleDb.CommandType = CommandType.Text
        comandooleDb.Connection = connectadb
        comandooleDb.Parameters.AddWithValue("?", If(Codigo_Forma50, ""))
        oledbreader = comandooleDb.ExecuteReader

        Dim CO As Integer = oledbreader.RecordsAffected

        connectadb.Close()
        ' Exactly one affected row counts as success; an unknown code gives 0 and duplicate codes
        ' give more than 1, both returning False.
        If CO = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Marks one method as default, then stores its name as a preference. True requires both steps:
    ''' exactly one row updated and the preference call returning True. Other rows keep their
    ''' EhPadrao value, so DESPADRONIZAR_TUDO must come first to leave a single default.
    ''' </summary>
    Public Function PADRONIZAR_ESTA_FORMA(Codigo_Forma50 As String) As Boolean

        'bd
        Dim connectadb As OleDb.OleDbConnection = New OleDb.OleDbConnection()
        Dim comandooleDb As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        connectadb.ConnectionString = String_de_conexao_local80
        connectadb.Open()
        Dim oledbreader As OleDb.OleDbDataReader

        Dim SET_ As String = "EhPadrao = True"
        Dim WHERE As String = " WHERE CodigoForma = ?"

        Dim strsql As String = ""

        strsql = "UPDATE tb100FormasDePgmto SET " + SET_ + WHERE + ""

        comandooleDb.CommandText = strsql
        comandooleDb.CommandType = CommandType.Text
        comandooleDb.Connection = connectadb
        comandooleDb.Parameters.AddWithValue("?", If(Codigo_Forma50, ""))
        oledbreader = comandooleDb.ExecuteReader

        Dim CO As Integer = oledbreader.RecordsAffected

        ' The connection is closed before BUSCAR_NOME_POR_CODIGO runs, since that method opens a
        ' connection of its own.
        connectadb.Close()
        If CO = 1 Then
            Dim Nome_da_forma = Me.BUSCAR_NOME_POR_CODIGO(Codigo_Forma50)
            ' The preference under "EMPRESA_FormaPgmtoPadrao" holds the Designacao, not the code;
            ' if this call fails, the table is already updated while the method returns False.
            Dim resposta_da_pos_actualizacao = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(String_de_conexao_local80, "EMPRESA_FormaPgmtoPadrao", Nome_da_forma)
            If resposta_da_pos_actualizacao = True Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

End Class
