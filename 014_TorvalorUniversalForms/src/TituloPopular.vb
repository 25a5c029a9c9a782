' Builds the polite form of address for a user: a set title before the name when there is one,
' otherwise Senhor or Senhora chosen by gender. CRIAR_TITULO_HONORIFICO_INFORMAL takes its inputs
' from the record loaded through Utilizador.BUSCAR_UM_UTILIZADOR. CRIAR_TITULO_POPULAT_TESTE
' applies a similar rule to values passed in directly. LISTAR_APELIDOS_DESTE_GENERO1 reads the
' titles in tb00TitulosPopulares that suit a gender.
Imports System.Data.OleDb
Imports System.Windows
Imports System.Windows.Forms
Imports Torvalor.Forms
Imports Torvalor

Public Class TituloPopular

    Public Adjectivo As String = ""
    Public USER_NAME As String = ""
    Public NOME_COMPLETO As String = ""
    Public NOME_APELIDO As String = ""
    Public TIPO As String = ""
    Public TituloHonorifico As String = ""
    Public Genero As String = ""


    ''' <summary>
    ''' The nickname replaces the full name unless it is 0, VAZIO or empty, in any letter case. With
    ''' no usable title, Genero "Masculino" gives "Senhor " plus the name. Any other gender value,
    ''' empty included, gives "Senhora ".
    ''' </summary>
    Public Shared Function CRIAR_TITULO_HONORIFICO_INFORMAL(ByVal StCon50 As String, ByVal Username50 As String) As String
        Dim NomeCompleto As String
        Dim Titulo As String
        Dim TituloPopular As String
        Dim Utilizador As New Utilizador
        Utilizador = Utilizador.BUSCAR_UM_UTILIZADOR(StCon50, Username50)
        NomeCompleto = Utilizador.NomeCompleto
        Dim ExisteApelidos, ExisteTitulo, ExisteGenero As Boolean
        ExisteApelidos = UCase(Utilizador.NomeApelido) <> "0" And UCase(Utilizador.NomeApelido) <> "VAZIO" And UCase(Utilizador.NomeApelido) <> ""
        If ExisteApelidos = True Then
            NomeCompleto = Utilizador.NomeApelido

        End If
        ' The title is left out when it is NENHUM, NENHUMA, 0, VAZIO or empty. For example, NomeTitulo
        ' "Dr" gives "Dr " followed by the name.
        ExisteTitulo = UCase(Utilizador.NomeTitulo) <> "NENHUM" And UCase(Utilizador.NomeTitulo) <> "NENHUMA"
        Dim ExisteTituloDefinido As Boolean = UCase(Utilizador.NomeTitulo) <> "0" And UCase(Utilizador.NomeTitulo) <> "VAZIO" And UCase(Utilizador.NomeTitulo) <> ""
        TituloPopular = ""
        If ExisteTitulo = True And ExisteTituloDefinido Then
            TituloPopular = Utilizador.NomeTitulo & " " & NomeCompleto

        Else
            Titulo = NomeCompleto
            ExisteGenero = UCase(Utilizador.Genero) = "M" Or UCase(Utilizador.Genero) = "MASCULINO"
            If ExisteGenero = True Then
                TituloPopular = "Senhor " & Titulo
            Else
                TituloPopular = "Senhora " & Titulo
            End If

        End If

        '    Titulo honorifico e nome informal


        Return TituloPopular

    End Function

    ''' <summary>
    ''' Differs from the method above in two ways. Only NENHUM, NENHUMA and empty count as no title,
    ''' so 0 or VAZIO would be printed as a title. An empty gender counts as masculine, so Titulo ""
    ''' with Genero "" gives "Senhor " plus the name.
    ''' </summary>
    Public Shared Function CRIAR_TITULO_POPULAT_TESTE(ByVal Nome50 As String, ByVal Titulo50 As String, ByVal Genero50 As String) As String
        Dim TituloPopular As String

        Dim ExisteTitulo As Boolean = UCase(Titulo50) <> "NENHUM" And UCase(Titulo50) <> "NENHUMA" And Titulo50 <> ""

        TituloPopular = ""
        If ExisteTitulo = True Then
            TituloPopular = Titulo50 & " " & Nome50

        Else

            Dim ExisteGenero As Boolean = UCase(Genero50) = "M" Or UCase(Genero50) = "MASCULINO" Or Genero50 = ""
            If ExisteGenero = True Then
                TituloPopular = "Senhor " & Nome50
            Else
                TituloPopular = "Senhora " & Nome50
            End If

        End If

        Return TituloPopular

    End Function

    Public Shared Function LISTAR_APELIDOS_DESTE_GENERO1(ByVal StCon50 As String, ByVal Genero_M_F_ou_G50 As String) As List(Of String)


        Dim Genero, Criterio As String
        ' Only the first character is kept, so "Feminino" becomes "F". Rows whose Genero is 'G'
        ' are returned for every gender.
        Genero = Left(Genero_M_F_ou_G50, 1)

        Dim conn As OleDbConnection = New OleDbConnection
        Dim comm As OleDbCommand = New OleDbCommand


        ' OPEN CONNECTION

        conn.ConnectionString = StCon50
        conn.Open()

        ' SETAR SQL
        Dim Campos As String

        Campos = "DesignacaoSimples"

        Criterio = " WHERE Genero = ? or Genero = 'G'"
        Dim sql As String = "SELECT " & Campos & " FROM tb00TitulosPopulares" & Criterio & ""
        sql = sql

        comm.CommandText = sql
        comm.CommandType = CommandType.Text
        comm.Connection = conn
        comm.Parameters.AddWithValue("@Genero", If(Genero, ""))

        Dim cust As OleDbDataReader = comm.ExecuteReader

        Dim ListaDeTitulos As New List(Of String)
        Dim kk As Integer = 0
        While cust.Read

            Dim ItemTitulo As String = cust(0)


            ' adicionar na lista
            ListaDeTitulos.Add(ItemTitulo)

        End While
        conn.Close()

        Return ListaDeTitulos
    End Function

End Class
