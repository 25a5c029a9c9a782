''' <summary>
''' Reads and updates the tax table tb100Impostos in an OleDb database and turns its rows into
''' Imposto27 objects or lists of strings. Each instance keeps the connection string given to its
''' constructor. Every instance method opens its own connection with that string, runs one query and
''' closes it; shared methods take the connection string as an argument instead. The single-row
''' lookups join tb100CategoriaImpostos and copy the same twelve columns by position. LISTAR_TODOS
''' builds its list by calling BUSCAR_UM_IMPOSTO_POR_CODIGO once per code, and
''' BUSCAR_E_ESCREVER_CODIGO_IMPOSTO combines a lookup with a price calculation that it writes into
''' form controls.
''' </summary>
Public Class Imposto27

    ''' <summary>
    ''' Set only by LISTAR_TODOS, as the 1-based position of the row in its result; objects from the
    ''' single lookups keep 0.
    ''' </summary>
    Property Numeracao As Integer
    Property CodigoCategoriaImposto As String
    Property PaisDoImposto As String
    Property CodigoDoImpostoAGT1 As String
    ''' <summary>
    ''' Holds the table's CodigoImposto column, which is the key that Actualiar and DESACTIVAR match
    ''' in their WHERE clauses.
    ''' </summary>
    Property CodigoDoImpostoJalnevan1 As String
    Property DescricaoDoImposto As String
    ''' <summary>
    ''' Comes from C.Designacao in the joined category table, not from tb100Impostos.
    ''' </summary>
    Property Nome_Categoria As String
    Property DataDeFimDeVigencia As Date
    ''' <summary>
    ''' Treated as a percentage: BUSCAR_E_ESCREVER_CODIGO_IMPOSTO divides it by 100, so 14 means
    ''' 14%.
    ''' </summary>
    Property TaxaDoImposto As Double
    Property Eh_estatico As Boolean
    Property MontanteDoImposto As Double
    Property Estado As String
    Property Excluido As String

    ''' <summary>
    ''' Copied into every Imposto27 that the lookups create, so a returned object can run its own
    ''' queries against the same database.
    ''' </summary>
    Private Property String_de_conexao_local80 As String


    Public Sub New(String_de_conexao_local50 As String)
        'Sub construtor. Apenas safa String de conexao ao sistama
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub


    Public Shared Function ADICIONAR(Id_Cat50 As String, Designacao50 As String, Taxa80 As Double, Montante50 As Double) As String
        MessageBox.Show("Não é permitido eliminar, por que´~oes de segurança!")
    End Function

    ''' <summary>
    ''' OleDb binds "?" placeholders by position, not by name, so the parameters are added in
    ''' placeholder order: description, rate, static flag, amount, state, and last the code for the
    ''' WHERE clause. Returns True only when exactly one row changed; an unknown code (0 rows) or a
    ''' code shared by several rows both give False.
    ''' </summary>
    Function Actualiar(Id_Imposto80 As String, Designacao50 As String, Taxa80 As Double, Eh_Estatico50 As Boolean, Montante50 As Double, eSTADO50 As String) As Boolean
        'BASE DE DADOS LOCAL 
        'Actualizar O Imposto  --Cuidado.....
        Dim Cn As New OleDb.OleDbConnection
        Dim CmD As New OleDb.OleDbCommand
        Cn.ConnectionString = String_de_conexao_local80
        Cn.Open()
        Dim Rd As OleDb.OleDbDataReader
        ' The fragments are joined with no separator, so the first two end with the comma that
        ' divides them from the next assignment; dropping one would run two assignments together
        ' in the SQL.
        Dim Custom1x As String = "DescricaoDoImposto = ?,"
        Dim Custom2 As String = "TaxaDoImposto = ?, EhEstatico = ?,"
        Dim Custom3 As String = "MontanteDoImposto = ?, Estado = ?"
        Dim CuSTOM4 As String = Custom1x & Custom2 & Custom3
        Dim StD As String = "SET "
        Dim STF As String = " WHERE CodigoImposto = ?"
        Dim CustomFinal As String = "UPDATE tb100Impostos " & StD & CuSTOM4 & STF & ""
        CmD.CommandText = CustomFinal
        CmD.CommandType = CommandType.Text
        CmD.Connection = Cn
        ' A Nothing argument becomes an empty string, so a Nothing code only updates rows whose
        ' CodigoImposto is empty.
        CmD.Parameters.AddWithValue("?", If(Designacao50, ""))
        ' CStr formats with the current culture, so the decimal separator in the text sent to the
        ' database depends on the machine's settings.
        CmD.Parameters.AddWithValue("?", CStr(Taxa80))
        CmD.Parameters.AddWithValue("?", Eh_Estatico50)
        CmD.Parameters.AddWithValue("?", CStr(Montante50))
        CmD.Parameters.AddWithValue("?", If(eSTADO50, ""))
        CmD.Parameters.AddWithValue("?", If(Id_Imposto80, ""))
        Dim linhasALterada As Integer
        Try
            ' The changed-row count for the UPDATE comes from the reader's RecordsAffected.
            Rd = CmD.ExecuteReader
            linhasALterada = Rd.RecordsAffected
            Rd.Close()
        Finally
            Cn.Close()
        End Try

        If linhasALterada = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Sets Estado of the row with this CodigoImposto to Valor50, after TextoDoLiteral has removed
    ''' any SQL-style quoting. For example, "Inactivo" and "'Inactivo'" both store Inactivo. Returns
    ''' True only for exactly one changed row.
    ''' </summary>
    Public Function DESACTIVAR(Codigo_Imposto50 As String, Valor50 As String) As Boolean
        Dim Cn As New OleDb.OleDbConnection
        Dim CmD As New OleDb.OleDbCommand
        Cn.ConnectionString = String_de_conexao_local80
        Cn.Open()
        Dim Rd As OleDb.OleDbDataReader
        Dim Custom1 As String = "UPDATE tb100Impostos SET Estado = ? WHERE CodigoImposto = ?"
        CmD.CommandText = Custom1
        CmD.CommandType = CommandType.Text
        CmD.Connection = Cn
        ' The If turns a Nothing value into an empty string before TextoDoLiteral sees it, because
        ' TextoDoLiteral calls Trim on its argument.
        CmD.Parameters.AddWithValue("?", TextoDoLiteral(If(Valor50, "")))
        CmD.Parameters.AddWithValue("?", If(Codigo_Imposto50, ""))
        Rd = CmD.ExecuteReader
        Dim linhasALterada As Integer
        linhasALterada = Rd.RecordsAffected
        Cn.Close()

        If linhasALterada = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Unwraps a SQL-style quoted literal. "  'D''Ávila' " is trimmed, loses its outer quotes and
    ''' has doubled quotes collapsed, giving D'Ávila. Text that is not wrapped in quotes comes back
    ''' untrimmed, so " Activo " stays " Activo ". A single "'" has length 1 and is returned
    ''' unchanged, while "''" becomes an empty string.
    ''' </summary>
    Private Shared Function TextoDoLiteral(Valor50 As String) As String
        Dim Texto As String = Valor50.Trim()
        If Texto.Length >= 2 AndAlso Texto.StartsWith("'") AndAlso Texto.EndsWith("'") Then
            Return Texto.Substring(1, Texto.Length - 2).Replace("''", "'")
        End If
        Return Valor50
    End Function

    ''' <summary>
    ''' The inner join on CodigoCategoriaImposto means a tax whose category code has no row in
    ''' tb100CategoriaImpostos is not found, and Nothing is returned just as for an unknown
    ''' description.
    ''' </summary>
    Public Function BUSCAR_UM_IMPOSTO_POR_NOME(nOME_do_Imposto50 As String) As Imposto27
        Dim Cn As New OleDb.OleDbConnection
        Dim CmD As New OleDb.OleDbCommand
        Cn.ConnectionString = String_de_conexao_local80
        Cn.Open()
        Dim Rd As OleDb.OleDbDataReader

        Dim CustomA As String = "I.CodigoCategoriaImposto, I.CodigoImposto, I.PaisDoImposto, I.CodigoImpostoAGT,"
        Dim CustomB As String = "I.DescricaoDoImposto, I.DataDeFimDeVigencia, I.TaxaDoImposto, I.EhEstatico, I.MontanteDoImposto, I.Excluido, I.Estado,"
        Dim CustomC As String = "C.Designacao"
        Dim CustomD As String = CustomA & CustomB & CustomC

        Dim CustomE As String = "tb100Impostos as I, tb100CategoriaImpostos as C"
        Dim CustomF As String = " where I.CodigoCategoriaImposto = C.CodigoCategoriaImposto and I.DescricaoDoImposto = ?"
        Dim CustomG As String = "SELECT " & CustomD & " FROM " & CustomE & CustomF & ""

        CmD.CommandText = CustomG
        CmD.CommandType = CommandType.Text
        CmD.Connection = Cn
        CmD.Parameters.AddWithValue("?", If(nOME_do_Imposto50, ""))
        Try
            Rd = CmD.ExecuteReader()
            ' With no match, Nothing is returned, and with several matches only the first row is used.
            If Not Rd.Read() Then Return Nothing

            'crio um Imposto
            Dim Imposto As New Imposto27(String_de_conexao_local80)

            ' Indices follow the SELECT list. Index 1 (CodigoImposto) goes to
            ' CodigoDoImpostoJalnevan1, and index 11 is the category's Designacao.
            Imposto.CodigoCategoriaImposto = Rd(0)
            Imposto.CodigoDoImpostoJalnevan1 = Rd(1)
            Imposto.PaisDoImposto = Rd(2)
            Imposto.CodigoDoImpostoAGT1 = Rd(3)
            Imposto.DescricaoDoImposto = Rd(4)
            Imposto.DataDeFimDeVigencia = Rd(5)
            Imposto.TaxaDoImposto = Rd(6)
            Imposto.Eh_estatico = Rd(7)
            Imposto.MontanteDoImposto = Rd(8)
            Imposto.Excluido = Rd(9)
            Imposto.Estado = Rd(10)
            Imposto.Nome_Categoria = Rd(11)
            Rd.Close()
            Return Imposto
        Finally
            Cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Shared, so it receives the connection string in St50. The same code is bound twice because
    ''' each "?" needs its own positional parameter; this lets the one argument match either
    ''' CodigoImposto or CodigoImpostoAGT.
    ''' </summary>
    Public Shared Function BUSCAR_UM_IMPOSTO_POR_CODIGO(St50 As String, Codigo_do_ImpostoSIge_ou_AGT50 As String) As Imposto27
        Dim Cn As New OleDb.OleDbConnection
        Dim CmD As New OleDb.OleDbCommand
        Cn.ConnectionString = St50
        Cn.Open()
        Dim Rd As OleDb.OleDbDataReader

        Dim CustomA As String = "I.CodigoCategoriaImposto, I.CodigoImposto, I.PaisDoImposto, I.CodigoImpostoAGT,"
        Dim CustomB As String = "I.DescricaoDoImposto, I.DataDeFimDeVigencia, I.TaxaDoImposto, I.EhEstatico, I.MontanteDoImposto, I.Excluido, I.Estado,"
        Dim CustomC As String = "C.Designacao"
        Dim CustomD As String = CustomA & CustomB & CustomC

        Dim CustomE As String = "tb100Impostos as I, tb100CategoriaImpostos as C"

        Dim CustomF As String = " where I.CodigoCategoriaImposto = C.CodigoCategoriaImposto and (I.CodigoImposto = ? OR I.CodigoImpostoAGT = ?)"
        Dim CustomG As String = "SELECT " & CustomD & " FROM " & CustomE & CustomF & ""

        CmD.CommandText = CustomG
        CmD.CommandType = CommandType.Text
        CmD.Connection = Cn
        CmD.Parameters.AddWithValue("?", If(Codigo_do_ImpostoSIge_ou_AGT50, ""))
        CmD.Parameters.AddWithValue("?", If(Codigo_do_ImpostoSIge_ou_AGT50, ""))
        Try
            Rd = CmD.ExecuteReader()
            ' The result of Read is not checked, so with no matching row the Rd(0) access throws,
            ' and the Finally still closes the connection. With several matches, only the first
            ' row is copied.
            Rd.Read()

            'crio um Imposto
            Dim Imposto As New Imposto27(St50)

            Imposto.CodigoCategoriaImposto = Rd(0)
            Imposto.CodigoDoImpostoJalnevan1 = Rd(1)
            Imposto.PaisDoImposto = Rd(2)
            Imposto.CodigoDoImpostoAGT1 = Rd(3)
            Imposto.DescricaoDoImposto = Rd(4)
            Imposto.DataDeFimDeVigencia = Rd(5)
            Imposto.TaxaDoImposto = Rd(6)
            Imposto.Eh_estatico = Rd(7)
            Imposto.MontanteDoImposto = Rd(8)
            Imposto.Excluido = Rd(9)
            Imposto.Estado = Rd(10)
            Imposto.Nome_Categoria = Rd(11)
            Rd.Close()
            Return Imposto
        Finally
            Cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Narrows the lookup to one category, so the same AGT code used under different categories
    ''' resolves to the intended tax. Only the first matching row is copied.
    ''' </summary>
    Public Function BUSCAR_UM_IMPOSTO_POR_CODIGO_DA_CATEGORIA_E_CODIGO_IMPOSTO_AGT(Codigo_Categoria50 As String, Codigo_Imposto_AGT50 As String) As Imposto27
        Dim Cn As New OleDb.OleDbConnection
        Dim CmD As New OleDb.OleDbCommand
        Cn.ConnectionString = String_de_conexao_local80
        Cn.Open()
        Dim Rd As OleDb.OleDbDataReader

        Dim CustomA As String = "I.CodigoCategoriaImposto, I.CodigoImposto, I.PaisDoImposto, I.CodigoImpostoAGT,"
        Dim CustomB As String = "I.DescricaoDoImposto, I.DataDeFimDeVigencia, I.TaxaDoImposto, I.EhEstatico, I.MontanteDoImposto, I.Excluido, I.Estado,"
        Dim CustomC As String = "C.Designacao"
        Dim CustomD As String = CustomA & CustomB & CustomC

        Dim CustomE As String = "tb100Impostos as I, tb100CategoriaImpostos as C"
        Dim CustomF As String = " where I.CodigoCategoriaImposto = C.CodigoCategoriaImposto and I.CodigoCategoriaImposto = ? AND I.CodigoImpostoAGT = ?"
        Dim CustomG As String = "SELECT " & CustomD & " FROM " & CustomE & CustomF & ""

        CmD.CommandText = CustomG
        CmD.CommandType = CommandType.Text
        CmD.Connection = Cn
        CmD.Parameters.AddWithValue("?", If(Codigo_Categoria50, ""))
        CmD.Parameters.AddWithValue("?", If(Codigo_Imposto_AGT50, ""))
        Rd = CmD.ExecuteReader()
        Rd.Read()

        'crio um Imposto
        Dim Imposto As New Imposto27(String_de_conexao_local80)

        Imposto.CodigoCategoriaImposto = Rd(0)
        Imposto.CodigoDoImpostoJalnevan1 = Rd(1)
        Imposto.PaisDoImposto = Rd(2)
        Imposto.CodigoDoImpostoAGT1 = Rd(3)
        Imposto.DescricaoDoImposto = Rd(4)
        Imposto.DataDeFimDeVigencia = Rd(5)
        Imposto.TaxaDoImposto = Rd(6)
        Imposto.Eh_estatico = Rd(7)
        Imposto.MontanteDoImposto = Rd(8)
        Imposto.Excluido = Rd(9)
        Imposto.Estado = Rd(10)
        Imposto.Nome_Categoria = Rd(11)
        Cn.Close()
        Return Imposto
    End Function
    'busca a realidade 80% da Vida de facturacao -- Compras se calhar as vezes usar outro

    Public Function BUSCAR_UM_IMPOSTO_PADRAO(Codigo_Categoria50 As String, Codigo_Imposto_AGT50 As String) As Imposto27
        Dim Cn As New OleDb.OleDbConnection
        Dim CmD As New OleDb.OleDbCommand
        Cn.ConnectionString = String_de_conexao_local80
        Cn.Open()
        Dim Rd As OleDb.OleDbDataReader

        Dim CustomA As String = "I.CodigoCategoriaImposto, I.CodigoImposto, I.PaisDoImposto, I.CodigoImpostoAGT,"
        Dim CustomB As String = "I.DescricaoDoImposto, I.DataDeFimDeVigencia, I.TaxaDoImposto, I.EhEstatico, I.MontanteDoImposto, I.Excluido, I.Estado,"
        Dim CustomC As String = "C.Designacao"
        Dim CustomD As String = CustomA & CustomB & CustomC

        Dim CustomE As String = "tb100Impostos as I, tb100CategoriaImpostos as C"
        Dim CustomF As String = " where I.CodigoCategoriaImposto = C.CodigoCategoriaImposto and I.CodigoCategoriaImposto = 'IVA' AND I.CodigoImpostoAGT = 'ISE'"

        Dim CustomG As String = "SELECT " & CustomD & " FROM " & CustomE & CustomF & ""

        CmD.CommandText = CustomG
        CmD.CommandType = CommandType.Text
        CmD.Connection = Cn
        Rd = CmD.ExecuteReader()
        Rd.Read()

        'crio um Imposto
        Dim Imposto As New Imposto27(String_de_conexao_local80)

        Imposto.CodigoCategoriaImposto = Rd(0)
        Imposto.CodigoDoImpostoJalnevan1 = Rd(1)
        Imposto.PaisDoImposto = Rd(2)
        Imposto.CodigoDoImpostoAGT1 = Rd(3)
        Imposto.DescricaoDoImposto = Rd(4)
        Imposto.DataDeFimDeVigencia = Rd(5)
        Imposto.TaxaDoImposto = Rd(6)
        Imposto.Eh_estatico = Rd(7)
        Imposto.MontanteDoImposto = Rd(8)
        Imposto.Excluido = Rd(9)
        Imposto.Estado = Rd(10)
        Imposto.Nome_Categoria = Rd(11)
        Cn.Close()
        Return Imposto
    End Function

    ''' <summary>
    ''' One query collects the codes of the rows where Excluido is False. Then, while that reader is
    ''' still open, each code is loaded through BUSCAR_UM_IMPOSTO_POR_CODIGO, which opens a second
    ''' connection per row.
    ''' </summary>
    Public Function LISTAR_TODOS() As List(Of Imposto27)
        Dim I As New Imposto27(String_de_conexao_local80)
        Dim Cn As New OleDb.OleDbConnection
        Dim CmD As New OleDb.OleDbCommand
        Cn.ConnectionString = String_de_conexao_local80
        Cn.Open()
        Dim Rd As OleDb.OleDbDataReader

        Dim CustomA As String = "CodigoImposto"
        Dim CustomB As String = ""
        Dim CustomC As String = CustomA & CustomB
        Dim CustomF As String = " where Excluido = False"
        Dim CustomG As String = "SELECT " & CustomC & " FROM tb100Impostos" & CustomF & ""
        CmD.CommandText = CustomG
        CmD.CommandType = CommandType.Text
        CmD.Connection = Cn
        Try
            Rd = CmD.ExecuteReader
            'Fim da Consulta

            Dim Lista As List(Of Imposto27)
            Lista = New List(Of Imposto27)
            Dim ID_Cliente As String
            Dim Novo_Cliente As Imposto27
            Dim X As Integer = 0
            Do While Rd.Read
                X = X + 1
                ' GetString requires CodigoImposto to be a text column. Because the per-code
                ' lookup also matches CodigoImpostoAGT, a code equal to another row's AGT code can
                ' load that other tax if it comes first.
                ID_Cliente = Rd.GetString(0)
                Novo_Cliente = New Imposto27(String_de_conexao_local80)
                Novo_Cliente = BUSCAR_UM_IMPOSTO_POR_CODIGO(String_de_conexao_local80, ID_Cliente)
                ' Numbering follows read order: the third code read gets Numeracao 3.
                Novo_Cliente.Numeracao = X
                Lista.Add(Novo_Cliente)
            Loop
            Rd.Close()
            Return Lista
        Finally
            Cn.Close()
        End Try
    End Function


    ''' <summary>
    ''' Shared. Returns the descriptions of rows that are not excluded, have Estado 'Activo' and
    ''' whose category is not 'NS'. There is no ORDER BY, so the list order is whatever the database
    ''' returns.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_NOMES_DE_IMPOSTOS_ACTIVOS(StPrincipal50 As String) As List(Of String)
        Dim Cn As New OleDb.OleDbConnection
        Dim CmD As New OleDb.OleDbCommand
        Cn.ConnectionString = StPrincipal50
        Cn.Open()
        Dim Rd As OleDb.OleDbDataReader

        Dim CustomF As String = " where Excluido = False and Estado = 'Activo' and CodigoCategoriaImposto <> 'NS'"
        Dim CustomG As String = "SELECT DescricaoDoImposto FROM tb100Impostos" & CustomF & ""
        CmD.CommandText = CustomG
        CmD.CommandType = CommandType.Text
        CmD.Connection = Cn
        Rd = CmD.ExecuteReader

        Dim Lista As List(Of String)
        Lista = New List(Of String)
        Do While Rd.Read
            Lista.Add(Rd.GetString(0))
        Loop
        Cn.Close()
        Return Lista
    End Function

    ''' <summary>
    ''' The query has no WHERE clause, so the AGT code of every row is returned, with duplicates
    ''' when several taxes share a code.
    ''' </summary>
    Public Function LISTAR_TODOS_CODIGO_DE_IMPOSTOS_ACTIVOS() As List(Of String)
        Dim Cn As New OleDb.OleDbConnection
        Dim CmD As New OleDb.OleDbCommand
        Cn.ConnectionString = String_de_conexao_local80
        Cn.Open()
        Dim Rd As OleDb.OleDbDataReader

        Dim CustomG As String = "SELECT CodigoImpostoAGT FROM tb100Impostos"
        CmD.CommandText = CustomG
        CmD.CommandType = CommandType.Text
        CmD.Connection = Cn
        Rd = CmD.ExecuteReader

        Dim Lista As List(Of String)
        Lista = New List(Of String)
        Do While Rd.Read
            Lista.Add(Rd.GetString(0))
        Loop
        Cn.Close()
        Return Lista
    End Function


    ''' <summary>
    ''' Same filter as LISTAR_TODOS_NOMES_DE_IMPOSTOS_ACTIVOS, but limited to category 'IVA' instead
    ''' of excluding 'NS'.
    ''' </summary>
    Public Function LISTAR_SO_NOMES_DE_IMPOSTOS_DA_CATEGORIA_IVA() As List(Of String)
        Dim Cn As New OleDb.OleDbConnection
        Dim CmD As New OleDb.OleDbCommand
        Cn.ConnectionString = String_de_conexao_local80
        Cn.Open()
        Dim Rd As OleDb.OleDbDataReader

        Dim CustomF As String = " where Excluido = False and Estado = 'Activo' AND CodigoCategoriaImposto = 'IVA'"
        Dim CustomG As String = "SELECT DescricaoDoImposto FROM tb100Impostos" & CustomF & ""
        CmD.CommandText = CustomG
        CmD.CommandType = CommandType.Text
        CmD.Connection = Cn
        Rd = CmD.ExecuteReader

        Dim Lista As List(Of String)
        Lista = New List(Of String)
        Do While Rd.Read
            Lista.Add(Rd.GetString(0))
        Loop
        Cn.Close()
        Return Lista
    End Function

    ''' <summary>
    ''' Returns the description of the first row whose CodigoImposto equals the argument; a Nothing
    ''' argument is searched as an empty string.
    ''' </summary>
    Public Function BUSCAR_NOME_POR_CODIGO_SIGE(cODIGO50 As String) As String
        Dim Cn As New OleDb.OleDbConnection
        Dim CmD As New OleDb.OleDbCommand
        Cn.ConnectionString = String_de_conexao_local80
        Cn.Open()
        Dim Rd As OleDb.OleDbDataReader

        Dim CustomG As String = "SELECT DescricaoDoImposto FROM tb100Impostos WHERE CodigoImposto = ?"
        CmD.CommandText = CustomG
        CmD.CommandType = CommandType.Text
        CmD.Connection = Cn
        CmD.Parameters.AddWithValue("?", If(cODIGO50, ""))
        Try
            Rd = CmD.ExecuteReader
            Rd.Read()
            Dim Nome = Rd.GetString(0)
            Rd.Close()
            Return Nome
        Finally
            Cn.Close()
        End Try
    End Function


    ''' <summary>
    ''' When several taxes share an AGT code, the description returned is from whichever matching
    ''' row the database reads first.
    ''' </summary>
    Public Function BUSCAR_NOME_POR_CODIGO_AGT(CodigoDoImpostoAGT50 As String) As String
        Dim Cn As New OleDb.OleDbConnection
        Dim CmD As New OleDb.OleDbCommand
        Cn.ConnectionString = String_de_conexao_local80
        Cn.Open()
        Dim Rd As OleDb.OleDbDataReader

        Dim CustomG As String = "SELECT DescricaoDoImposto FROM tb100Impostos WHERE CodigoImpostoAGT = ?"
        CmD.CommandText = CustomG
        CmD.CommandType = CommandType.Text
        CmD.Connection = Cn
        CmD.Parameters.AddWithValue("?", If(CodigoDoImpostoAGT50, ""))
        Rd = CmD.ExecuteReader
        Rd.Read()
        Dim Nome = Rd.GetString(0)
        Cn.Close()
        Return Nome
    End Function


    ''' <summary>
    ''' The argument is matched against DescricaoDoImposto, and the AGT code of the first matching
    ''' row is returned.
    ''' </summary>
    Public Function BUSCAR_CODIGO_AGT_POR_NOME(CodigoDoImpostoAGT50 As String) As String
        Dim Cn As New OleDb.OleDbConnection
        Dim CmD As New OleDb.OleDbCommand
        Cn.ConnectionString = String_de_conexao_local80
        Cn.Open()
        Dim Rd As OleDb.OleDbDataReader

        Dim CustomG As String = "SELECT CodigoImpostoAGT FROM tb100Impostos WHERE DescricaoDoImposto = ?"
        CmD.CommandText = CustomG
        CmD.CommandType = CommandType.Text
        CmD.Connection = Cn
        CmD.Parameters.AddWithValue("?", If(CodigoDoImpostoAGT50, ""))
        Rd = CmD.ExecuteReader
        Rd.Read()
        Dim Nome = Rd.GetString(0)
        Cn.Close()
        Return Nome
    End Function

    ''' <summary>
    ''' Gives the category code of the first row whose description matches, e.g. for a tax chosen by
    ''' name in a list filled by LISTAR_SO_NOMES_DE_IMPOSTOS_DA_CATEGORIA_IVA.
    ''' </summary>
    Function BASCA_ME_O_CODIGO_DA_CATEGORIA_POR_NOME(Nome_do_Imposto50 As String) As String
        Dim Cn As New OleDb.OleDbConnection
        Dim CmD As New OleDb.OleDbCommand
        Cn.ConnectionString = String_de_conexao_local80
        Cn.Open()
        Dim Rd As OleDb.OleDbDataReader

        Dim CustomG As String = "SELECT CodigoCategoriaImposto FROM tb100Impostos WHERE DescricaoDoImposto = ?"
        CmD.CommandText = CustomG
        CmD.CommandType = CommandType.Text
        CmD.Connection = Cn
        CmD.Parameters.AddWithValue("?", If(Nome_do_Imposto50, ""))
        Rd = CmD.ExecuteReader
        Rd.Read()
        Dim Nome = Rd.GetString(0)
        Cn.Close()
        Return Nome
    End Function


    ''' <summary>
    ''' Looks up the code and rate of the tax named in the combo box, applies the discount to the
    ''' pre-tax price, adds the tax and writes the code, rate and final price into the given
    ''' controls, then returns the rate. Example: price 1000, discount 10 with unit "%" and rate 14
    ''' gives a discount of 100, 900 before tax, 126 tax and 1026 in total. With any other unit the
    ''' 10 is an absolute amount: 990, 138.6 and 1128.6.
    ''' </summary>
    Public Shared Function BUSCAR_E_ESCREVER_CODIGO_IMPOSTO(St50 As String, ComboImposto50 As ComboBox, RodapeCodigoImposto50 As ToolStripStatusLabel, RodapeTaxaIVA50 As ToolStripStatusLabel, LegendaTaxaImposto50 As Label, CaixaPreSemImposto50 As TextBox, LegendaPrecoLiquido50 As Label, Desconto50 As TextBox, UnidadeDesconto50 As ComboBox) As Double
        Dim Cn As New OleDb.OleDbConnection
        Dim CmD As New OleDb.OleDbCommand
        Cn.ConnectionString = St50
        Cn.Open()
        Dim Rd As OleDb.OleDbDataReader

        Dim CustomG As String = "SELECT CodigoImposto, TaxaDoImposto FROM tb100Impostos WHERE DescricaoDoImposto = ?"
        CmD.CommandText = CustomG
        CmD.CommandType = CommandType.Text
        CmD.Connection = Cn
        ' The combo box's visible text is the description that is searched, so it must match
        ' DescricaoDoImposto exactly.
        CmD.Parameters.AddWithValue("?", If(ComboImposto50.Text, ""))
        Dim Codigo_Imposto As String = Nothing
        Dim Taxa_De_Imposto As Double
        Try
            Rd = CmD.ExecuteReader
            Rd.Read()
            Codigo_Imposto = Rd(0)
            Taxa_De_Imposto = Rd(1)
            Rd.Close()
        Finally
            Cn.Close()
        End Try

        Dim StTaxaImposto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Taxa_De_Imposto, True, "%", 4)

        Dim Precos As Double = 0
        If Not CaixaPreSemImposto50 Is Nothing Then
            ' The text-to-Double conversion uses the current culture, and text that is not numeric
            ' throws an InvalidCastException. An empty or missing box counts as a price of 0.
            If Not CaixaPreSemImposto50.Text.Trim = "" Then Precos = CaixaPreSemImposto50.Text
        End If
        Dim Desconto As Double = 0
        Dim TotDesconto As Double = 0
        If Not Desconto50 Is Nothing Then
            If Not Desconto50.Text.Trim = "" Then
                Desconto = Desconto50.Text
                TotDesconto = Desconto
                ' A percentage discount is taken from the price before tax. Any other unit
                ' subtracts Desconto as a fixed amount.
                If UCase(UnidadeDesconto50.Text) = "%" Then TotDesconto = (Precos * Desconto) / 100
            End If
        End If
        Dim PreSemImposto As Double = Precos - TotDesconto
        ' The tax is worked out on the discounted amount, not on the original price.
        Dim PrecoDoImposto As Double = (PreSemImposto * Taxa_De_Imposto) / 100
        Dim PrecoLiquido As Double = PreSemImposto + PrecoDoImposto
        Dim StPrecoLiq As String = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(PrecoLiquido, True, "AOA", 4)

        ' The footer rate label gets the raw Double converted to text, while LegendaTaxaImposto50
        ' gets the version returned by Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE.
        RodapeCodigoImposto50.Text = Codigo_Imposto
        LegendaTaxaImposto50.Text = StTaxaImposto
        RodapeTaxaIVA50.Text = Taxa_De_Imposto
        LegendaPrecoLiquido50.Text = StPrecoLiq

        Return Taxa_De_Imposto
    End Function

End Class
