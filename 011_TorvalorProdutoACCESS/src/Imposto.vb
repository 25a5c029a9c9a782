' Reads and writes tax rows of tb100Impostos through OleDb, with this class serving both as the
' record, whose properties mirror the columns plus the category name from tb100CategoriaImpostos,
' and as the data gateway. Instance methods use the connection string given to the constructor,
' while Shared methods take it as an argument so they can run without an instance. Each call opens
' its own connection, runs one text command whose "?" placeholders are bound by position, and
' closes the connection again. The full-record lookups join each tax to its category row and copy
' columns into a new Imposto by index. LISTAR_TODOS builds its list by calling the Shared lookup
' by code once per row, and BUSCAR_E_ESCREVER_CODIGO_IMPOSTO pairs a rate lookup with a price
' calculation that is written into WinForms controls.
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports Eldatix

Public Class Imposto

    ''' <summary>
    ''' 1-based position of the record in the list built by LISTAR_TODOS; the lookup methods leave
    ''' it at 0.
    ''' </summary>
    Public Property Numeracao As Integer
    Public Property CodigoCategoriaImposto As String
    Public Property PaisDoImposto As String
    Public Property CodigoDoImpostoAGT1 As String
    ''' <summary>
    ''' Filled from the CodigoImposto column, which is the key used by Actualiar, DESACTIVAR and the
    ''' lookup by code.
    ''' </summary>
    Public Property CodigoDoImpostoJalnevan1 As String
    Public Property DescricaoDoImposto As String
    ''' <summary>
    ''' Filled from C.Designacao of the joined category row, not from tb100Impostos.
    ''' </summary>
    Public Property Nome_Categoria As String
    Public Property DataDeFimDeVigencia As Date
    ''' <summary>
    ''' Used as a percentage by BUSCAR_E_ESCREVER_CODIGO_IMPOSTO, which divides it by 100, so 14
    ''' means 14%.
    ''' </summary>
    Public Property TaxaDoImposto As Double
    Public Property Eh_estatico As Boolean
    Public Property MontanteDoImposto As Double
    Public Property Estado As String
    Public Property Excluido As String

    ''' <summary>
    ''' Set once by the constructor and copied into every Imposto that the instance methods create,
    ''' so the returned records can run further lookups against the same database.
    ''' </summary>
    Private Property String_de_conexao_local80 As String

    Public Sub New(String_de_conexao_local50 As String)
        Me.String_de_conexao_local80 = String_de_conexao_local50
    End Sub

    ''' <summary>
    ''' Shows a message box and sends no command to the database; no return value is assigned, so
    ''' callers receive Nothing.
    ''' </summary>
    Public Shared Function ADICIONAR(Id_Cat50 As String, Designacao50 As String, Taxa80 As Double, Montante50 As Double) As String
        MessageBox.Show("Não é permitido eliminar, por que´~oes de segurança!")
    End Function

    ''' <summary>
    ''' Overwrites only the description, rate, static flag, amount and state of the row whose
    ''' CodigoImposto equals Id_Imposto80. Category, country, codes and end date keep their stored
    ''' values.
    ''' </summary>
    Public Function Actualiar(Id_Imposto80 As String, Designacao50 As String, Taxa80 As Double, Eh_Estatico50 As Boolean, Montante50 As Double, eSTADO50 As String) As Boolean

        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cn.ConnectionString = String_de_conexao_local80
        cn.Open()
        Dim dr As OleDbDataReader
        Dim Parte1 As String = "DescricaoDoImposto = ?,"
        Dim Parte2 As String = "TaxaDoImposto = ?, EhEstatico = ?,"
        Dim Parte3 As String = "MontanteDoImposto = ?, Estado = ?"
        Dim Parte4 As String = Parte1 & Parte2 & Parte3
        Dim Parte11 As String = " WHERE CodigoImposto = ?"
        Dim sql As String = "UPDATE tb100Impostos SET " & Parte4 & Parte11 & ""
        cmd.CommandText = sql
        ' The OleDb provider ignores the "?" names and binds parameters by position, so these six
        ' calls must stay in the same order as the placeholders in Parte4 and Parte11, with the
        ' key last. Nothing arguments are sent as empty strings.
        cmd.Parameters.AddWithValue("?", If(Designacao50, ""))
        ' Rate and amount are sent as text produced by CStr under the current culture, and the
        ' provider converts that text into the column type.
        cmd.Parameters.AddWithValue("?", CStr(Taxa80))
        cmd.Parameters.AddWithValue("?", Eh_Estatico50)
        cmd.Parameters.AddWithValue("?", CStr(Montante50))
        cmd.Parameters.AddWithValue("?", If(eSTADO50, ""))
        cmd.Parameters.AddWithValue("?", If(Id_Imposto80, ""))

        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        dr = cmd.ExecuteReader
        ' For an UPDATE run through a reader, RecordsAffected gives the number of rows changed.
        ' The connection is closed before this count is tested.
        Dim Linhas_tocadas As Integer = dr.RecordsAffected
        cn.Close()
        ' Only exactly one changed row counts as success. A code that matches nothing gives 0 and
        ' returns False, and a code shared by two rows updates both but still returns False.
        If Linhas_tocadas = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Writes Valor50 into Estado for one CodigoImposto and reports success under the same one-row
    ''' rule as Actualiar.
    ''' </summary>
    Public Function DESACTIVAR(Codigo_Imposto50 As String, Valor50 As String) As Boolean

        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cn.ConnectionString = String_de_conexao_local80
        cn.Open()
        Dim dr As OleDbDataReader

        Dim sql As String = "UPDATE tb100Impostos SET Estado = ? WHERE CodigoImposto = ?"
        cmd.CommandText = sql
        ' Valor50 may arrive either plain or as a quoted SQL literal, and both forms store the
        ' same text. For example, Activo and 'Activo' both store Activo.
        cmd.Parameters.AddWithValue("?", ValorDeLiteral(If(Valor50, "")))
        cmd.Parameters.AddWithValue("?", If(Codigo_Imposto50, ""))
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        dr = cmd.ExecuteReader
        Dim Linhas_tocadas As Integer = dr.RecordsAffected
        cn.Close()
        If Linhas_tocadas = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' If the trimmed text is at least two characters long and both starts and ends with a single
    ''' quote, the outer quotes are removed and each doubled quote is collapsed. For example, "
    ''' 'it''s' " becomes it's. A lone ' has length 1 and is returned unchanged.
    ''' </summary>
    Private Shared Function ValorDeLiteral(Valor50 As String) As String
        Dim Texto As String = Valor50.Trim()
        If Texto.Length >= 2 AndAlso Texto.StartsWith("'") AndAlso Texto.EndsWith("'") Then
            Return Texto.Substring(1, Texto.Length - 2).Replace("''", "'")
        End If
        ' Unquoted input is returned as it was passed, surrounding spaces included, because the
        ' trimmed copy is used only for the quoted case. Callers pass If(x, "") so Trim is never
        ' called on Nothing.
        Return Valor50
    End Function

    ''' <summary>
    ''' The comma join with the WHERE condition is an inner join, so a tax without a matching
    ''' category row is not found. With no row, Nothing is returned; with several rows, the first
    ''' one is used.
    ''' </summary>
    Public Function BUSCAR_UM_IMPOSTO_POR_NOME(nOME_do_Imposto50 As String) As Imposto

        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cn.ConnectionString = String_de_conexao_local80
        cn.Open()
        ' The Try starts after Open succeeds, so Finally closes the connection on the early
        ' Nothing return, on the normal return and when a cast on a DBNull column throws.
        Try
        Dim dr As OleDbDataReader

        Dim parte1 As String = "I.CodigoCategoriaImposto, I.CodigoImposto, I.PaisDoImposto, I.CodigoImpostoAGT,"
        Dim parte2 As String = "I.DescricaoDoImposto, I.DataDeFimDeVigencia, I.TaxaDoImposto, I.EhEstatico, I.MontanteDoImposto, I.Excluido, I.Estado,"
        Dim parte3 As String = "C.Designacao"
        Dim Colunas As String = parte1 & parte2 & parte3

        Dim Tabelas As String = "tb100Impostos as I, tb100CategoriaImpostos as C"
        Dim Condição_left_join As String = " where I.CodigoCategoriaImposto = C.CodigoCategoriaImposto and I.DescricaoDoImposto = ?"
        Dim sql As String = "SELECT " & Colunas & " FROM " & Tabelas & Condição_left_join & ""
        cmd.CommandText = sql
        cmd.Parameters.AddWithValue("?", If(nOME_do_Imposto50, ""))

        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        dr = cmd.ExecuteReader
        If Not dr.Read() Then Return Nothing
        Dim Imposto As New Imposto(String_de_conexao_local80)
        ' Item indices follow the order of Colunas, so any change to the column list means
        ' renumbering these lines. Column 1, CodigoImposto, goes into CodigoDoImpostoJalnevan1. A
        ' DBNull in any column throws on assignment to the typed property.
        Imposto.CodigoCategoriaImposto = dr.Item(0)
        Imposto.CodigoDoImpostoJalnevan1 = dr.Item(1)
        Imposto.PaisDoImposto = dr.Item(2)
        Imposto.CodigoDoImpostoAGT1 = dr.Item(3)
        Imposto.DescricaoDoImposto = dr.Item(4)
        Imposto.DataDeFimDeVigencia = dr.Item(5)
        Imposto.TaxaDoImposto = dr.Item(6)
        Imposto.Eh_estatico = dr.Item(7)
        Imposto.MontanteDoImposto = dr.Item(8)
        Imposto.Excluido = dr.Item(9)
        Imposto.Estado = dr.Item(10)
        Imposto.Nome_Categoria = dr.Item(11)
        Return Imposto
        Finally
            cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Shared, with the connection string passed in, so LISTAR_TODOS can call it once per code. The
    ''' returned record carries St50 for later instance calls.
    ''' </summary>
    Public Shared Function BUSCAR_UM_IMPOSTO_POR_CODIGO(St50 As String, Codigo_do_Imposto50 As String) As Imposto

        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cn.ConnectionString = St50
        cn.Open()
        Try
        Dim dr As OleDbDataReader

        Dim parte1 As String = "I.CodigoCategoriaImposto, I.CodigoImposto, I.PaisDoImposto, I.CodigoImpostoAGT,"
        Dim parte2 As String = "I.DescricaoDoImposto, I.DataDeFimDeVigencia, I.TaxaDoImposto, I.EhEstatico, I.MontanteDoImposto, I.Excluido, I.Estado,"
        Dim parte3 As String = "C.Designacao"
        Dim Colunas As String = parte1 & parte2 & parte3

        Dim Tabelas As String = "tb100Impostos as I, tb100CategoriaImpostos as C"
        Dim Condição_left_join As String = " where I.CodigoCategoriaImposto = C.CodigoCategoriaImposto and I.CodigoImposto = ?"
        Dim sql As String = "SELECT " & Colunas & " FROM " & Tabelas & Condição_left_join & ""
        cmd.CommandText = sql
        cmd.Parameters.AddWithValue("?", If(Codigo_do_Imposto50, ""))

        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        dr = cmd.ExecuteReader
        ' The result of Read is not checked. With no matching tax, or a tax whose category has no
        ' row in tb100CategoriaImpostos, dr.Item throws, and Finally closes the connection as the
        ' exception propagates. Columns map by the same indices as in BUSCAR_UM_IMPOSTO_POR_NOME.
        dr.Read()
        Dim Imposto As New Imposto(St50)
        Imposto.CodigoCategoriaImposto = dr.Item(0)
        Imposto.CodigoDoImpostoJalnevan1 = dr.Item(1)
        Imposto.PaisDoImposto = dr.Item(2)
        Imposto.CodigoDoImpostoAGT1 = dr.Item(3)
        Imposto.DescricaoDoImposto = dr.Item(4)
        Imposto.DataDeFimDeVigencia = dr.Item(5)
        Imposto.TaxaDoImposto = dr.Item(6)
        Imposto.Eh_estatico = dr.Item(7)
        Imposto.MontanteDoImposto = dr.Item(8)
        Imposto.Excluido = dr.Item(9)
        Imposto.Estado = dr.Item(10)
        Imposto.Nome_Categoria = dr.Item(11)
        Return Imposto
        Finally
            cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Looks up a tax by its category code and its CodigoImpostoAGT together. The first returned
    ''' row is used if the pair is not unique, and an exception is thrown at dr.Item if no row
    ''' matches.
    ''' </summary>
    Public Function BUSCAR_UM_IMPOSTO_POR_CODIGO_DA_CATEGORIA_E_CODIGO_IMPOSTO_AGT(Codigo_Categoria50 As String, Codigo_Imposto_AGT50 As String) As Imposto

        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cn.ConnectionString = String_de_conexao_local80
        cn.Open()
        Try
        Dim dr As OleDbDataReader

        Dim parte1 As String = "I.CodigoCategoriaImposto, I.CodigoImposto, I.PaisDoImposto, I.CodigoImpostoAGT,"
        Dim parte2 As String = "I.DescricaoDoImposto, I.DataDeFimDeVigencia, I.TaxaDoImposto, I.EhEstatico, I.MontanteDoImposto, I.Excluido, I.Estado,"
        Dim parte3 As String = "C.Designacao"
        Dim Colunas As String = parte1 & parte2 & parte3


        Dim Tabelas As String = "tb100Impostos as I, tb100CategoriaImpostos as C"

        Dim Condição_left_join As String = " where I.CodigoCategoriaImposto = C.CodigoCategoriaImposto and " &
            "I.CodigoCategoriaImposto " &
            "= ?" & " AND I.CodigoImpostoAGT = ?"

        Dim sql As String = "SELECT " & Colunas & " FROM " & Tabelas & Condição_left_join & ""
        cmd.CommandText = sql
        ' The category code is bound first and the AGT code second, matching the order of the two
        ' placeholders in the WHERE clause.
        cmd.Parameters.AddWithValue("?", If(Codigo_Categoria50, ""))
        cmd.Parameters.AddWithValue("?", If(Codigo_Imposto_AGT50, ""))

        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        dr = cmd.ExecuteReader
        dr.Read()
        Dim Imposto As New Imposto(String_de_conexao_local80)
        Imposto.CodigoCategoriaImposto = dr.Item(0)
        Imposto.CodigoDoImpostoJalnevan1 = dr.Item(1)
        Imposto.PaisDoImposto = dr.Item(2)
        Imposto.CodigoDoImpostoAGT1 = dr.Item(3)
        Imposto.DescricaoDoImposto = dr.Item(4)
        Imposto.DataDeFimDeVigencia = dr.Item(5)
        Imposto.TaxaDoImposto = dr.Item(6)
        Imposto.Eh_estatico = dr.Item(7)
        Imposto.MontanteDoImposto = dr.Item(8)
        Imposto.Excluido = dr.Item(9)
        Imposto.Estado = dr.Item(10)
        Imposto.Nome_Categoria = dr.Item(11)
        Return Imposto
        Finally
            cn.Close()
        End Try
    End Function

    Public Function BUSCAR_UM_IMPOSTO_PADRAO(Codigo_Categoria50 As String, Codigo_Imposto_AGT50 As String) As Imposto

        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cn.ConnectionString = String_de_conexao_local80
        cn.Open()
        Try
        Dim dr As OleDbDataReader

        Dim parte1 As String = "I.CodigoCategoriaImposto, I.CodigoImposto, I.PaisDoImposto, I.CodigoImpostoAGT,"
        Dim parte2 As String = "I.DescricaoDoImposto, I.DataDeFimDeVigencia, I.TaxaDoImposto, I.EhEstatico, I.MontanteDoImposto, I.Excluido, I.Estado,"
        Dim parte3 As String = "C.Designacao"
        Dim Colunas As String = parte1 & parte2 & parte3


        Dim Tabelas As String = "tb100Impostos as I, tb100CategoriaImpostos as C"
        ' The condition uses the fixed literals 'IVA' and 'ISE' in the SQL text, and the command
        ' has no parameters, so Codigo_Categoria50 and Codigo_Imposto_AGT50 do not affect the row
        ' found.
        Dim Condição_left_join As String = " where I.CodigoCategoriaImposto = C.CodigoCategoriaImposto and " &
            "I.CodigoCategoriaImposto " &
            "= " & "'IVA'" & " AND I.CodigoImpostoAGT = " & "'ISE'"

        Dim sql As String = "SELECT " & Colunas & " FROM " & Tabelas & Condição_left_join & ""
        cmd.CommandText = sql

        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        dr = cmd.ExecuteReader
        dr.Read()
        Dim Imposto As New Imposto(String_de_conexao_local80)
        Imposto.CodigoCategoriaImposto = dr.Item(0)
        Imposto.CodigoDoImpostoJalnevan1 = dr.Item(1)
        Imposto.PaisDoImposto = dr.Item(2)
        Imposto.CodigoDoImpostoAGT1 = dr.Item(3)
        Imposto.DescricaoDoImposto = dr.Item(4)
        Imposto.DataDeFimDeVigencia = dr.Item(5)
        Imposto.TaxaDoImposto = dr.Item(6)
        Imposto.Eh_estatico = dr.Item(7)
        Imposto.MontanteDoImposto = dr.Item(8)
        Imposto.Excluido = dr.Item(9)
        Imposto.Estado = dr.Item(10)
        Imposto.Nome_Categoria = dr.Item(11)
        Return Imposto
        Finally
            cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the full record, category name included, for every row whose Excluido is False,
    ''' numbered 1, 2, 3 in the order the reader yields them. The query has no ORDER BY, so that
    ''' order is whatever the provider returns.
    ''' </summary>
    Public Function LISTAR_TODOS() As List(Of Imposto)

        Dim Imposto As New Imposto(String_de_conexao_local80)
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cn.ConnectionString = String_de_conexao_local80
        cn.Open()
        Try
        Dim dr As OleDbDataReader
        Dim select_imposto As String = "CodigoImposto"
        Dim select_RESTO As String = ""
        Dim Colunas As String = select_imposto & select_RESTO
        Dim where As String = " where Excluido = False"
        Dim sql As String = "SELECT " & Colunas & " FROM tb100Impostos" & where & ""
        cmd.CommandText = sql

        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        dr = cmd.ExecuteReader
        Dim lista_Imposto As New List(Of Imposto)
        Dim Numeracao As Integer = 0

        While dr.Read = True
            ' The counter is incremented before each assignment, so the first record gets
            ' Numeracao 1.
            Numeracao = Numeracao + 1
            Dim CODIGO_IMPOSTO As String = dr.GetString(0)

            Imposto = New Imposto(String_de_conexao_local80)
            ' Each code triggers a separate Shared lookup that opens its own connection while this
            ' reader is still open on the outer connection. A single tax whose category row is
            ' missing throws there and ends the whole listing.
            Imposto = Imposto.BUSCAR_UM_IMPOSTO_POR_CODIGO(String_de_conexao_local80, CODIGO_IMPOSTO)
            Imposto.Numeracao = Numeracao
            lista_Imposto.Add(Imposto)

        End While
        Return lista_Imposto
        Finally
            cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the descriptions of taxes that are not excluded, whose Estado is 'Activo' and whose
    ''' category is not 'NS', with duplicates kept and no ORDER BY applied. GetString throws on a
    ''' DBNull description.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_NOMES_DE_IMPOSTOS_ACTIVOS(StPrincipal50 As String) As List(Of String)
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cn.ConnectionString = StPrincipal50
        cn.Open()
        Dim dr As OleDbDataReader
        Dim Condição_left_join As String = " where Excluido = False and Estado = 'Activo' and CodigoCategoriaImposto <> 'NS'"
        Dim sql As String = "SELECT DescricaoDoImposto FROM tb100Impostos" & Condição_left_join & ""

        cmd.CommandText = sql
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        dr = cmd.ExecuteReader
        Dim lista_Imposto As New List(Of String)
        While dr.Read = True
            lista_Imposto.Add(dr.GetString(0))
        End While
        cn.Close()
        Return lista_Imposto
    End Function

    Public Function LISTAR_TODOS_CODIGO_DE_IMPOSTOS_ACTIVOS() As List(Of String)
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cn.ConnectionString = String_de_conexao_local80
        cn.Open()
        Dim dr As OleDbDataReader

        ' There is no WHERE clause, so this returns CodigoImpostoAGT for every row whatever
        ' Excluido and Estado hold, with duplicates kept.
        Dim sql As String = "SELECT CodigoImpostoAGT FROM tb100Impostos"

        cmd.CommandText = sql

        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        dr = cmd.ExecuteReader
        Dim lista_Imposto As New List(Of String)
        While dr.Read = True
            lista_Imposto.Add(dr.GetString(0))
        End While
        cn.Close()
        Return lista_Imposto
    End Function

    Public Function LISTAR_SO_NOMES_DE_IMPOSTOS_DA_CATEGORIA_IVA() As List(Of String)
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cn.ConnectionString = String_de_conexao_local80
        cn.Open()
        Dim dr As OleDbDataReader

        ' Applies the same exclusion and state filter as LISTAR_TODOS_NOMES_DE_IMPOSTOS_ACTIVOS,
        ' but restricted to category 'IVA' instead of excluding 'NS'.
        Dim Condição_left_join As String = " where Excluido = False and Estado = 'Activo' AND CodigoCategoriaImposto = 'IVA'"
        Dim sql As String = "SELECT DescricaoDoImposto FROM tb100Impostos" & Condição_left_join & ""

        cmd.CommandText = sql

        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        dr = cmd.ExecuteReader
        Dim lista_Imposto As New List(Of String)
        While dr.Read = True
            lista_Imposto.Add(dr.GetString(0))
        End While
        cn.Close()
        Return lista_Imposto
    End Function

    ''' <summary>
    ''' Returns the description of the tax whose CodigoImposto equals cODIGO50.
    ''' </summary>
    Public Function BUSCAR_NOME_POR_CODIGO_SIGE(cODIGO50 As String) As String
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cn.ConnectionString = String_de_conexao_local80
        cn.Open()
        Try
        Dim dr As OleDbDataReader
        Dim sql As String = "SELECT DescricaoDoImposto FROM tb100Impostos WHERE CodigoImposto = ?"
        cmd.CommandText = sql
        cmd.Parameters.AddWithValue("?", If(cODIGO50, ""))
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        dr = cmd.ExecuteReader
        dr.Read()
        ' If several rows match, the first one is returned. If none match, Read returns False and
        ' GetString throws, and Finally still closes the connection. The three lookups that follow
        ' behave the same way.
        Return dr.GetString(0)
        Finally
            cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Several taxes can share a CodigoImpostoAGT, because elsewhere a category is needed to pin
    ''' one down, so this returns whichever matching row the reader yields first.
    ''' </summary>
    Public Function BUSCAR_NOME_POR_CODIGO_AGT(CodigoDoImpostoAGT50 As String) As String
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cn.ConnectionString = String_de_conexao_local80
        cn.Open()
        Try
        Dim dr As OleDbDataReader
        Dim sql As String = "SELECT DescricaoDoImposto FROM tb100Impostos WHERE CodigoImpostoAGT = ?"
        cmd.CommandText = sql
        cmd.Parameters.AddWithValue("?", If(CodigoDoImpostoAGT50, ""))
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        dr = cmd.ExecuteReader
        dr.Read()
        Return dr.GetString(0)
        Finally
            cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' The argument is compared with DescricaoDoImposto, and the AGT code of the first matching row
    ''' is returned.
    ''' </summary>
    Public Function BUSCAR_CODIGO_AGT_POR_NOME(CodigoDoImpostoAGT50 As String) As String
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cn.ConnectionString = String_de_conexao_local80
        cn.Open()
        Try
        Dim dr As OleDbDataReader
        Dim sql As String = "SELECT CodigoImpostoAGT FROM tb100Impostos WHERE DescricaoDoImposto = ?"
        cmd.CommandText = sql
        cmd.Parameters.AddWithValue("?", If(CodigoDoImpostoAGT50, ""))
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        dr = cmd.ExecuteReader
        dr.Read()
        Return dr.GetString(0)
        Finally
            cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the CodigoCategoriaImposto of the first tax whose description equals the argument.
    ''' </summary>
    Public Function BASCA_ME_O_CODIGO_DA_CATEGORIA_POR_NOME(Nome_do_Imposto50 As String) As String
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cn.ConnectionString = String_de_conexao_local80
        cn.Open()
        Try
        Dim dr As OleDbDataReader
        Dim sql As String = "SELECT CodigoCategoriaImposto FROM tb100Impostos WHERE DescricaoDoImposto = ?"
        cmd.CommandText = sql
        cmd.Parameters.AddWithValue("?", If(Nome_do_Imposto50, ""))
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        dr = cmd.ExecuteReader
        dr.Read()
        Return dr.GetString(0)
        Finally
            cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Looks up the tax named in ComboImposto50, writes its code and rate into the footer and
    ''' legend, recomputes the displayed price and returns the rate. ComboImposto50,
    ''' UnidadeDesconto50 (when a discount is typed) and the four output controls must not be
    ''' Nothing, while the price and discount boxes may be Nothing and then count as 0.
    ''' </summary>
    Public Shared Function BUSCAR_E_ESCREVER_CODIGO_IMPOSTO(St50 As String, ComboImposto50 As ComboBox, RodapeCodigoImposto50 As ToolStripStatusLabel,
                                                            RodapeTaxaIVA50 As ToolStripStatusLabel, LegendaTaxaImposto50 As Label,
                                                            CaixaPreSemImposto50 As TextBox, LegendaPrecoLiquido50 As Label, Desconto50 As TextBox,
                                                            UnidadeDesconto50 As ComboBox) As Double

        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cn.ConnectionString = St50
        cn.Open()
        Try
        Dim dr As OleDbDataReader
        Dim sql As String = "SELECT CodigoImposto, TaxaDoImposto FROM tb100Impostos WHERE DescricaoDoImposto = ?"
        cmd.CommandText = sql
        ' The combo's visible text is matched against DescricaoDoImposto. If no tax has that
        ' description, dr.Item throws and no control is updated.
        cmd.Parameters.AddWithValue("?", If(ComboImposto50.Text, ""))
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        dr = cmd.ExecuteReader
        dr.Read()
        Dim CodigoDoImposto As String = dr.Item(0)
        Dim TaxaEncontrada As Double = dr.Item(1)
        ' The connection is closed as soon as the two values are read, before any UI work. The
        ' Close in Finally then runs on an already closed connection, which has no further effect.
        cn.Close()
        Dim Legenda_da_taxa As String = Converter.COLOCAR_NO_FORMATO_CLIENTE(TaxaEncontrada, True, "%", 4)
        '/****** CALCULAR O PREÇO LÍQUIDO */
        Dim PreBruto As Double = 0
        If Not CaixaPreSemImposto50 Is Nothing Then
            If CaixaPreSemImposto50.Text.Trim <> "" Then
                ' The box's text is implicitly converted to Double under the current culture, so
                ' non-numeric text throws here before any control is written.
                PreBruto = CaixaPreSemImposto50.Text
            End If
        End If
        Dim Desconto100 As Double = 0
        Dim ValDesconto As Double = 0
        If Not Desconto50 Is Nothing Then
            If Desconto50.Text.Trim <> "" Then
                Desconto100 = CDbl(Desconto50.Text)
                ValDesconto = Desconto100
                ' A discount unit of "%" makes the typed discount a percentage of the gross price.
                ' Any other unit text treats it as an absolute amount.
                If UCase(UnidadeDesconto50.Text) = "%" Then
                    ValDesconto = (PreBruto * Desconto100) / 100
                End If

            End If
        End If
        Dim PreLiquido As Double = PreBruto - ValDesconto
        ' For example, with gross 1000, discount 10 with unit "%" and rate 14: the discount is
        ' 100, the net is 900, the tax is 126 and the total is 1026. With the same discount as an
        ' absolute amount of 10: the net is 990, the tax is 138.6 and the total is 1128.6.
        Dim MontanteIVa As Double = (PreLiquido * TaxaEncontrada) / 100
        Dim PreLiquidoComIva As Double = PreLiquido + MontanteIVa
        ' The value shown as the net price is PreLiquidoComIva, meaning after the discount and
        ' with tax added.
        Dim PreLiquido_formatado As String = Converter.COLOCAR_NO_FORMATO_CLIENTE(PreLiquidoComIva, True, "AOA", 4)

        RodapeCodigoImposto50.Text = CodigoDoImposto
        LegendaTaxaImposto50.Text = Legenda_da_taxa
        ' The raw rate is converted implicitly to text here, unformatted, whereas
        ' LegendaTaxaImposto50 shows the formatted version.
        RodapeTaxaIVA50.Text = TaxaEncontrada
        LegendaPrecoLiquido50.Text = PreLiquido_formatado
        Return TaxaEncontrada
        Finally
            cn.Close()
        End Try
    End Function
End Class
