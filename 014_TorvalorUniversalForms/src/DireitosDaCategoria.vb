' Manages the rows of Tb00DireitosDaCategoria that link rights to a user category over OleDb. Each
' method opens its own connection from the passed connection string and closes it at the end.
' ADICIONAR_TODOS clears a category through EXCLUIR_PRIVILEGIO_DO_USUARIO and then calls
' ADICIONAR23 once per right from Direitos.LISTAR. ADICIONAR_TODOS_PRIVILEGIOS_DESTE_UTILIZADOR
' reads the category's codes through LISTAR_TODOS_CODIGOS_DE_DIREITOS_DESTA_CATEGORIA and copies
' them to one user. Because OleDb binds '?' placeholders by position and not by name, the order of
' the AddWithValue calls must match the placeholder order in each SQL string.
Imports System.Data.OleDb

Public Class DireitosDaCategoria

    ''' <summary>
    ''' Filled by BUSCAR_UM_DIREITO_DO_USUARIO_POR_CODIGO_DIREITO from the third selected column; on
    ''' insert, ADICIONAR23 stores its numbering string in this column.
    ''' </summary>
    Public Property CodigoDireitoDaCategoria As String
    Public Property CodigoDireito As String
    Public Property CodigoCategoria As String
    Public Property NomeDoDireito As String


    ''' <summary>
    ''' Inserts one category-right row and returns the numbering string stored as
    ''' CodigoDireitoDaCategoria. ADICIONAR_TODOS counts a non-empty return as one successful
    ''' insert. Each call asks Buscas.BUSCAR_NOVA_NUMERACAO for the next value of the Numeracao
    ''' column before opening its own connection.
    ''' </summary>
    Public Shared Function ADICIONAR23(String_de_Conexao50 As String, IdDireito50 As String, IdCategoria50 As String) As String
        '1.Abrir conexao
        'procurando qual e a nova numeracao que esta disponivel...
        Dim Numeracao23 As Integer = Buscas.BUSCAR_NOVA_NUMERACAO(String_de_Conexao50, "Tb00DireitosDaCategoria", "Numeracao")
        ' The same number is written twice: as the integer literal in Numeracao and, in this
        ' string form with length argument 2, as the CodigoDireitoDaCategoria parameter and the
        ' return value.
        Dim NumeracaoString23 As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Numeracao23, 2)

        Dim Abrir_conexao_Firebird23 As OleDbConnection = New OleDbConnection
        Dim Criar_comando_Firebird23 As OleDbCommand = New OleDbCommand

        'indicar linha de conexao para onde e que o comando vai ser executado
        Abrir_conexao_Firebird23.ConnectionString = String_de_Conexao50

        'finalmente abrir conexao
        Abrir_conexao_Firebird23.Open()

        'definindo todos os campos e valores
        Dim Campos23 As String = "Numeracao, CodigoTipoUtilizador, CodigoDireito, CodigoDireitoDaCategoria, Excluido"
        ' Numeracao is an Integer, so it is concatenated straight into the SQL. The trailing comma
        ' is completed by Eliminado23, so a numbering of 5 yields the values "5, ?, ?, ?,False".
        Dim CampoParametros23 As String = "" & Numeracao23 & ", ?, ?, ?,"
        Dim Eliminado23 As String = "False"
        Dim Valores_a_inserir23 As String = CampoParametros23 & Eliminado23

        Dim Comando23 As String = "INSERT INTO Tb00DireitosDaCategoria (" & Campos23 & ") VALUES (" & Valores_a_inserir23 & ")"

        Criar_comando_Firebird23.CommandText = Comando23
        Criar_comando_Firebird23.CommandType = CommandType.Text
        Criar_comando_Firebird23.Connection = Abrir_conexao_Firebird23
        ' Category first, then right, then numbering, matching the column order
        ' CodigoTipoUtilizador, CodigoDireito, CodigoDireitoDaCategoria. The category id is stored
        ' in the CodigoTipoUtilizador column.
        Criar_comando_Firebird23.Parameters.AddWithValue("@CodigoTipoUtilizador", If(IdCategoria50, ""))
        Criar_comando_Firebird23.Parameters.AddWithValue("@CodigoDireito", If(IdDireito50, ""))
        Criar_comando_Firebird23.Parameters.AddWithValue("@CodigoDireitoDaCategoria", If(NumeracaoString23, ""))
        ' ExecuteReader runs the INSERT; the row is written when this call returns, before the
        ' connection is closed.
        Dim Ler23 As OleDbDataReader = Criar_comando_Firebird23.ExecuteReader()

        'fechar conexao
        Abrir_conexao_Firebird23.Close()

        Return NumeracaoString23
    End Function


    Public Shared Function ADICIONAR_TODOS(String_de_Conexao50 As String, IdCategoria50 As String) As String

        'remover todos privilegios do users
        Dim Removido23 As Boolean = EXCLUIR_PRIVILEGIO_DO_USUARIO(String_de_Conexao50, "Todos", IdCategoria50)

        Dim CodigoDoDireito22 As String = ""
        Dim ListaTodosDireitosExistentes As New List(Of Direitos)
        ListaTodosDireitosExistentes = Direitos.LISTAR(String_de_Conexao50)
        Dim TodosAddicionados22 As Integer = 0
        ' Each iteration calls ADICIONAR23, which fetches a fresh numbering and opens a separate
        ' connection, so n rights cost n numbering lookups and n connections.
        For Each Dado22 As Direitos In ListaTodosDireitosExistentes
            Dim RetornoDaAcao22 As String = ADICIONAR23(String_de_Conexao50, Dado22.CodigoDireito, IdCategoria50)
            If RetornoDaAcao22.Length > 0 Then
                TodosAddicionados22 += 1
            End If
        Next

        If TodosAddicionados22 > 0 Then
            CodigoDoDireito22 = "Todos"
        End If

        Return CodigoDoDireito22
    End Function


    ''' <summary>
    ''' Reads one row matching a right code and a user name and maps it to a DireitosDaCategoria. It
    ''' returns Nothing when no row matches. LISTAR_TODOS_DIREITOS_DESTE_USUARIO calls it once per
    ''' code.
    ''' </summary>
    Public Shared Function BUSCAR_UM_DIREITO_DO_USUARIO_POR_CODIGO_DIREITO(String_de_Conexao50 As String, CodigoDoreitoDoUsuario50 As String, NomeDeUsuario50 As String) As DireitosDaCategoria
        Dim DireitoDoUtilizador22 As DireitosDaCategoria

        '1.Abrir conexao
        Dim Abrir_conexao_Firebird22 As OleDbConnection = New OleDbConnection
        Dim Criar_comando_Firebird22 As OleDbCommand = New OleDbCommand

        'indicar linha de conexao para onde e que o comando vai ser executado
        Abrir_conexao_Firebird22.ConnectionString = String_de_Conexao50

        'finalmente abrir conexao
        Abrir_conexao_Firebird22.Open()
        Try

        Dim CamposDasColunas22 As String = "CodigoCategoria, CodigoDireito, CodigoDireitoDaCategoria"

        ' Two placeholders, bound below in the same order: right code first, user name second.
        Dim WHERE22 As String = " WHERE CodigoDireitoDoUsuario = ? AND NomeDeUsuario = ?"

        Dim Comando22 As String = "SELECT " & CamposDasColunas22 & " FROM Tb00DireitosDoDaCategoria" & WHERE22 & ""
        Comando22 = Comando22
        Criar_comando_Firebird22.CommandText = Comando22
        Criar_comando_Firebird22.CommandType = CommandType.Text
        Criar_comando_Firebird22.Connection = Abrir_conexao_Firebird22
        Criar_comando_Firebird22.Parameters.AddWithValue("@CodigoDireitoDoUsuario", If(CodigoDoreitoDoUsuario50, ""))
        Criar_comando_Firebird22.Parameters.AddWithValue("@NomeDeUsuario", If(NomeDeUsuario50, ""))

        'executar comando
        Using Ler22 As OleDbDataReader = Criar_comando_Firebird22.ExecuteReader()

        ' Returning here still runs the Finally block, so the connection is closed on the no-row
        ' path too.
        If Not Ler22.Read() Then
            Return Nothing
        End If

        DireitoDoUtilizador22 = New DireitosDaCategoria
        ' Ordinals 0, 1 and 2 follow the order of CamposDasColunas22. Assigning the Object values
        ' to String properties uses VB implicit conversion, which raises for a NULL column.
        DireitoDoUtilizador22.CodigoCategoria = Ler22(0)
        DireitoDoUtilizador22.CodigoDireito = Ler22(1)
        DireitoDoUtilizador22.CodigoDireitoDaCategoria = Ler22(2)
        DireitoDoUtilizador22.NomeDoDireito = "xxxxxxxxxxxxx"
        End Using

        Finally
        'fechar conexao
        Abrir_conexao_Firebird22.Close()
        End Try

        Return DireitoDoUtilizador22
    End Function

    Public Shared Function BUSCAR_UM_DIREITO_POR_DESIGNACAO(String_de_Conexao50 As String, Designacao50 As String) As DireitosDaCategoria
        Dim DireitoDoUtilizador22 As DireitosDaCategoria
        Return DireitoDoUtilizador22
    End Function

    ''' <summary>
    ''' Reads every right code for a user name, then resolves each one into a full object with a
    ''' separate lookup.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_DIREITOS_DESTE_USUARIO(String_de_Conexao50 As String, NomeDeUsuario50 As String) As List(Of DireitosDaCategoria)
        'Abrir conexao
        Dim Abrir_conexao_Firebird22 As OleDbConnection = New OleDbConnection
        Dim Criar_comando_Firebird22 As OleDbCommand = New OleDbCommand

        'indicar linha de conexao para onde e que o comando vai ser executado
        Abrir_conexao_Firebird22.ConnectionString = String_de_Conexao50

        'finalmente abrir conexao
        Abrir_conexao_Firebird22.Open()

        Dim WHERE22 = " where NomeDeUsuario = ?"

        'definindo qual o comando foi acionado para apresentar todos usuarios da maneira que foi acionado
        Dim Comando22 As String

        Comando22 = "SELECT CodigoDireitoDoUsuario FROM Tb00DireitosDoDaCategoria" & WHERE22
        Comando22 = Comando22

        Criar_comando_Firebird22.CommandText = Comando22
        Criar_comando_Firebird22.CommandType = CommandType.Text
        Criar_comando_Firebird22.Connection = Abrir_conexao_Firebird22
        Criar_comando_Firebird22.Parameters.AddWithValue("@NomeDeUsuario", If(NomeDeUsuario50, ""))

        'executar comando
        Dim Ler22 As OleDbDataReader = Criar_comando_Firebird22.ExecuteReader()

        'colocando todos dados obtido dentro do objeto
        Dim Lista_de_user22 As New List(Of DireitosDaCategoria)
        Dim Linhas22 As Int32 = 0
        Dim CodigoDoReitoDoUsuario22 As String
        Dim ObjetoDoreito22 As DireitosDaCategoria
        While Ler22.Read
            ObjetoDoreito22 = New DireitosDaCategoria
            CodigoDoReitoDoUsuario22 = Ler22(0)
            ' This opens a second connection while Ler22 is still reading on the first. When the
            ' lookup finds no row, Nothing is added, so callers may receive Nothing entries in the
            ' list.
            ObjetoDoreito22 = BUSCAR_UM_DIREITO_DO_USUARIO_POR_CODIGO_DIREITO(String_de_Conexao50, CodigoDoReitoDoUsuario22, NomeDeUsuario50)
            Lista_de_user22.Add(ObjetoDoreito22)
        End While

        'fechar conexao
        Abrir_conexao_Firebird22.Close()

        Return Lista_de_user22
    End Function

    Public Shared Function LISTAR_TODOS_NOMES(String_de_Conexao50 As String) As List(Of String) 'VAMOS RETORNAR LISTA
        Dim LISTAR22 As List(Of String)

        Return LISTAR22
    End Function

    'ESTA E A PRINCIPAL DE PRIVILEGIO *******************QUE DEVOLVE UMA LISTA DE NOMES
    Public Shared Function LISTAR_TODOS_NOMES_DESTE_USUARIO(String_de_Conexao50 As String, IdCategoria50 As String) As List(Of String) 'VAMOS RETORNAR LISTA
        ' Returns the designations, not the codes, of the rights linked to a category id, in the
        ' order the database returns the rows. Duplicate codes produce duplicate names.
        Dim Abrir_conexao_Firebird22 As OleDbConnection = New OleDbConnection
        Dim Criar_comando_Firebird22 As OleDbCommand = New OleDbCommand

        'indicar linha de conexao para onde e que o comando vai ser executado
        Abrir_conexao_Firebird22.ConnectionString = String_de_Conexao50

        'finalmente abrir conexao
        Abrir_conexao_Firebird22.Open()

        Dim Where22 = " WHERE CodigoTipoUtilizador = ?"

        ''definindo qual o comando foi acionado para apresentar todos usuarios da maneira que foi acionado
        Dim Comando22 As String = "SELECT CodigoDireito FROM Tb00DireitosDaCategoria" & Where22 & ""

        Criar_comando_Firebird22.CommandText = Comando22
        Criar_comando_Firebird22.CommandType = CommandType.Text
        Criar_comando_Firebird22.Connection = Abrir_conexao_Firebird22
        Criar_comando_Firebird22.Parameters.AddWithValue("@CodigoTipoUtilizador", If(IdCategoria50, ""))

        'executar comando
        Dim Ler22 As OleDbDataReader = Criar_comando_Firebird22.ExecuteReader()

        'colocando todos dados obtido dentro do objeto
        Dim Lista_de_nomes22 As New List(Of String)
        Dim Nome22 As String
        While Ler22.Read
            ' GetString(0) requires a non-null text column. Each code is turned into its name by a
            ' separate Direitos lookup per row.
            Nome22 = Direitos.BUSCAR_DESIGNACAO_POR_CODIGO_OU_ISO(String_de_Conexao50, Ler22.GetString(0))
            Lista_de_nomes22.Add(Nome22)
        End While

        'fechar conexao
        Abrir_conexao_Firebird22.Close()

        Return Lista_de_nomes22
    End Function


    Public Shared Function BUSCAR_UMA_AUTORIZACAO(String_de_Conexao50 As String, NomeDeusuario50 As String, IdDireito50 As String) As Boolean

    End Function

    Public Shared Function EXCLUIR_PRIVILEGIO_DO_USUARIO(String_de_Conexao50 As String, CodigoDireito50 As String, IdCat50 As String) As Boolean
        Dim Abrir_conexao_Firebird22 As OleDbConnection = New OleDbConnection
        Dim Criar_comando_Firebird22 As OleDbCommand = New OleDbCommand

        'indicar linha de conexao para onde e que o comando vai ser executado
        Abrir_conexao_Firebird22.ConnectionString = String_de_Conexao50

        'finalmente abrir conexao
        Abrir_conexao_Firebird22.Open()


        Dim Where22 As String
        If UCase(CodigoDireito50) = "TODOS" Then
            Where22 = " WHERE CodigoTipoUtilizador = ?"
        Else
            Where22 = " WHERE CodigoDireito = ? and CodigoTipoUtilizador = ?"
            ' CodigoDireito is added before CodigoTipoUtilizador so the positional binding matches
            ' "CodigoDireito = ? and CodigoTipoUtilizador = ?". Adding the parameters in the other
            ' order would swap the two values.
            Criar_comando_Firebird22.Parameters.AddWithValue("@CodigoDireito", If(CodigoDireito50, ""))
        End If
        Criar_comando_Firebird22.Parameters.AddWithValue("@CodigoTipoUtilizador", If(IdCat50, ""))


        Dim Comando22 As String = "DELETE FROM Tb00DireitosDaCategoria" & Where22 & ""
        Criar_comando_Firebird22.CommandText = Comando22
        Criar_comando_Firebird22.CommandType = CommandType.Text
        Criar_comando_Firebird22.Connection = Abrir_conexao_Firebird22
        Dim ler22 As OleDbDataReader = Criar_comando_Firebird22.ExecuteReader()

        Dim Linhas22 As Integer = ler22.RecordsAffected

        'fechar conexao
        Abrir_conexao_Firebird22.Close()

        If Linhas22 = 1 Then
            Return True
        Else
            Return True
        End If
    End Function


    Public Shared Function LISTAR_POR_USERNAME(String_de_Conexao50 As String, Username50 As String) As List(Of DireitosDaCategoria) 'VAMOS RETORNAR LISTA

    End Function

    Public Shared Function BUSCAR_CODIGO_POR_DESIGNACAO(String_de_Conexao50 As String, Designacao50 As String) As String

    End Function

    Public Shared Function BUSCAR_DESIGNACAO_POR_CODIGO_OU_ISO(String_de_Conexao50 As String, CodigoDireito50 As String) As String

    End Function

    ''' <summary>
    ''' Copies every right of a category to one user through DireitosDoUsuario.ADICIONAR, looking up
    ''' each designation first. It returns True only if every copy succeeded. For example, with 3
    ''' codes of which 2 succeed, Contador22 is 2 against a count of 3, so it returns False.
    ''' </summary>
    Public Shared Function ADICIONAR_TODOS_PRIVILEGIOS_DESTE_UTILIZADOR(String_de_Conexao50 As String, CodigoCategoria50 As String, Username50 As String) As Boolean
        Dim Add22 As Boolean = False
        Dim CodigosDeDireitos As New List(Of String)

        CodigosDeDireitos = LISTAR_TODOS_CODIGOS_DE_DIREITOS_DESTA_CATEGORIA(String_de_Conexao50, CodigoCategoria50)
        Dim Contador22 As Integer = 0
        For Each Codigo22 As String In CodigosDeDireitos
            'em seguida vamos buscar a designacao
            Dim Designacao22 As String = Direitos.BUSCAR_DESIGNACAO_POR_CODIGO_OU_ISO(String_de_Conexao50, Codigo22)
            'em seguida vamos adicionar este utilizador o all selecionados
            Dim Retorno As Boolean = DireitosDoUsuario.ADICIONAR(String_de_Conexao50, Codigo22, Designacao22, Username50)

            If Retorno = True Then
                Contador22 += 1
            End If
        Next

        ' With no codes for the category, both sides are 0 and the result is True, even though
        ' nothing was added.
        If Contador22 = CodigosDeDireitos.Count Then
            Add22 = True
        End If

        Return Add22
    End Function


    ''' <summary>
    ''' Returns the raw right codes linked to a category. It runs the same query as
    ''' LISTAR_TODOS_NOMES_DESTE_USUARIO but skips the designation lookup.
    ''' ADICIONAR_TODOS_PRIVILEGIOS_DESTE_UTILIZADOR uses this list.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_CODIGOS_DE_DIREITOS_DESTA_CATEGORIA(String_de_Conexao50 As String, CodigoCategoria50 As String) As List(Of String) 'VAMOS RETORNAR LISTA
        'na cnx abrindo conexao com a DB
        Dim Abrir_conexao_Firebird22 As OleDbConnection = New OleDbConnection
        Dim Criar_comando_Firebird22 As OleDbCommand = New OleDbCommand

        'indicar linha de conexao para onde e que o comando vai ser executado
        Abrir_conexao_Firebird22.ConnectionString = String_de_Conexao50

        'finalmente abrir conexao
        Abrir_conexao_Firebird22.Open()

        'parametro para buscar cada linha da DB
        Dim Where22 = " WHERE CodigoTipoUtilizador = ?"

        ''definindo qual o comando foi acionado para apresentar todos usuarios da maneira que foi acionado
        Dim Comando22 As String = "SELECT CodigoDireito FROM Tb00DireitosDaCategoria" & Where22 & ""

        Criar_comando_Firebird22.CommandText = Comando22
        Criar_comando_Firebird22.CommandType = CommandType.Text
        Criar_comando_Firebird22.Connection = Abrir_conexao_Firebird22
        Criar_comando_Firebird22.Parameters.AddWithValue("@CodigoTipoUtilizador", If(CodigoCategoria50, ""))

        'executar comando
        Dim Ler22 As OleDbDataReader = Criar_comando_Firebird22.ExecuteReader()

        'colocando todos dados obtido dentro do objeto
        Dim ListaDosDireitos22 As New List(Of String)
        Dim CodigoDoDireito22 As String
        While Ler22.Read
            ' GetString(0) requires a non-null text column. Codes are kept in database order, and
            ' duplicates are kept as they are.
            CodigoDoDireito22 = Ler22.GetString(0)
            ListaDosDireitos22.Add(CodigoDoDireito22)
        End While

        'fechar conexao
        Abrir_conexao_Firebird22.Close()

        Return ListaDosDireitos22
    End Function


    Public Shared Sub LISTAR_NO_COMBO_BOX(String_de_Conexao50 As String, comboDesignacao50 As ComboBox)

    End Sub

End Class
