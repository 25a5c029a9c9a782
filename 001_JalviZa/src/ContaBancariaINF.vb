''' <summary>
''' Loads the bank accounts flagged to appear on invoices, joining tb12ContasBancarias to tb12Bancos
''' on CodigoDoBanco and skipping excluded accounts. An instance only carries the connection string
''' given to its constructor. LISTAR_BANCOS turns each row into a new object, and buscar folds all
''' rows into one object whose DadosDasContas holds a multi-line text. Connection and reader sit in
''' Using blocks, so they are released even when a read throws.
''' </summary>
Public Class ContaBancariaINF

    Public Property DadosDasContas As String
    Public Property Numero_de_Conta01 As String
    Public Property Nome_do_Banco01 As String
    Public Property Apelido_do_Banco01 As String
    Public Property IBAN01 As String


    'INFRAESTRUTURA LOCAL *******************************************************
    Private Property String_de_conexao_local80 As String


    Public Sub New(String_de_conexao_local50 As String)

        String_de_conexao_local80 = String_de_conexao_local50
    End Sub


    Public Function LISTAR_BANCOS() As List(Of ContaBancariaINF)
        Using ConexaoLocal50 As New OleDb.OleDbConnection
        Dim Comando50 As New OleDb.OleDbCommand
        Dim DR As OleDb.OleDbDataReader

        ConexaoLocal50.ConnectionString = String_de_conexao_local80
        ConexaoLocal50.Open()

        Dim SELECT_OLDB = "CB.CodigoDoBanco, CB.NumeroDeConta, CB.Iban, CB.ApareceNaFactura, B.Designacao, B.Abreviatura"
        ' The WHERE already keeps only rows with ApareceNaFactura = True, so the ApareceNaFactura
        ' checks further down pass for every row returned.
        Dim WHERE_OLDB = "CB.CodigoDoBanco = B.CodigoDoBanco and CB.ApareceNaFactura = True and CB.Excluido = False"

        Dim CMD As String = "SELECT " & SELECT_OLDB & " FROM tb12ContasBancarias as CB,tb12Bancos B where " & WHERE_OLDB & ""


        Comando50.CommandText = CMD
        Comando50.CommandType = CommandType.Text
        Comando50.Connection = ConexaoLocal50
        DR = Comando50.ExecuteReader
        Using DR


        Dim contador As Integer = 0
        Dim ListaDeContas As New List(Of ContaBancariaINF)
        While DR.Read()
            contador += 1

            Dim nova_conta As New ContaBancariaINF(String_de_conexao_local80)

            ' GetString needs text, non-null columns; a null bank code, account number, IBAN or
            ' name raises an exception and ends the whole listing.
            Dim CodigoDoBanco = DR.GetString(0)
            nova_conta.Numero_de_Conta01 = DR.GetString(1)
            nova_conta.IBAN01 = DR.GetString(2)
            Dim ApareceNaFactura = DR.GetBoolean(3)
            nova_conta.Nome_do_Banco01 = DR.GetString(4)
            nova_conta.Apelido_do_Banco01 = DR.GetString(5)

            If ApareceNaFactura Then
                ListaDeContas.Add(nova_conta)
            End If

        End While

        ' With no matching accounts the result is an empty list, not Nothing.
        LISTAR_BANCOS = ListaDeContas
        End Using
        End Using

    End Function

    Public Function buscar() As ContaBancariaINF
        Using ConexaoLocal50 As New OleDb.OleDbConnection
        Dim Comando50 As New OleDb.OleDbCommand
        Dim DR As OleDb.OleDbDataReader

        ConexaoLocal50.ConnectionString = String_de_conexao_local80
        ConexaoLocal50.Open()

        ' SELECT_OLDB ends with a comma so that joining it to SELECT_OLDB2 gives a valid column
        ' list.
        Dim SELECT_OLDB = "CB.CodigoDoBanco, CB.NumeroDeConta, CB.Iban, CB.ApareceNaFactura,"
        Dim SELECT_OLDB2 = "B.Designacao, B.Abreviatura"
        Dim SELECT_COMPLETO As String = SELECT_OLDB & SELECT_OLDB2
        Dim WHERE_OLDB = "CB.CodigoDoBanco = B.CodigoDoBanco and CB.ApareceNaFactura = True and CB.Excluido = False"

        Dim CMD As String = "SELECT " & SELECT_COMPLETO & " FROM tb12ContasBancarias as CB,tb12Bancos B where " & WHERE_OLDB & ""


        Comando50.CommandText = CMD
        Comando50.CommandType = CommandType.Text
        Comando50.Connection = ConexaoLocal50
        DR = Comando50.ExecuteReader
        Using DR

        Dim ListaInforamcaoBancaria As String = ""
        Dim contador As Integer = 0
        Dim IncrementarInf As New ContaBancariaINF(String_de_conexao_local80)
        While DR.Read()
            contador += 1

            Dim CodigoDoBanco = DR.GetString(0)
            Dim NumeroDeConta = DR.GetString(1)
            Dim Iban = DR.GetString(2)
            Dim ApareceNaFactura = DR.GetBoolean(3)
            Dim NomeDoBanco = DR.GetString(4)
            Dim ApelidoDoBanco = DR.GetString(5)

            If ApareceNaFactura Then
                Dim quebra_de_linha As String = ""
                ' A line break is added only before the second and later entries, so the text has
                ' no leading break.
                If ListaInforamcaoBancaria <> "" Then
                    quebra_de_linha = vbCrLf
                End If
                ' For abbreviation ABC, account 123 and IBAN XY01 this gives "ABC - CONTA: 123
                ' IBAN: XY01".
                Dim InfMoment01 As String = ApelidoDoBanco & " - " & "CONTA: " & NumeroDeConta & "   " & "IBAN: " & Iban


                ListaInforamcaoBancaria = ListaInforamcaoBancaria & quebra_de_linha & InfMoment01
                ' These fields are overwritten on each row, so they end up holding the last
                ' account read; with no rows they stay Nothing and DadosDasContas is an empty
                ' string.
                IncrementarInf.Nome_do_Banco01 = NomeDoBanco
                IncrementarInf.Apelido_do_Banco01 = ApelidoDoBanco
                IncrementarInf.Numero_de_Conta01 = NumeroDeConta
                IncrementarInf.IBAN01 = Iban
            End If
        End While
        IncrementarInf.DadosDasContas = ListaInforamcaoBancaria
        buscar = IncrementarInf
        End Using
        End Using
    End Function

End Class
