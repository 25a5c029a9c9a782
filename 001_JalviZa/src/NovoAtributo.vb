''' <summary>
''' The columns that an update adds to or changes in this company's database (FrmAfterUpDATE).
''' </summary>
Public Class NovoAtributo

    ''' <summary>
    ''' Adds the column unless the table already has it (008 TabelaDoBanco).
    ''' </summary>
    Public Shared Function ADICIONAR(Tabela50 As String, Atributo50 As String, Tipo50 As String) As Boolean
        Return Torvalor.TabelaDoBanco.ADICIONAR_UM_ATRIBUTO_NA_TABELA_SIMPLES1(Navegacao.BUSCAR_STRING_DE_CONEXAO(), Tabela50, Atributo50, Tipo50, "")
    End Function

    Public Shared Function ALTERAR_TIPO_CAMPO(Tabela50 As String, Atributo50 As String, Tipo50 As String) As Boolean
        Using Conexao As New OleDb.OleDbConnection(Navegacao.BUSCAR_STRING_DE_CONEXAO())
            Conexao.Open()
            Using Comando As New OleDb.OleDbCommand("ALTER TABLE " & Tabela50 & " ALTER COLUMN " & Atributo50 & " " & Tipo50, Conexao)
                Comando.ExecuteNonQuery()
            End Using
        End Using
        Return True
    End Function
End Class

''' <summary>
''' The preferences that an update adds: a row (Nome, Valor) in a preference table, unless it is
''' already there.
''' </summary>
Public Class Variavel

    Public Shared Function ADICIONAR11(St50 As String, Tabela50 As String, Nome50 As String, Valor50 As String) As Boolean
        If ProcuradorDePreferencias.ESTA_VARIAVEL_EXISTE(St50, Tabela50, Nome50) Then Return True
        Using Conexao As New OleDb.OleDbConnection(St50)
            Conexao.Open()
            Using Comando As New OleDb.OleDbCommand("INSERT INTO " & Tabela50 & " (Nome, Valor) VALUES (?, ?)", Conexao)
                Comando.Parameters.AddWithValue("?", Nome50)
                Comando.Parameters.AddWithValue("?", Valor50)
                Return Comando.ExecuteNonQuery() > 0
            End Using
        End Using
    End Function
End Class
