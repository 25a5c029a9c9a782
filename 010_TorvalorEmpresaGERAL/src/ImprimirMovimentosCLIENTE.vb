' Builds the rows for one client's account-history report. A single shared function opens an OLE
' DB connection and reads that client's movements from tb01MovimentosDoCliente. It turns each
' record into an ImprimirMovimentosCLIENTE object. Every object carries the movement's own columns
' plus report-wide text: company header, footer, title, user and responsible names, signature date
' and logo path. That text is repeated identically on each row. The reader and connection are
' closed in Finally, whether reading finishes or throws.
Imports Torvalor.JalviZa.Soldevan
Imports System.Data.OleDb
Imports Torvalor.JalviZa
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel.Severity

''' <summary>
''' Every property is a String, so numeric and date columns from the reader are assigned through
''' implicit conversion.
''' </summary>
Public Class ImprimirMovimentosCLIENTE
    Public Property NumeroOrdem As String
    Public Property CodigoCliente As String
    Public Property CodigoMovimento As String
    Public Property NomeCliente As String
    Public Property ValorDoMovimento As String
    Public Property SaldoInicial As String
    Public Property SaldoFinal As String
    Public Property EstadoDoMovimento As String
    Public Property DataMovimento As String
    Public Property DataHoraMovimento As String
    Public Property NomeDeUsuarioRegistador As String
    Public Property TipoDocumento As String
    Public Property CodigoTipoDocumento As String
    Public Property TipoMovimento As String
    Public Property CodigoDocumento As String
    Public Property CodigoDocumentoAGT As String
    Public Property NomeDoCliente As String
    Public Property PeriodoDoRelatorio As String
    Public Property NomeEmpresa As String
    Public Property TituloDoRelatorio As String
    Public Property NomeDoResponsavel As String
    Public Property DataAssinatura As String
    Public Property Foto As String
    Public Property RodapePublicidadeJALNEVAN As String
    Public Property CabecalhoDoRelatorio As String
    Public Property CabecalhoDoCliente As String
    Public Property NomeDoUtilizador As String
    Public Property CodigoEntidade As String
    Public Property NomeDaCategoria As String
    Public Property DataCadastroCliente As String

    ''' <summary>
    ''' St50 serves both as the OLE DB connection string and as the source from which
    ''' EmpresaResumida loads company details. A Nothing IdCliente50 is bound as an empty string.
    ''' </summary>
    Public Shared Function LISTAR(St50 As String, IdCliente50 As String, Username50 As String, NomeDoutilizador50 _
                                  As String, NomeResponsavel50 As String, CaminhoLogo50 As String) As List(Of ImprimirMovimentosCLIENTE)
        Dim Empresa As New EmpresaResumida(St50)

        Dim Conas As New OleDb.OleDbConnection
        Dim Cmdas As New OleDb.OleDbCommand

        Conas.ConnectionString = St50

        Conas.Open()

        Dim Dtrs As OleDb.OleDbDataReader
        Try

        Dim St1 As String = ""
        Dim St2 As String = ""
        Dim sts As String = ""

        ' The column order in St1 and St2 fixes the reader indexes 0 to 11 used in the loop, so
        ' adding or reordering a column here must be mirrored there. St1 ends with a comma so the
        ' two parts join into one valid list.
        St1 = "M.CodigoMovimento, M.CodigoCliente, M.TipoEntidade, M.TipoMovimento, M.CodigoTipoDocumento, M.ValorMovimento,"
        St2 = "M.DataRegistoDiario, M.DataHoraRegisto, M.NomeDeUsuario, M.SaldoInicial, M.SaldoFinal, CodigoDoDocumento"

        Dim Campos = St1 + St2
        Dim Tabela2 = "tb01MovimentosDoCliente as M"

        Dim Where2 As String

        Where2 = " WHERE M.CodigoCliente = ?"

        sts = "SELECT " & Campos & " FROM " & Tabela2 & Where2 & ""

        Cmdas.CommandText = sts
        Cmdas.CommandType = CommandType.Text
        Cmdas.Connection = Conas
        ' OLE DB binds "?" placeholders by position, not by name, so this single parameter fills
        ' the one placeholder in Where2.
        Cmdas.Parameters.AddWithValue("?", If(IdCliente50, ""))

        Dtrs = Cmdas.ExecuteReader


        Dim TotalDia As Double = 0
        Dim ListAux = New List(Of ImprimirMovimentosCLIENTE)

        Dim cont As Integer = 0

        While Dtrs.Read
            ' The counter starts at 1 for the first record and is padded by the converter to width
            ' 3, giving each row its sequence number.
            cont += 1
            Dim New_Obj = New ImprimirMovimentosCLIENTE

            New_Obj.NumeroOrdem = Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(cont, 3)
            New_Obj.CodigoMovimento = Dtrs(0)
            New_Obj.CodigoCliente = Dtrs(1)
            ' The TipoEntidade column is stored in CodigoEntidade, and CodigoTipoDocumento is
            ' stored in TipoDocumento.
            New_Obj.CodigoEntidade = Dtrs(2)
            New_Obj.TipoMovimento = Dtrs(3)
            New_Obj.TipoDocumento = Dtrs(4)

            New_Obj.ValorDoMovimento = Dtrs(5)
            New_Obj.DataMovimento = Dtrs(6)
            New_Obj.DataHoraMovimento = Dtrs(7)
            New_Obj.NomeDeUsuarioRegistador = Dtrs(8)
            New_Obj.SaldoInicial = Dtrs(9)
            New_Obj.SaldoFinal = Dtrs(10)
            New_Obj.CodigoDocumento = Dtrs(11)

            ' The AGT document code is simply a copy of the document code read at index 11.
            New_Obj.CodigoDocumentoAGT = New_Obj.CodigoDocumento

            New_Obj.PeriodoDoRelatorio = "Todo tempo"
            ' The header and footer are rebuilt on every iteration from the same company data, so
            ' all rows hold identical text.
            New_Obj.CabecalhoDoRelatorio = CRIAR_CABECALHO_EMPRESA(Empresa.Contribuinte, Empresa.Endereco, Empresa.Telefones, Empresa.Email)
            New_Obj.RodapePublicidadeJALNEVAN = PublicidadeJALNEVAN()

            New_Obj.NomeDoUtilizador = NomeDoutilizador50
            New_Obj.NomeDoResponsavel = NomeResponsavel50
            New_Obj.NomeEmpresa = UCase(Empresa.Designacao)
            New_Obj.TituloDoRelatorio = "HISTÓRICO DA CONTA CORRENTE DO CLIENTE"

            ' The signature line joins the upper-cased province, the two-digit day, the month name
            ' from BUSCAR_NOME_APARTIR_DO_NUMERO and the year.
            Dim Dia = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Now.Day, 2)
            Dim Mes = BUSCAR_NOME_APARTIR_DO_NUMERO(Now.Month)

            New_Obj.DataAssinatura = UCase(Empresa.Provincia) + ", AOS " + "" + Dia + "" + " DE " + "" + Mes + "" + " DE " +
                                     "" + CStr(Now.Year) + ""
            New_Obj.Foto = CaminhoLogo50

            ListAux.Add(New_Obj)
        End While

            ' If the client has no movements, an empty list is returned.
            Return ListAux
        Finally
            ' Dtrs stays Nothing when ExecuteReader throws, hence the check before closing it.
            If Dtrs IsNot Nothing Then Dtrs.Close()
            Conas.Close()
        End Try

    End Function
End Class
