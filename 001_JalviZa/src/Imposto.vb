' Reads and updates tax rows in tb100Impostos through OleDb, and each query method opens its own
' connection from the string given to the constructor and closes it when it finishes normally.
' Single-tax lookups join each tax with tb100CategoriaImpostos, read twelve columns and copy them
' by position into a new Imposto that carries the same connection string. LISTAR_TODOS reads the
' codes of non-excluded taxes and then calls BUSCAR_UM_IMPOSTO_POR_CODIGO once per code. Actualiar
' and DESACTIVAR report success only when exactly one row changes, and the list methods filter on
' the Excluido and Estado columns that those updates and other code write.
Imports System.Data.OleDb
''' <summary>
''' An instance serves two roles: a row holder filled by the lookups, and a gateway whose methods
''' query the database through the private connection string.
''' </summary>
Public Class Imposto
    'Vamos Criar Itens Que Irão Fazer Parte da Nossa Entidade Imposto Correspondente Aos Campos da BD
#Region "Campos"
    ''' <summary>
    ''' Set only by LISTAR_TODOS, as the 1-based position of the tax in that list; the lookups leave
    ''' it at 0.
    ''' </summary>
    Public Property Numeracao As Integer
    Public Property CodigoCategoriaImposto As String
    Public Property PaisDoImposto As String
    Public Property CodigoDoImpostoAGT1 As String
    Public Property CodigoDoImpostoJalnevan1 As String
    Public Property DescricaoDoImposto As String
    ''' <summary>
    ''' Filled from C.Designacao of the joined category row, not from tb100Impostos.
    ''' </summary>
    Public Property Nome_Categoria As String
    ''' <summary>
    ''' Read from column 5; a DBNull there makes the conversion to Date throw during a lookup.
    ''' </summary>
    Public Property DataDeFimDeVigencia As Date
    Public Property TaxaDoImposto As Double
    Public Property Eh_estatico As Boolean
    Public Property MontanteDoImposto As Double
    Public Property Estado As String
    Public Property Excluido As String
#End Region
#Region "Construtor"
    ''' <summary>
    ''' The string is only stored here. It is first used by Open in a query method, so an invalid
    ''' string fails there and not at construction.
    ''' </summary>
    Public Sub New(String_de_conexao_local50 As String)
        Me.String_de_conexao_local80 = String_de_conexao_local50
    End Sub
    ''' <summary>
    ''' Every Imposto built by a lookup receives this same value, so returned objects can run
    ''' queries against the same database.
    ''' </summary>
    Private Property String_de_conexao_local80 As String
#End Region
#Region "operações sobre impostos"

    Public Shared Function ADICIONAR(Id_Cat50 As String, Designacao50 As String, Taxa80 As Double, Montante50 As Double) As String

        MessageBox.Show("Não é permitido eliminar, por que´~oes de segurança!")

    End Function

    ''' <summary>
    ''' Overwrites description, rate, static flag, amount and state of the row whose CodigoImposto
    ''' equals Id_Imposto80. The result is True only when the database reports exactly one changed
    ''' row.
    ''' </summary>
    Public Function Actualiar(Id_Imposto80 As String,
                         Designacao50 As String,
                         Taxa80 As Double,
                         Eh_Estatico50 As Boolean,
                         Montante50 As Double,
                         eSTADO50 As String) As Boolean
        Dim Conexao60 As New OleDbConnection
        Dim Comando60 As New OleDbCommand
        Conexao60.ConnectionString = Me.String_de_conexao_local80
        Conexao60.Open()

        Dim Leitor_De_Dados60 As OleDbDataReader
        ' The pieces join into "DescricaoDoImposto = ?,TaxaDoImposto = ?, EhEstatico =
        ' ?,MontanteDoImposto = ?, Estado = ?", giving five SET placeholders followed by the one
        ' in the WHERE clause.
        Dim SqlColunas60 As String = "DescricaoDoImposto = ?,"
        Dim SqlColunas61 As String = "TaxaDoImposto = ?, EhEstatico = ?,"
        Dim SqlColunas62 As String = "MontanteDoImposto = ?, Estado = ?"

        Dim SqlColunas77 As String = SqlColunas60 & SqlColunas61 & SqlColunas62

        Dim SqlComandoText70 As String = " WHERE CodigoImposto = ?"

        Dim Sql100 As String = "UPDATE tb100Impostos SET " & SqlColunas77 & SqlComandoText70 & ""

        Comando60.CommandText = Sql100
        Comando60.CommandType = CommandType.Text
        Comando60.Connection = Conexao60
        ' OleDb binds "?" placeholders by position, not by name. These six calls must stay in the
        ' same order as the placeholders, or values land in the wrong columns. A Nothing string
        ' becomes "" rather than a null parameter.
        Comando60.Parameters.AddWithValue("?", If(Designacao50, ""))
        ' CStr formats the Double with the current culture. The rate and amount therefore reach
        ' the database as text that it converts to the column type.
        Comando60.Parameters.AddWithValue("?", CStr(Taxa80))
        Comando60.Parameters.AddWithValue("?", Eh_Estatico50)
        Comando60.Parameters.AddWithValue("?", CStr(Montante50))
        Comando60.Parameters.AddWithValue("?", If(eSTADO50, ""))
        Comando60.Parameters.AddWithValue("?", If(Id_Imposto80, ""))
        ' An UPDATE returns no rows, and the reader is used only for RecordsAffected, the count of
        ' rows changed.
        Leitor_De_Dados60 = Comando60.ExecuteReader
        Dim colUNASeFEITAS60 As Integer = Leitor_De_Dados60.RecordsAffected
        Conexao60.Close()
        ' Zero rows, such as an unknown code, gives False, and so does more than one row when
        ' CodigoImposto repeats. For example, Actualiar("X1", "Taxa X", 14, True, 0, "Activo")
        ' returns True only if one row has CodigoImposto "X1".
        If colUNASeFEITAS60 = 1 Then
            Return True

        Else
            Return False

        End If

    End Function

    ''' <summary>
    ''' Writes the caller's value into Estado for the given code, after ValorDoEstado strips
    ''' optional surrounding quotes. DESACTIVAR("X1", "'Inactivo'") stores Inactivo, so the row then
    ''' drops out of the lists that require Estado = 'Activo'. The result is True only when exactly
    ''' one row changed.
    ''' </summary>
    Public Function DESACTIVAR(Codigo_Imposto50 As String, Valor50 As String) As Boolean
        Dim Conexao60 As New OleDbConnection
        Dim Comando60 As New OleDbCommand
        Conexao60.ConnectionString = Me.String_de_conexao_local80
        Conexao60.Open()

        Dim Leitor_De_Dados60 As OleDbDataReader

        Dim Sql100 As String = "UPDATE tb100Impostos SET Estado = ? WHERE CodigoImposto = ?"

        Comando60.CommandText = Sql100
        Comando60.CommandType = CommandType.Text
        Comando60.Connection = Conexao60
        Comando60.Parameters.AddWithValue("?", ValorDoEstado(Valor50))
        Comando60.Parameters.AddWithValue("?", If(Codigo_Imposto50, ""))
        Leitor_De_Dados60 = Comando60.ExecuteReader
        Dim colUNASeFEITAS60 As Integer = Leitor_De_Dados60.RecordsAffected
        Conexao60.Close()
        If colUNASeFEITAS60 = 1 Then
            Return True

        Else
            Return False

        End If

    End Function

    ''' <summary>
    ''' Normalizes a state value that may arrive in SQL-literal form. Nothing becomes "",
    ''' surrounding spaces are trimmed, and one outer pair of single quotes is removed with doubled
    ''' quotes collapsed. For example, " 'D''Angola' " becomes "D'Angola", while "Activo" comes back
    ''' unchanged.
    ''' </summary>
    Private Shared Function ValorDoEstado(Valor50 As String) As String
        Dim Texto60 As String = If(Valor50, "").Trim()
        ' The length check stops a lone "'" from counting as both the opening and the closing
        ' quote, so it is returned as "'".
        If Texto60.Length >= 2 AndAlso Texto60.StartsWith("'") AndAlso Texto60.EndsWith("'") Then
            Texto60 = Texto60.Substring(1, Texto60.Length - 2).Replace("''", "'")
        End If
        Return Texto60
    End Function

    Public Function BUSCAR_UM_IMPOSTO_POR_NOME(nOME_do_Imposto50 As String) As Imposto
        Dim Conexao60 As New OleDbConnection
        Dim Comando60 As New OleDbCommand
        Conexao60.ConnectionString = Me.String_de_conexao_local80
        Conexao60.Open()
        ' Finally closes the connection on every exit path, including the Return Nothing below and
        ' any exception from a column conversion.
        Try

        Dim Leitor_De_Dados60 As OleDbDataReader
        Dim SqlColunas60 As String = "I.CodigoCategoriaImposto, I.CodigoImposto, I.PaisDoImposto, I.CodigoImpostoAGT,"
        Dim SqlColunas61 As String = "I.DescricaoDoImposto, I.DataDeFimDeVigencia, I.TaxaDoImposto, I.EhEstatico, I.MontanteDoImposto, I.Excluido, I.Estado,"
        Dim SQLCOLUNAS62 As String = "C.Designacao"
        Dim SqlColunas77 As String = SqlColunas60 & SqlColunas61 & SQLCOLUNAS62
        Dim SqlComandoText70 As String = "tb100Impostos as I, tb100CategoriaImpostos as C"
        ' Listing both tables with an equality in WHERE acts as an inner join, so a tax whose
        ' category code has no row in tb100CategoriaImpostos is not found.
        Dim ClausulaWhere71 As String = " where I.CodigoCategoriaImposto = C.CodigoCategoriaImposto and I.DescricaoDoImposto = ?"

        Dim Sql100 As String = "SELECT " & SqlColunas77 & " FROM " & SqlComandoText70 & ClausulaWhere71 & ""

        Comando60.CommandText = Sql100
        Comando60.CommandType = CommandType.Text
        Comando60.Connection = Conexao60
        Comando60.Parameters.AddWithValue("?", If(nOME_do_Imposto50, ""))

        Leitor_De_Dados60 = Comando60.ExecuteReader

        ' When no row matches, Nothing is returned. When several rows match, only the first one
        ' read is used.
        If Not Leitor_De_Dados60.Read() Then Return Nothing

        ' Columns are copied by index, so the index numbers here must follow the order of the
        ' SELECT list. Index 11 is the joined C.Designacao.
        Dim CategoriaImposto60 As New Imposto(Me.String_de_conexao_local80)
        CategoriaImposto60.CodigoCategoriaImposto = Leitor_De_Dados60(0)
        ' Index 1 is I.CodigoImposto. It is stored in CodigoDoImpostoJalnevan1, while
        ' CodigoImpostoAGT goes to CodigoDoImpostoAGT1.
        CategoriaImposto60.CodigoDoImpostoJalnevan1 = Leitor_De_Dados60(1)
        CategoriaImposto60.PaisDoImposto = Leitor_De_Dados60(2)
        CategoriaImposto60.CodigoDoImpostoAGT1 = Leitor_De_Dados60(3)
        CategoriaImposto60.DescricaoDoImposto = Leitor_De_Dados60(4)
        ' Reader values are converted implicitly to each property type, so a DBNull in any of
        ' these columns throws an InvalidCastException.
        CategoriaImposto60.DataDeFimDeVigencia = Leitor_De_Dados60(5)
        CategoriaImposto60.TaxaDoImposto = Leitor_De_Dados60(6)
        CategoriaImposto60.Eh_estatico = Leitor_De_Dados60(7)
        CategoriaImposto60.MontanteDoImposto = Leitor_De_Dados60(8)
        CategoriaImposto60.Excluido = Leitor_De_Dados60(9)
        CategoriaImposto60.Estado = Leitor_De_Dados60(10)
        CategoriaImposto60.Nome_Categoria = Leitor_De_Dados60(11)

        Return CategoriaImposto60
        Finally
            Conexao60.Close()
        End Try

    End Function


    ''' <summary>
    ''' Same as the lookup by name, but keyed on CodigoImposto, and with no match the first column
    ''' access throws. The same rules apply for duplicates and null columns.
    ''' </summary>
    Public Function BUSCAR_UM_IMPOSTO_POR_CODIGO(Codigo_do_Imposto50 As String) As Imposto
        Dim Conexao60 As New OleDbConnection
        Dim Comando60 As New OleDbCommand
        Conexao60.ConnectionString = Me.String_de_conexao_local80
        Conexao60.Open()

        Dim Leitor_De_Dados60 As OleDbDataReader
        Dim SqlColunas60 As String = "I.CodigoCategoriaImposto, I.CodigoImposto, I.PaisDoImposto, I.CodigoImpostoAGT,"
        Dim SqlColunas61 As String = "I.DescricaoDoImposto, I.DataDeFimDeVigencia, I.TaxaDoImposto, I.EhEstatico, I.MontanteDoImposto, I.Excluido, I.Estado,"
        Dim SQLCOLUNAS62 As String = "C.Designacao"
        Dim SqlColunas77 As String = SqlColunas60 & SqlColunas61 & SQLCOLUNAS62
        Dim SqlComandoText70 As String = "tb100Impostos as I, tb100CategoriaImpostos as C"
        Dim ClausulaWhere71 As String = " where I.CodigoCategoriaImposto = C.CodigoCategoriaImposto and I.CodigoImposto = ?"

        Dim Sql100 As String = "SELECT " & SqlColunas77 & " FROM " & SqlComandoText70 & ClausulaWhere71 & ""

        Comando60.CommandText = Sql100
        Comando60.CommandType = CommandType.Text
        Comando60.Connection = Conexao60
        Comando60.Parameters.AddWithValue("?", If(Codigo_do_Imposto50, ""))

        Leitor_De_Dados60 = Comando60.ExecuteReader

        ' The return value of Read is not checked, and with no match the access to index 0 throws.
        ' With several matches, only the first row read is used.
        Leitor_De_Dados60.Read()

        Dim CategoriaImposto60 As New Imposto(Me.String_de_conexao_local80)
        CategoriaImposto60.CodigoCategoriaImposto = Leitor_De_Dados60(0)
        CategoriaImposto60.CodigoDoImpostoJalnevan1 = Leitor_De_Dados60(1)
        CategoriaImposto60.PaisDoImposto = Leitor_De_Dados60(2)
        CategoriaImposto60.CodigoDoImpostoAGT1 = Leitor_De_Dados60(3)
        CategoriaImposto60.DescricaoDoImposto = Leitor_De_Dados60(4)
        CategoriaImposto60.DataDeFimDeVigencia = Leitor_De_Dados60(5)
        CategoriaImposto60.TaxaDoImposto = Leitor_De_Dados60(6)
        CategoriaImposto60.Eh_estatico = Leitor_De_Dados60(7)
        CategoriaImposto60.MontanteDoImposto = Leitor_De_Dados60(8)
        CategoriaImposto60.Excluido = Leitor_De_Dados60(9)
        CategoriaImposto60.Estado = Leitor_De_Dados60(10)
        CategoriaImposto60.Nome_Categoria = Leitor_De_Dados60(11)

        Conexao60.Close()

        Return CategoriaImposto60

    End Function
    ''' <summary>
    ''' Matches on the pair of category code and AGT code, with both bound positionally in that
    ''' order. The same category join and the same column-to-property mapping as the other lookups
    ''' apply.
    ''' </summary>
    Public Function BUSCAR_UM_IMPOSTO_POR_CODIGO_DA_CATEGORIA_E_CODIGO_IMPOSTO_AGT(Codigo_Categoria50 As String, Codigo_Imposto_AGT50 As String) As Imposto
        Dim Conexao60 As New OleDbConnection
        Dim Comando60 As New OleDbCommand
        Conexao60.ConnectionString = Me.String_de_conexao_local80
        Conexao60.Open()

        Dim Leitor_De_Dados60 As OleDbDataReader
        Dim SqlColunas60 As String = "I.CodigoCategoriaImposto, I.CodigoImposto, I.PaisDoImposto, I.CodigoImpostoAGT,"
        Dim SqlColunas61 As String = "I.DescricaoDoImposto, I.DataDeFimDeVigencia, I.TaxaDoImposto, I.EhEstatico, I.MontanteDoImposto, I.Excluido, I.Estado,"
        Dim SQLCOLUNAS62 As String = "C.Designacao"
        Dim SqlColunas77 As String = SqlColunas60 & SqlColunas61 & SQLCOLUNAS62
        Dim SqlComandoText70 As String = "tb100Impostos as I, tb100CategoriaImpostos as C"
        Dim ClausulaWhere71 As String = " where I.CodigoCategoriaImposto = C.CodigoCategoriaImposto and I.CodigoCategoriaImposto = ? AND I.CodigoImpostoAGT = ?"

        Dim Sql100 As String = "SELECT " & SqlColunas77 & " FROM " & SqlComandoText70 & ClausulaWhere71 & ""

        Comando60.CommandText = Sql100
        Comando60.CommandType = CommandType.Text
        Comando60.Connection = Conexao60
        Comando60.Parameters.AddWithValue("?", If(Codigo_Categoria50, ""))
        Comando60.Parameters.AddWithValue("?", If(Codigo_Imposto_AGT50, ""))

        Leitor_De_Dados60 = Comando60.ExecuteReader

        ' With no matching pair, the first column access below throws. When the pair repeats, the
        ' first row read wins.
        Leitor_De_Dados60.Read()

        Dim CategoriaImposto60 As New Imposto(Me.String_de_conexao_local80)
        CategoriaImposto60.CodigoCategoriaImposto = Leitor_De_Dados60(0)
        CategoriaImposto60.CodigoDoImpostoJalnevan1 = Leitor_De_Dados60(1)
        CategoriaImposto60.PaisDoImposto = Leitor_De_Dados60(2)
        CategoriaImposto60.CodigoDoImpostoAGT1 = Leitor_De_Dados60(3)
        CategoriaImposto60.DescricaoDoImposto = Leitor_De_Dados60(4)
        CategoriaImposto60.DataDeFimDeVigencia = Leitor_De_Dados60(5)
        CategoriaImposto60.TaxaDoImposto = Leitor_De_Dados60(6)
        CategoriaImposto60.Eh_estatico = Leitor_De_Dados60(7)
        CategoriaImposto60.MontanteDoImposto = Leitor_De_Dados60(8)
        CategoriaImposto60.Excluido = Leitor_De_Dados60(9)
        CategoriaImposto60.Estado = Leitor_De_Dados60(10)
        CategoriaImposto60.Nome_Categoria = Leitor_De_Dados60(11)

        Conexao60.Close()

        Return CategoriaImposto60

    End Function
    ''' <summary>
    ''' Looks up the row whose category is IVA and whose AGT code is ISE. Both values are literals
    ''' in the SQL text, so the result depends only on the data.
    ''' </summary>
    Public Function BUSCAR_UM_IMPOSTO_PADRAO(Codigo_Categoria50 As String, Codigo_Imposto_AGT50 As String) As Imposto
        Dim Conexao60 As New OleDbConnection
        Dim Comando60 As New OleDbCommand
        Conexao60.ConnectionString = Me.String_de_conexao_local80
        Conexao60.Open()

        Dim Leitor_De_Dados60 As OleDbDataReader
        Dim SqlColunas60 As String = "I.CodigoCategoriaImposto, I.CodigoImposto, I.PaisDoImposto, I.CodigoImpostoAGT,"
        Dim SqlColunas61 As String = "I.DescricaoDoImposto, I.DataDeFimDeVigencia, I.TaxaDoImposto, I.EhEstatico, I.MontanteDoImposto, I.Excluido, I.Estado,"
        Dim SQLCOLUNAS62 As String = "C.Designacao"
        Dim SqlColunas77 As String = SqlColunas60 & SqlColunas61 & SQLCOLUNAS62
        Dim SqlComandoText70 As String = "tb100Impostos as I, tb100CategoriaImpostos as C"
        ' The join still applies, so the IVA category row must exist in tb100CategoriaImpostos for
        ' this row to be found.
        Dim ClausulaWhere71 As String = " where I.CodigoCategoriaImposto = C.CodigoCategoriaImposto and I.CodigoCategoriaImposto = 'IVA' AND I.CodigoImpostoAGT = 'ISE'"

        Dim Sql100 As String = "SELECT " & SqlColunas77 & " FROM " & SqlComandoText70 & ClausulaWhere71 & ""

        Comando60.CommandText = Sql100
        Comando60.CommandType = CommandType.Text
        Comando60.Connection = Conexao60

        Leitor_De_Dados60 = Comando60.ExecuteReader

        Leitor_De_Dados60.Read()

        Dim CategoriaImposto60 As New Imposto(Me.String_de_conexao_local80)
        CategoriaImposto60.CodigoCategoriaImposto = Leitor_De_Dados60(0)
        CategoriaImposto60.CodigoDoImpostoJalnevan1 = Leitor_De_Dados60(1)
        CategoriaImposto60.PaisDoImposto = Leitor_De_Dados60(2)
        CategoriaImposto60.CodigoDoImpostoAGT1 = Leitor_De_Dados60(3)
        CategoriaImposto60.DescricaoDoImposto = Leitor_De_Dados60(4)
        CategoriaImposto60.DataDeFimDeVigencia = Leitor_De_Dados60(5)
        CategoriaImposto60.TaxaDoImposto = Leitor_De_Dados60(6)
        CategoriaImposto60.Eh_estatico = Leitor_De_Dados60(7)
        CategoriaImposto60.MontanteDoImposto = Leitor_De_Dados60(8)
        CategoriaImposto60.Excluido = Leitor_De_Dados60(9)
        CategoriaImposto60.Estado = Leitor_De_Dados60(10)
        CategoriaImposto60.Nome_Categoria = Leitor_De_Dados60(11)

        Conexao60.Close()

        Return CategoriaImposto60

    End Function
    ''' <summary>
    ''' Reads the CodigoImposto of each row with Excluido = False, then builds each entry through
    ''' BUSCAR_UM_IMPOSTO_POR_CODIGO and numbers the entries from 1 in read order. If one code has
    ''' no matching category row, the lookup throws and no list is returned.
    ''' </summary>
    Public Function LISTAR_TODOS() As List(Of Imposto)

#Region "Criar um imposto objecto"
        ' This instance is used only as the receiver for the per-code lookups below.
        Dim Imposto__1 As New Imposto(Me.String_de_conexao_local80)
#End Region

#Region "Criar um um Imposto para usar como variável"
        Dim imposto_1 As Imposto
#End Region

#Region "Criar Lista Vázia"
        Dim Lista_de_Impostos60 As New List(Of Imposto)
#End Region

#Region "Criar uma conexão e o comando"
        Dim Conexao60 As New OleDbConnection
        Dim Comando60 As New OleDbCommand
        Conexao60.ConnectionString = Me.String_de_conexao_local80
        Conexao60.Open()
#End Region

#Region "Buscar os dados e transferi-los na Lista"
        Dim Leitor_De_Dados60 As OleDbDataReader
        Dim SqlColunas60 As String = "CodigoImposto"
        Dim SqlColunas61 As String = ""
        Dim SqlColunas77 As String = SqlColunas60 & SqlColunas61
        Dim clausulaWhere70 As String = " where Excluido = False"
        Dim Sql100 As String = "SELECT " & SqlColunas77 & " FROM tb100Impostos" & clausulaWhere70 & ""

        Comando60.CommandText = Sql100
        Comando60.CommandType = CommandType.Text
        Comando60.Connection = Conexao60

        Leitor_De_Dados60 = Comando60.ExecuteReader
        Dim numeracao_inicial60 As Integer = 0


        Dim Codigo_Imposto_AGT61 As String

        ' Each pass opens a second connection inside BUSCAR_UM_IMPOSTO_POR_CODIGO while this
        ' reader stays open, so n taxes cost n + 1 queries.
        Do While Leitor_De_Dados60.Read

            ' With three qualifying rows, the entries get Numeracao 1, 2 and 3 in the order the
            ' database returns them. No ORDER BY is given, so that order is not fixed.
            numeracao_inicial60 = numeracao_inicial60 + 1


            ' Despite the variable name, column 0 is CodigoImposto. GetString throws if that
            ' column is null.
            Codigo_Imposto_AGT61 = Leitor_De_Dados60.GetString(0)


            imposto_1 = New Imposto(Me.String_de_conexao_local80)

            imposto_1 = Imposto__1.BUSCAR_UM_IMPOSTO_POR_CODIGO(Codigo_Imposto_AGT61)

            imposto_1.Numeracao = numeracao_inicial60

            Lista_de_Impostos60.Add(imposto_1)

        Loop
        Conexao60.Close()
#End Region

        Return Lista_de_Impostos60
    End Function


    ''' <summary>
    ''' Returns DescricaoDoImposto for rows that are not excluded and whose Estado is exactly
    ''' 'Activo', in database order. Repeated descriptions appear once per row.
    ''' </summary>
    Public Function LISTAR_TODOS_NOMES_DE_IMPOSTOS_ACTIVOS() As List(Of String)

#Region "Criar uma conexão e o comando"
        Dim Conexao60 As New OleDbConnection
        Dim Comando60 As New OleDbCommand
        Conexao60.ConnectionString = Me.String_de_conexao_local80
        Conexao60.Open()
#End Region

#Region "Buscar os dados e transferi-los na Lista"
        Dim Leitor_De_Dados60 As OleDbDataReader
        Dim clausulaWhere70 As String = " where Excluido = False and Estado = 'Activo'"
        Dim Sql100 As String = "SELECT DescricaoDoImposto FROM tb100Impostos" & clausulaWhere70 & ""

        Comando60.CommandText = Sql100
        Comando60.CommandType = CommandType.Text
        Comando60.Connection = Conexao60

        Leitor_De_Dados60 = Comando60.ExecuteReader
        Dim Lista_de_nomes_Impostos60 As New List(Of String)
        Do While Leitor_De_Dados60.Read

            Dim NOMES_Imposto_AGT61 As String = Leitor_De_Dados60.GetString(0)

            Lista_de_nomes_Impostos60.Add(NOMES_Imposto_AGT61)

        Loop
        Conexao60.Close()
        Return Lista_de_nomes_Impostos60
#End Region


    End Function
    ''' <summary>
    ''' No WHERE clause is applied, so this returns the CodigoImpostoAGT of every row, whatever its
    ''' Excluido or Estado value, with one entry per row.
    ''' </summary>
    Public Function LISTAR_TODOS_CODIGO_DE_IMPOSTOS_ACTIVOS() As List(Of String)

#Region "Criar uma conexão e o comando"
        Dim Conexao60 As New OleDbConnection
        Dim Comando60 As New OleDbCommand
        Conexao60.ConnectionString = Me.String_de_conexao_local80
        Conexao60.Open()
#End Region

#Region "Buscar os dados e transferi-los na Lista"
        Dim Leitor_De_Dados60 As OleDbDataReader

        Dim Sql100 As String = "SELECT CodigoImpostoAGT FROM tb100Impostos"

        Comando60.CommandText = Sql100
        Comando60.CommandType = CommandType.Text
        Comando60.Connection = Conexao60

        Leitor_De_Dados60 = Comando60.ExecuteReader
        Dim Lista_de_Codigo_Impostos60 As New List(Of String)
        Do While Leitor_De_Dados60.Read

            ' GetString throws on a null CodigoImpostoAGT, and that stops the whole listing.
            Dim CODIGO_Imposto_AGT61 As String = Leitor_De_Dados60.GetString(0)

            Lista_de_Codigo_Impostos60.Add(CODIGO_Imposto_AGT61)

        Loop
        Conexao60.Close()
        Return Lista_de_Codigo_Impostos60
#End Region


    End Function
    ''' <summary>
    ''' Same filter as LISTAR_TODOS_NOMES_DE_IMPOSTOS_ACTIVOS, narrowed to rows whose
    ''' CodigoCategoriaImposto is 'IVA'.
    ''' </summary>
    Public Function LISTAR_SO_NOMES_DE_IMPOSTOS_DA_CATEGORIA_IVA() As List(Of String)

#Region "Criar uma conexão e o comando"
        Dim Conexao60 As New OleDbConnection
        Dim Comando60 As New OleDbCommand
        Conexao60.ConnectionString = Me.String_de_conexao_local80
        Conexao60.Open()
#End Region

#Region "Buscar os dados e transferi-los na Lista"
        Dim Leitor_De_Dados60 As OleDbDataReader
        Dim clausulaWhere70 As String = " where Excluido = False and Estado = 'Activo' AND CodigoCategoriaImposto = 'IVA'"
        Dim Sql100 As String = "SELECT DescricaoDoImposto FROM tb100Impostos" & clausulaWhere70 & ""

        Comando60.CommandText = Sql100
        Comando60.CommandType = CommandType.Text
        Comando60.Connection = Conexao60

        Leitor_De_Dados60 = Comando60.ExecuteReader
        Dim Lista_de_Impostos60 As New List(Of String)
        Do While Leitor_De_Dados60.Read

            Dim descricao_do_Imposto_AGT61 As String = Leitor_De_Dados60.GetString(0)

            Lista_de_Impostos60.Add(descricao_do_Imposto_AGT61)

        Loop
        Conexao60.Close()
        Return Lista_de_Impostos60
#End Region


    End Function

    ''' <summary>
    ''' Returns the description of the row whose CodigoImposto matches. Read's result is not
    ''' checked, so an unknown code makes GetString throw because no row is current.
    ''' </summary>
    Public Function BUSCAR_NOME_POR_CODIGO_SIGE(cODIGO50 As String) As String
        Dim Conexao60 As New OleDbConnection
        Dim Comando60 As New OleDbCommand
        Conexao60.ConnectionString = Me.String_de_conexao_local80
        Conexao60.Open()
        Dim Leitor_De_Dados60 As OleDbDataReader

        Dim Sql100 As String = "SELECT DescricaoDoImposto FROM tb100Impostos WHERE CodigoImposto = ?"

        Comando60.CommandText = Sql100
        Comando60.CommandType = CommandType.Text
        Comando60.Connection = Conexao60
        Comando60.Parameters.AddWithValue("?", If(cODIGO50, ""))

        Leitor_De_Dados60 = Comando60.ExecuteReader


        Leitor_De_Dados60.Read()

        Dim NomeDoImpostoAGT__60 As String = Leitor_De_Dados60.GetString(0)

        Conexao60.Close()

#Region "Retornar o Imposto"
        Return NomeDoImpostoAGT__60
#End Region

    End Function

    ''' <summary>
    ''' Same pattern keyed on CodigoImpostoAGT. When several rows share that AGT code, the
    ''' description of the first row read is returned.
    ''' </summary>
    Public Function BUSCAR_NOME_POR_CODIGO_AGT(CodigoDoImpostoAGT50 As String) As String
        Dim Conexao60 As New OleDbConnection
        Dim Comando60 As New OleDbCommand
        Conexao60.ConnectionString = Me.String_de_conexao_local80
        Conexao60.Open()
        Dim Leitor_De_Dados60 As OleDbDataReader

        Dim Sql100 As String = "SELECT DescricaoDoImposto FROM tb100Impostos WHERE CodigoImpostoAGT = ?"

        Comando60.CommandText = Sql100
        Comando60.CommandType = CommandType.Text
        Comando60.Connection = Conexao60
        Comando60.Parameters.AddWithValue("?", If(CodigoDoImpostoAGT50, ""))

        Leitor_De_Dados60 = Comando60.ExecuteReader


        Leitor_De_Dados60.Read()

        Dim NomeDoImpostoAGT__60 As String = Leitor_De_Dados60.GetString(0)

        Conexao60.Close()

#Region "Retornar o Imposto"
        Return NomeDoImpostoAGT__60
#End Region

    End Function

    ''' <summary>
    ''' The argument is matched against DescricaoDoImposto, and the AGT code of the first matching
    ''' row is returned. An unknown description makes GetString throw.
    ''' </summary>
    Public Function BUSCAR_CODIGO_AGT_POR_NOME(CodigoDoImpostoAGT50 As String) As String
        Dim Conexao60 As New OleDbConnection
        Dim Comando60 As New OleDbCommand
        Conexao60.ConnectionString = Me.String_de_conexao_local80
        Conexao60.Open()
        Dim Leitor_De_Dados60 As OleDbDataReader

        Dim Sql100 As String = "SELECT CodigoImpostoAGT FROM tb100Impostos WHERE DescricaoDoImposto = ?"

        Comando60.CommandText = Sql100
        Comando60.CommandType = CommandType.Text
        Comando60.Connection = Conexao60
        Comando60.Parameters.AddWithValue("?", If(CodigoDoImpostoAGT50, ""))

        Leitor_De_Dados60 = Comando60.ExecuteReader


        Leitor_De_Dados60.Read()

        Dim NomeDoImpostoAGT__60 As String = Leitor_De_Dados60.GetString(0)

        Conexao60.Close()

#Region "Retornar o Imposto"
        Return NomeDoImpostoAGT__60
#End Region

    End Function
    ''' <summary>
    ''' Matches the argument against DescricaoDoImposto and returns that row's category code. It
    ''' reads only tb100Impostos, so unlike the joined lookups it finds taxes whose category row is
    ''' absent.
    ''' </summary>
    Public Function BASCA_ME_O_CODIGO_DA_CATEGORIA_POR_NOME(Nome_do_Imposto50 As String) As String
        Dim Conexao60 As New OleDbConnection
        Dim Comando60 As New OleDbCommand
        Conexao60.ConnectionString = Me.String_de_conexao_local80
        Conexao60.Open()
        Dim Leitor_De_Dados60 As OleDbDataReader

        Dim Sql100 As String = "SELECT CodigoCategoriaImposto FROM tb100Impostos WHERE DescricaoDoImposto = ?"

        Comando60.CommandText = Sql100
        Comando60.CommandType = CommandType.Text
        Comando60.Connection = Conexao60
        Comando60.Parameters.AddWithValue("?", If(Nome_do_Imposto50, ""))

        Leitor_De_Dados60 = Comando60.ExecuteReader


        Leitor_De_Dados60.Read()

        Dim NomeDoImpostoAGT__60 As String = Leitor_De_Dados60.GetString(0)

        Conexao60.Close()

#Region "Retornar o Imposto"
        Return NomeDoImpostoAGT__60
#End Region

    End Function


#End Region

End Class
