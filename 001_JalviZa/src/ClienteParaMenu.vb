''' <summary>
''' Reads client details for a menu from an OleDb database by joining the clients table with the
''' client categories table. The listing function builds a filtered query from a name text box and a
''' category combo box, collects the matching client codes, then calls the single-client lookup once
''' per code to fill each instance. Both functions take the connection string from the caller and
''' open and close their own connection. The listing's connection stays open while each lookup opens
''' another one.
''' </summary>
Public Class ClienteParaMenu
    Public Property CodigoCliente As String
    Public Property NomeCliente As String
    Public Property Telefone As String
    Public Property NIF As String
    Public Property NomeCidade As String
    Public Property TipoContabilidade As String
    Public Property NomeCategoria As String
    Public Property Estado As String
    Public Property NifValidado As Boolean
    Public Property IdAutoFacturacao As String

    '---------------------------------------------------------------------------------------------------
    '--                            BUSCAR UM CLIENTE POR CODIGO                                      --
    '---------------------------------------------------------------------------------------------------
    Public Shared Function BUSCAR_UM_CLIENTE_POR_CODIGO(ByVal StPrincipal50 As String, ByVal IdCliente50 As String) As ClienteParaMenu

        '// DECLARAR AS VARIAVEIS        
        Dim Cn0 As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim dr0 As OleDb.OleDbDataReader
        Dim Resultado As ClienteParaMenu
        Dim FRASE, Parte01, Parte02, Parte03 As String
       
        ' The caller supplies the connection string; this connection is closed just before the
        ' result is returned.
        Cn0.ConnectionString = StPrincipal50
        Cn0.Open()

        Parte01 = "C.CodigoCliente, C.Designacao, C.Telefone1,"
        Parte02 = "C.Contribuinte, C.NomeCidade,"
        Parte03 = "C.TipoDeContabilidade, C.IdAutoFacturacao, C.FoiValidadoAGT,"

        Dim Parte04 As String = "T.Designacao"

        Dim Parte05 As String = ""

        Dim Parte06 As String = ""

        ' The joined parts give nine columns whose positions 0 to 8 are read below, with the
        ' category name at position 8; any text added after Parte04 must begin with a comma.
        Dim ParteFinal As String = Parte01 & Parte02 & Parte03 & Parte04 & Parte05 & Parte06
        ' The join on category code means a client whose category code has no match in the
        ' categories table returns no row.
        Dim ParteCondicao As String = " WHERE C.CodigoCliente = ? AND C.CodigoCategoriaCliente = T.CodigoCategoriaCliente"

        FRASE = "SELECT " & ParteFinal & " FROM tb01Clientes as C, tb01CategoriaClientes as T" & ParteCondicao & ""
        cmd.CommandText = FRASE
        cmd.CommandType = CommandType.Text
        cmd.Connection = Cn0
        ' OleDb binds the ? placeholder by position, not by name; a Nothing code is sent as an
        ' empty string.
        cmd.Parameters.AddWithValue("@CodigoCliente", If(IdCliente50, ""))

        dr0 = cmd.ExecuteReader

        ' Only the first row is read, since the code is expected to match a single client.
        dr0.Read()

        Resultado = New ClienteParaMenu

        Resultado.CodigoCliente = dr0.Item(0)
        Resultado.NomeCliente = dr0.Item(1)
        Resultado.Telefone = dr0.Item(2)
        Resultado.NIF = dr0.Item(3)
        Resultado.NomeCidade = dr0.Item(4)
        ' A null accounting type defaults to "O".
        Resultado.TipoContabilidade = If(IsDBNull(dr0.Item("TipoDeContabilidade")), "O", dr0.Item("TipoDeContabilidade").ToString())
        ' Upper-cased, so a stored "ab12" becomes "AB12".
        Resultado.IdAutoFacturacao = UCase(dr0.Item(6).ToString())
        Resultado.NomeCategoria = dr0.Item(8)
        ' The status is always set to "Normal" here and is not read from the database.
        Resultado.Estado = "Normal"
        ' A null value gives False; otherwise the column's text is converted to Boolean on
        ' assignment.
        Resultado.NifValidado = If(IsDBNull(dr0.Item("FoiValidadoAGT")), False, dr0.Item("FoiValidadoAGT").ToString())

        Cn0.Close()

        Return Resultado
    End Function

    '---------------------------------------------------------------------------------------------------
    '--                            LISTAR TODOS CLIENTES                                      --
    '---------------------------------------------------------------------------------------------------
    Public Shared Function LISTAR_TODOS_CLIENTES(ByVal StPrincipal50 As String, ByVal Nome50 As Windows.Forms.TextBox, ByVal Categoria50 As Windows.Forms.ComboBox) As List(Of ClienteParaMenu)

        '// DECLARAR AS VARIAVEIS        
        Dim ParteCondicao As String
        Dim ParteCondicao01 As String
        Dim ParteCondicao02 As String
        Dim ParteCondicao50 As String

        Dim Cn0 As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim dr0 As OleDb.OleDbDataReader
        Dim ResultadoLista As List(Of ClienteParaMenu)

        ' The base condition joins the two tables, drops rows marked as deleted and leaves out
        ' client code "0".
        ParteCondicao = " WHERE C.CodigoCategoriaCliente = T.CodigoCategoriaCliente AND C.Excluido = False and C.CodigoCliente <>'0'"
        ParteCondicao01 = ""
        ParteCondicao02 = ""

        If Nome50.Text.Trim <> "" Then
            ParteCondicao01 = " AND C.Designacao LIKE ?"
            ' The name becomes a substring match, so typing "ana" searches for "%ana%". This
            ' parameter is added before the category one, matching the order of the clauses.
            cmd.Parameters.AddWithValue("@Designacao", "%" & Nome50.Text.Trim & "%")
        End If

        ' The category filter applies only when an item is selected and its text is neither empty
        ' nor "Todas". That text leaves categories unfiltered.
        If Categoria50.SelectedIndex <> -1 AndAlso (Categoria50.Text.Trim <> "" And Categoria50.Text.Trim <> "Todas") Then
            ParteCondicao02 = " AND T.Designacao = ?"
            cmd.Parameters.AddWithValue("@Categoria", Categoria50.Text.Trim)
        End If

        ParteCondicao50 = ParteCondicao & ParteCondicao01 & ParteCondicao02

        Dim FRASE As String

        Cn0.ConnectionString = StPrincipal50

        Cn0.Open()
        Try

        ' Only codes are selected here; each client's details are filled by a separate lookup.
        FRASE = "SELECT C.CodigoCliente FROM tb01Clientes as C, tb01CategoriaClientes as T" & ParteCondicao50
        cmd.CommandText = FRASE
        cmd.CommandType = CommandType.Text
        cmd.Connection = Cn0

        dr0 = cmd.ExecuteReader

        ResultadoLista = New List(Of ClienteParaMenu)

        Do While dr0.Read() = True

            Dim IdCliente50 As String = dr0.Item(0).ToString

            ' Each row runs its own query on a new connection, so listing N clients runs N+1
            ' queries while this reader stays open.
            Dim ResultadoCliente As ClienteParaMenu = BUSCAR_UM_CLIENTE_POR_CODIGO(StPrincipal50, IdCliente50)
            ResultadoLista.Add(ResultadoCliente)

        Loop

        Finally
            ' Finally closes the listing connection even if a lookup throws, and the exception
            ' still reaches the caller.
            Cn0.Close()
        End Try


        Return ResultadoLista

    End Function
End Class
