''' <summary>
''' BUILDS INFORMAL GREETINGS BY PUTTING A TITLE, OR "SENHOR"/"SENHORA" CHOSEN BY GENDER, IN FRONT
''' OF A NAME, AND LISTS GENDERED TITLES. CRIAR_TITULO_HONORIFICO_INFORMAL LOADS THE USER THROUGH
''' UTILIZADOR.BUSCAR_UM_UTILIZADOR AND READS NAME, SHORT NAME, TITLE AND GENDER FROM THAT RECORD.
''' CRIAR_TITULO_POPULAT_TESTE APPLIES A SIMILAR CHOICE TO VALUES PASSED IN DIRECTLY. ALL THREE
''' METHODS ARE SHARED AND WORK ONLY FROM THEIR ARGUMENTS.
''' </summary>
Public Class TituloPopular
    Public Adjectivo As String = ""
    Public USER_NAME As String = ""
    Public NOME_COMPLETO As String = ""
    Public NOME_APELIDO As String = ""
    Public TIPO As String = ""
    Public TituloHonorifico As String = ""
    Public Genero As String = ""
    ' CRIA A SAUDAÇÃO INFORMAL DO UTILIZADOR:
    ' SE O UTILIZADOR TIVER TITULO
    ' SAUDACAO = TITULO + NOME (APELIDO, SE EXISTIR)
    ' SE O UTILIZADOR NAO TIVER TITULO
    ' SAUDACAO = SENHOR/SENHORA + NOME, CONFORME O GENERO

    Public Shared Function CRIAR_TITULO_HONORIFICO_INFORMAL(ByVal StCon50 As String, ByVal Username50 As String) As String

        Dim u As Utilizador = New Utilizador
        u = Utilizador.BUSCAR_UM_UTILIZADOR(StCon50, Username50)

        Dim NomeCliente As String = u.NomeCompleto

        ' THE SHORT NAME REPLACES THE FULL NAME UNLESS IT IS EMPTY OR ONE OF THE "0"/"VAZIO"
        ' MARKERS, COMPARED WITHOUT REGARD TO CASE.
        If Not UCase(u.NomeApelido) = "0" And Not UCase(u.NomeApelido) = "VAZIO" And Not UCase(u.NomeApelido) = "" Then
            NomeCliente = u.NomeApelido
        End If


        ' A TITLE COUNTS ONLY IF IT IS NOT "NENHUM"/"NENHUMA", NOT EMPTY AND NOT THE "0"/"VAZIO" MARKERS.
        Dim temTitulo As Boolean = Not UCase(u.NomeTitulo) = "NENHUM" And Not UCase(u.NomeTitulo) = "NENHUMA"
        Dim temFicha As Boolean = Not UCase(u.NomeTitulo) = "0" And Not UCase(u.NomeTitulo) = "VAZIO" And Not UCase(u.NomeTitulo) = ""

        Dim Pronome As String = ""
        If temTitulo And temFicha Then
            Pronome = u.NomeTitulo + " " + NomeCliente
        Else
            ' ANY GENDER OTHER THAN "M" OR "MASCULINO", INCLUDING AN EMPTY ONE, GIVES "SENHORA".
            ' FOR EXAMPLE, GENERO "f" AND NAME "ANA" GIVE "SENHORA ANA".
            If UCase(u.Genero) = "M" Or UCase(u.Genero) = "MASCULINO" Then
                Pronome = "Senhor " + NomeCliente
            Else
                Pronome = "Senhora " + NomeCliente
            End If
        End If


        Return Pronome
    End Function

    Public Shared Function CRIAR_TITULO_POPULAT_TESTE(ByVal Nome50 As String, ByVal Titulo50 As String, ByVal Genero50 As String) As String

        ' HERE ONLY "NENHUM", "NENHUMA" AND THE EMPTY STRING MEAN NO TITLE. FOR EXAMPLE, TITULO50
        ' "DOUTOR" AND NOME50 "RUI" GIVE "DOUTOR RUI".
        Dim temTitulo As Boolean = Not UCase(Titulo50) = "NENHUM" And Not UCase(Titulo50) = "NENHUMA" And Not Titulo50 = ""

        Dim Pronome As String = ""
        If temTitulo Then
            Pronome = Titulo50 + " " + Nome50
        Else


            ' UNLIKE THE DATABASE VERSION ABOVE, AN EMPTY GENDER HERE GIVES "SENHOR".
            If UCase(Genero50) = "M" Or UCase(Genero50) = "MASCULINO" Or Genero50 = "" Then
                Pronome = "Senhor " + Nome50
            Else
                Pronome = "Senhora " + Nome50
            End If
        End If


        Return Pronome
    End Function


    ' LISTA DE TITULOS DESTE MESMO GENERO
    Public Shared Function LISTAR_APELIDOS_DESTE_GENERO1(ByVal StCon50 As String, ByVal Genero_M_F_ou_G50 As String) As List(Of String)
        Dim listaQueSeraPesquisada As List(Of String) = New List(Of String)
        ' EVERY OTHER GENDER VALUE, SUCH AS "F" OR "G", GETS THE FEMININE LIST. EACH CALL RETURNS
        ' A NEW LIST WITH THE THREE TITLES IN A FIXED ORDER.
        If UCase(Genero_M_F_ou_G50) = "MASCULINO" Or UCase(Genero_M_F_ou_G50) = "M" Then
            listaQueSeraPesquisada.Add("Senhor")
            listaQueSeraPesquisada.Add("Engenheiro")
            listaQueSeraPesquisada.Add("Doutor")
        Else
            listaQueSeraPesquisada.Add("Senhora")
            listaQueSeraPesquisada.Add("Engenheira")
            listaQueSeraPesquisada.Add("Doutora")
        End If
        Return listaQueSeraPesquisada

    End Function
End Class
