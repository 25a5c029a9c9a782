Imports System.Data.OleDb

''' <summary>
''' Holds the shared restore and list routines and also serves as the list item, one per deleted
''' record.
''' </summary>
Public Class Reciclagem

    ''' <summary>
    ''' Sets Excluido back to False on the row whose key field equals the value. Table and field
    ''' names go into the SQL text as given, and only the value is a parameter. tb08Gastos is
    ''' refused whatever its case.
    ''' </summary>
    Public Shared Function RESTAURAR(ByVal String_de_Conexao80 As String, ByVal Tabela50 As String, ByVal Nome_Campo_Chave50 As String, ByVal Valor_Campo_Chave50 As String) As Boolean

        'Impedir a reciclagem de registos de Tesouraria
        If UCase(Tabela50) <> UCase("tb08Gastos") Then

            ' DECLARA E INICIALIZA AS VARIAVEIS
            Using Ligacao As New OleDbConnection()
            Using Comando As New OleDbCommand()

            'CRIA LIGAÇÃO A BASE DE DADOS
            Ligacao.ConnectionString = String_de_Conexao80
            Ligacao.Open()

            ' DECLARA VARIAVEL COM A A SQL
            Dim Campos_SQL As String = " WHERE " & Nome_Campo_Chave50 & " = ?"
            Dim Seleccao_SQL As String = "UPDATE " & Tabela50 & " SET Excluido = False" & Campos_SQL & ""

            'BUSCAR REGISTOS PARA A TABELA TEMPORARIA
            Comando.CommandText = Seleccao_SQL
            Comando.CommandType = CommandType.Text
            Comando.Connection = Ligacao
            ' OLE DB binds ? placeholders by position, so this must stay the only parameter. A
            ' Nothing key value is sent as an empty string.
            Comando.Parameters.AddWithValue("?", If(Valor_Campo_Chave50, ""))

            'EXECUTA O COMANDO
            Using leitor As OleDbDataReader = Comando.ExecuteReader
            ' True only when exactly one row changed. No match gives False, and a duplicated key
            ' restores every matching row yet also returns False.
            Dim Resultado As Integer = leitor.RecordsAffected

            'FECHA A LIGAÇÃO
            Ligacao.Close()

            'Certificar que houve um retorno de informação
            If Resultado = 1 Then

                'DEVOLVE UM VALOR
                Return True

            Else

                'DEVOLVE UM VALOR
                Return False

            End If

            End Using
            End Using
            End Using

        Else
            Dim Mensagem As String = "O registos de tesouraria não podem ser reciclados!" & vbCrLf & _
                                     "Faça novo registo ou efectue um Estorno."
            MessageBox.Show(Mensagem, "Confirmação", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Callers get the same False as for a key not found, and only the message tells the
            ' cases apart.
            Return False

        End If

    End Function

    ''' <summary>
    ''' Lists the key and one extra field of rows with Excluido = True, in provider order since
    ''' there is no ORDER BY. The key must stay first to match the reads below.
    ''' </summary>
    Public Shared Function LISTAR_DADOS(ByVal String_de_Conexao80 As String, ByVal Tabela50 As String, ByVal Nome_Campo_Chave50 As String, ByVal Campo_Adiciona50 As String) As List(Of Reciclagem)


        ' DECLARA E INICIALIZA AS VARIAVEIS
        Using Ligacao As New OleDbConnection()
        Using Comando As New OleDbCommand
        Dim Campos_SQL As String

        'CRIA LIGAÇÃO A BASE DE DADOS
        Ligacao.ConnectionString = String_de_Conexao80
        Ligacao.Open()

        ' DECLARA VARIAVEL COM A A SQL
        Campos_SQL = "" & Nome_Campo_Chave50 & ", " & Campo_Adiciona50 & ""
        Dim Condicoes_SQL As String = " where Excluido = True"
        Dim Seleccao_SQL As String = "SELECT " & Campos_SQL & " FROM " & Tabela50 & "" & Condicoes_SQL & ""

        'BUSCAR REGISTOS PARA A TABELA TEMPORARIA
        Comando.CommandText = Seleccao_SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao

        'ABRE A LIGAçÃO
        Using leitor As OleDbDataReader = Comando.ExecuteReader

        'CRIAR A LISTA COM OS OBJECTOS
        Dim Lista_de_Objectos As New List(Of Reciclagem)

        'CRIAR ACUMULADOR PARA O NUMERO DE REGISTOS A ZERO
        Dim Numero As Integer = 0

        'LER OS REGISTOS
        While leitor.Read = True
            Dim Objecto As New Reciclagem
            ' Values are converted to String on assignment, and a null in either column throws
            ' InvalidCastException.
            Objecto.Codigo = leitor(0)
            Objecto.Nome = leitor(1)

            Numero = Numero + 1
            ' Numero is a 1-based position in this list, not the record key.
            Objecto.Numero = Numero
            Lista_de_Objectos.Add(Objecto)
        End While

        'FECHA A LIGAÇÃO
        Ligacao.Close()

        'DEVOLVE UM VALOR
        Return Lista_de_Objectos
        End Using
        End Using
        End Using

    End Function

    Public Property Numero As Integer
    Public Property Codigo As String
    Public Property Nome As String

End Class
