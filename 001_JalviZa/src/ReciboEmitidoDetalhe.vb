' Reads, inserts, updates and deletes receipt lines in tb100RecibosDePagamentoDetalhes. Each line
' ties a receipt to one debt record (KilapiDado) and to that debt's sale.
' ADICIONAR_TODOS_KILAPI_NESTE_RECIBO selects a client's debts whose ValorResidual is above zero
' and calls ADICIONAR for each one, which builds a line from the debt and inserts it.
' ACTUALIZAR_VALOR_LIQUIDADO later records the amount paid and sets Confirmado, and EXCLUIR
' deletes only lines where Confirmado is False. Shared methods take their connection string from
' Navegacao.BUSCAR_STRING_DE_CONEXAO, while instance methods use the string passed to the
' constructor, and every method opens and closes its own connection.
Imports System.Data.OleDb
Imports Torvalor
''' <summary>
''' One receipt line. The properties mirror the table's columns, except NumeroOrdem, which is set
''' from the line's position when a receipt is listed.
''' </summary>
Public Class ReciboEmitidoDetalhe
    Property NumeroOrdem As Integer
    Property CodigoReciboDetalhe As String
    Property CodigoRecibo As String
    Property CodigoCaeNata As String
    Property IdInvoiceDeOrigemAGT As String
    Property DataDocOrigem As Date
    Property DescricaoDaLinha As String
    Property DescontoFinanceiro As Double
    Property ValorDaDivida As Double
    Property Debito As Double
    Property Credito As Double
    Property TaxaDeImposto As Double
    Property CodigoTipoImposto As String
    Property IdPaisDoImposto As String
    Property CodigoTaxaImposto As String
    Property PercentagemDaTaxa As Double

    Property MontanteDoImposto As Double
    Property MotivoDeIsencao As String
    Property CodigoMotivoIsencao As String
    Property DataRegistoDiario As Date
    Property CodigoDaVendaOuPS As String
    ''' <summary>
    ''' Filled from the CodigoTipoDocumento column.
    ''' </summary>
    Property CodigoTipoDopcumento As String
    Property Numero_da_prestacao As Integer
    Property CodigoDoKilapiDado As String
    Property ValorPagoDestaVez As String


    ''' <summary>
    ''' Read only by the instance methods (ACTUALIZAR_VALOR_LIQUIDADO,
    ''' ACTUALIZAR_DATA_da_venda_original, EFECTUAR_DESCONTO), so an object must be built with a
    ''' connection string before they are called.
    ''' </summary>
    Private Property String_de_conexao_local80 As String

    Public Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub

    ''' <summary>
    ''' Returns every line stored under one receipt code, in the order the reader yields rows. The
    ''' query has no ORDER BY, so that order is the database's.
    ''' </summary>
    Public Shared Function LISTAR_ITENS1(Codigo_Recibo50 As String) As List(Of ReciboEmitidoDetalhe)
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO
        Conexao.Open()
        Dim Ler As OleDbDataReader

        Dim Campos = "CodigoReciboDetalhe, CodigoRecibo, CodigoCaeNata,"
        Dim Campos2 = "IdInvoiceDeOrigemAGT, DataDocOrigem, DescricaoDaLinha, DescontoFinanceiro,"

        Dim Campos3 = "ValorDaDivida, Debito, Credito, TaxaDeImposto,"
        Dim Campos4 = "CodigoTipoImposto, IdPaisDoImposto, CodigoTaxaImposto, PercentagemDaTaxa,"

        Dim Campos5 = "MontanteDoImposto, MotivoDeIsencao, CodigoMotivoIsencao, DataRegistoDiario,"
        Dim Campos6 = "CodigoDaVendaOuPS, CodigoTipoDocumento, NumeroDaPrestacao, CodigoDoKilapiDado, ValorPagoDestaVez"

        ' Each piece ends in a comma, so the joined text is one valid column list. Its order fixes
        ' the reader indices 0 to 23 used in the loop.
        Dim Seleccao = Campos + Campos2 + Campos3 + Campos4 + Campos5 + Campos6
        Dim Seleccao2 = " where CodigoRecibo = ?"


        Dim Texo = "SELECT " + Seleccao + " FROM tb100RecibosDePagamentoDetalhes" + Seleccao2 + ""
        Dim Total_da_dividaesta_linha = 0.0
        Comando.CommandText = Texo
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        ' A Nothing code becomes an empty string, so the query then matches only lines whose
        ' CodigoRecibo is empty.
        Comando.Parameters.AddWithValue("?", If(Codigo_Recibo50, ""))
        Ler = Comando.ExecuteReader
        Dim Lista As New List(Of ReciboEmitidoDetalhe)
        Dim contador = 0
        While Ler.Read
            contador = contador + 1
            ' Each item carries the shared connection string, so its instance methods can be
            ' called on it directly.
            Dim Item As New ReciboEmitidoDetalhe(Navegacao.BUSCAR_STRING_DE_CONEXAO)
            ' contador counts 1, 2, 3... as rows arrive, and it is passed with a length of 2 to
            ' the conversion helper before landing in the Integer property.
            Item.NumeroOrdem = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(contador, 2)
            ' Each column value is converted by late binding to the property's type, so the column
            ' types must fit the properties.
            Item.CodigoReciboDetalhe = Ler(0)
            Item.CodigoRecibo = Ler(1)
            Item.CodigoCaeNata = Ler(2)
            Item.IdInvoiceDeOrigemAGT = Ler(3)
            Item.DataDocOrigem = Ler(4)
            Item.DescricaoDaLinha = Ler(5)
            Item.DescontoFinanceiro = Ler(6)
            Item.ValorDaDivida = Ler(7)
            Item.Debito = Ler(8)
            Item.Credito = Ler(9)
            Item.TaxaDeImposto = Ler(10)
            Item.CodigoTipoImposto = Ler(11)
            Item.IdPaisDoImposto = Ler(12)
            Item.CodigoTaxaImposto = Ler(13)
            Item.PercentagemDaTaxa = Ler(14)
            Item.MontanteDoImposto = Ler(15)
            Item.MotivoDeIsencao = Ler(16)
            Item.CodigoMotivoIsencao = Ler(17)
            Item.DataRegistoDiario = Ler(18)
            Item.CodigoDaVendaOuPS = Ler(19)
            Item.CodigoTipoDopcumento = Ler(20)
            Item.Numero_da_prestacao = Ler(21)
            Item.CodigoDoKilapiDado = Ler(22)
            Item.ValorPagoDestaVez = Ler(23)

            Lista.Add(Item)
        End While
        Conexao.Close()
        Return (Lista)
    End Function


    ''' <summary>
    ''' Builds one line from the debt IdKilapi50, inserts it under receipt Id_Recibo50, and returns
    ''' the new line's code.
    ''' </summary>
    Public Shared Function ADICIONAR(Id_Recibo50 As String, IdKilapi50 As String) As String
        Dim Data_de_hoje = Now.Date
        Dim Kilapi = New KilapiDado(Navegacao.BUSCAR_STRING_DE_CONEXAO)
        Kilapi = KilapiDado.BUSCAR_UM_KILAPI_POR_CODIGO_KILAPI(IdKilapi50)

        Dim IdVendaJalnevan = Kilapi.IdVendaOuPS
        Dim IdFacturaAGT As String = Kilapi.IdDocumentoAGT
        Dim ValorPAGO_PELO_CLIENTE As String = Kilapi.ValorResidual 'O Cliente tem obrigação de pagar por inteiro e no seu tempo. Não há lugar para valor liquidado Parcial.
        Dim ValorResidual As String = Kilapi.ValorResidual
        Dim IdCliente As String = Kilapi.CodigoCliente
        Dim taxa_de_juros = Kilapi.TaxaJuros
        Dim Cod_caenata As String = Kilapi.CodigoCaeNata
        Dim DataDoRecibo As Date = Kilapi.DataRegisto
        Dim DescontoFinanceiro As Double = 0.0
        Dim TipoImposto = Navegacao.TipoImpostoPadrao
        Dim MotivoIsencao = Navegacao.MotivoIsencaoPadrao
        Dim CodigoTaxaImposto = "00"
        Dim IdPais As String = "AO"
        Dim clienteExoigeNIF As String = "----"
        Dim vrImposto As Double = 0.0
        Dim MontanteImposto As Double = 0.0
        Dim CodigoTipoDoc As String = "FT"
        Dim DescricaoLinha = "xxxxxx"

        ' Numbers the line as the next installment: with 2 installments already paid, this line
        ' becomes installment 3.
        Dim NumeroDaPrestacao = KilapiDadoPgmto.Quantas_prestacoe_ja_foram_pagas(IdKilapi50) + 1
        Dim DataTempoCompleto_SAFT = COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_SAFT(Now.Date, Now.Hour, Now.Minute, Now.Second)
        Dim Numera As Integer = Buscas.BUSCAR_NOVA_NUMERACAO(Navegacao.BUSCAR_STRING_DE_CONEXAO, "tb100RecibosDePagamentoDetalhes", "Numeracao")
        ' The code is "00" in front of the new Numeracao. For example, Numera 57 gives "0057", and
        ' 57 is also stored in the Numeracao column.
        Dim Codigo_Detalhe_Recibo = "00" + CStr(Numera)
        Dim Tipodoc = "RE"
        ' Debit and credit come from ContabilistaVem for document type "RC" and the residual
        ' value, with "D" or "C" choosing the side.
        Dim DEBITO50 = ContabilistaVem.CALCULE_O_VALOR_CREDITO_DEBITO("RC", ValorResidual, "D")
        Dim CREDITO50 = ContabilistaVem.CALCULE_O_VALOR_CREDITO_DEBITO("RC", ValorResidual, "C")
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO
        Conexao.Open()


        Dim Campos01 = "Numeracao, CodigoReciboDetalhe, CodigoRecibo, CodigoCaeNata,"
        Dim Campos1 = "IdInvoiceDeOrigemAGT, DataDocOrigem, DescricaoDaLinha, DescontoFinanceiro,"
        Dim Campos2 = "ValorDaDivida, ValorPagoDestaVez, Debito, Credito, TaxaDeImposto,"
        Dim Campos3 = "CodigoTipoImposto, IdPaisDoImposto, CodigoTaxaImposto, PercentagemDaTaxa,"
        Dim Campos4 = "MontanteDoImposto, MotivoDeIsencao, CodigoMotivoIsencao, DataRegistoDiario,"
        Dim Campos5 = "CodigoDaVendaOuPS, CodigoTipoDocumento, NumeroDaPrestacao, CodigoDoKilapiDado"

        Dim Campos = Campos01 + Campos1 + Campos2 + Campos3 + Campos4 + Campos5

        ' Most values are written into the SQL as literals. The five ? placeholders stand, in
        ' order, for CodigoRecibo, CodigoCaeNata, IdInvoiceDeOrigemAGT, CodigoDaVendaOuPS and
        ' CodigoDoKilapiDado.
        Dim Valores01 = "" + CStr(Numera) + ", '" + Codigo_Detalhe_Recibo + "', ?, ?,"
        Dim Valores1 = "?, '" & DataDoRecibo & "', '" + DescricaoLinha + "', '" & CStr(DescontoFinanceiro) & "',"
        ' ValorDaDivida and ValorPagoDestaVez both receive the debt's residual value.
        ' TaxaDeImposto, and PercentagemDaTaxa on the next line, both receive vrImposto, which is
        ' 0.
        Dim Valores2 = "'" & ValorPAGO_PELO_CLIENTE & "', '" & ValorResidual & "', '" & CStr(DEBITO50) & "', '" & CStr(CREDITO50) & "', '" & CStr(vrImposto) & "',"
        Dim Valores3 = "'" & TipoImposto & "', '" & IdPais & "', '" & CodigoTaxaImposto & "', '" & CStr(vrImposto) & "',"
        Dim Valores4 = "'" + CStr(MontanteImposto) + "', '" + clienteExoigeNIF + "', '" + MotivoIsencao + "', '" & CStr(Data_de_hoje) & "',"
        Dim Valores5 = "?, '" + CodigoTipoDoc + "', " + CStr(NumeroDaPrestacao) + ", ?"
        Dim Valores = Valores01 + Valores1 + Valores2 + Valores3 + Valores4 + Valores5
        Dim text = "INSERT INTO tb100RecibosDePagamentoDetalhes (" + Campos + ") VALUES (" + Valores + ")"

        Comando.CommandText = text
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        ' OleDb binds ? parameters by position, not by name, so these five calls must follow the
        ' placeholder order. Swapping two would put, for example, the sale code into
        ' CodigoCaeNata.
        Comando.Parameters.AddWithValue("?", If(Id_Recibo50, ""))
        Comando.Parameters.AddWithValue("?", If(Cod_caenata, ""))
        Comando.Parameters.AddWithValue("?", If(IdFacturaAGT, ""))
        Comando.Parameters.AddWithValue("?", If(IdVendaJalnevan, ""))
        Comando.Parameters.AddWithValue("?", If(IdKilapi50, ""))
        Dim Lista_de_modo_de_pagamento As OleDbDataReader
        ' ExecuteReader runs the INSERT. The returned reader is never read.
        Lista_de_modo_de_pagamento = Comando.ExecuteReader
        Conexao.Close()
        ' Callers use this code to reach the line again through ACTUALIZAR_VALOR_LIQUIDADO,
        ' EFECTUAR_DESCONTO or ACTUALIZAR_DATA_da_venda_original.
        Return Codigo_Detalhe_Recibo
    End Function


    ''' <summary>
    ''' Adds one line to the receipt for each of the client's debts with ValorResidual above zero,
    ''' and returns how many debts were found. A client with no open debts gets no lines and 0.
    ''' </summary>
    Public Shared Function ADICIONAR_TODOS_KILAPI_NESTE_RECIBO(IdCliente50 As String, IdrECIBO50 As String) As Integer
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO
        Conexao.Open()
        Dim Ler As OleDbDataReader
        Dim Seleccao2 = " WHERE ValorResidual>0 AND CodigoCliente = ?"

        Dim Kilapi = "SELECT CodigoKilapiDado FROM tb08KilapiDado" + Seleccao2 + ""
        Comando.CommandText = Kilapi
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(IdCliente50, ""))
        Ler = Comando.ExecuteReader
        Dim Lista As New List(Of KilapiDado)
        Dim contador = 0
        ' Each ADICIONAR call opens its own connection while this reader is still open, and it
        ' takes a fresh Numeracao for its line. An exception inside it stops the loop before this
        ' connection is closed.
        While Ler.Read
            contador = contador + 1
            Dim IDKilapi As String = Ler.GetString(0)
            Dim Divida As String = ADICIONAR(IdrECIBO50, IDKilapi)
        End While
        Conexao.Close()
        Return contador
    End Function

    ''' <summary>
    ''' Records the amount paid on one line and marks the line confirmed, which shields it from
    ''' EXCLUIR.
    ''' </summary>
    Public Function ACTUALIZAR_VALOR_LIQUIDADO(Codigo_Det_recibo50 As String, Valor_pago_agora50 As Double) As Boolean
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = String_de_conexao_local80
        Conexao.Open()
        Dim Ler As OleDbDataReader

        ' Credito is overwritten with the amount paid, replacing the value ADICIONAR computed.
        ' CStr(True) writes the literal True into the SQL.
        Dim Alteracoes = "ValorPagoDestaVez = '" + CStr(Valor_pago_agora50) + "', Credito = '" + CStr(Valor_pago_agora50) + "', Confirmado = " + CStr(True)
        Dim Condicao = " WHERE CodigoReciboDetalhe = ?"
        Dim TextoComando = "UPDATE tb100RecibosDePagamentoDetalhes SET " & Alteracoes & Condicao


        Comando.CommandText = TextoComando
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(Codigo_Det_recibo50, ""))
        Dim Linha_acutalizada As Integer
        Ler = Comando.ExecuteReader
        Linha_acutalizada = Ler.RecordsAffected
        Conexao.Close()
        ' Only exactly one updated row counts as success. An unknown code updates nothing and
        ' gives False.
        If Linha_acutalizada = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Replaces DataDocOrigem, which ADICIONAR set from the debt's DataRegisto, with the given date
    ''' written as text. Returns True only when exactly one line changed.
    ''' </summary>
    Public Function ACTUALIZAR_DATA_da_venda_original(CodigodETALHErECIBO50 As String, Data50 As Date) As Boolean
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = String_de_conexao_local80
        Conexao.Open()
        Dim Ler As OleDbDataReader
        Dim Alteracoes = "DataDocOrigem = '" + CStr(Data50) + "'"
        Dim Condicao = " WHERE CodigoReciboDetalhe = ?"
        Dim TextoComando = "UPDATE tb100RecibosDePagamentoDetalhes SET " & Alteracoes & Condicao
        Comando.CommandText = TextoComando
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(CodigodETALHErECIBO50, ""))
        Dim Linha_acutalizada As Integer
        Ler = Comando.ExecuteReader
        Linha_acutalizada = Ler.RecordsAffected
        Conexao.Close()
        If Linha_acutalizada = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Checks whether the sale already has a line on this receipt. The parameters are bound by
    ''' position: sale first, then receipt.
    ''' </summary>
    Public Shared Function ESTA_FACTURA_JA_ESTA_NESTE_RECIBO(IdVendaJalnevan50 As String, Id_Recibo50 As String) As Boolean
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO
        Conexao.Open()
        Dim Ler As OleDbDataReader
        Dim Condicao = "CodigoDaVendaOuPS = ? and CodigoRecibo = ?"

        Dim Count = "SELECT COUNT(*) FROM tb100RecibosDePagamentoDetalhes WHERE " + Condicao + ""
        Comando.CommandText = Count
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(IdVendaJalnevan50, ""))
        Comando.Parameters.AddWithValue("?", If(Id_Recibo50, ""))

        Ler = Comando.ExecuteReader

        ' COUNT(*) always returns exactly one row, so a single Read is enough.
        Ler.Read()
        Dim Result5 = Ler.GetInt32(0)


        ' True when at least one line for this sale is on this receipt. Zero matches give False.
        If Result5 >= 1 Then
            Conexao.Close()
            Return True
        Else
            Conexao.Close()
            Return False
        End If
    End Function

    ''' <summary>
    ''' Deletes the unconfirmed lines for one debt and sale pair.
    ''' </summary>
    Public Shared Function EXCLUIR(IdKilapi50 As String, IdVendaJalnevan50 As String) As Boolean
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO
        Conexao.Open()
        Dim Ler As OleDbDataReader
        ' CStr(False) limits the delete to lines where Confirmado is False, so lines confirmed by
        ' ACTUALIZAR_VALOR_LIQUIDADO stay.
        Dim condicao = " WHERE CodigoDoKilapiDado = ? AND CodigoDaVendaOuPS = ? AND Confirmado = " + CStr(False)
        Dim Texto = "DELETE FROM tb100RecibosDePagamentoDetalhes" + condicao + ""
        Comando.CommandText = Texto
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(IdKilapi50, ""))
        Comando.Parameters.AddWithValue("?", If(IdVendaJalnevan50, ""))
        Dim Row As Integer
        Ler = Comando.ExecuteReader
        Row = Ler.RecordsAffected
        Conexao.Close()
        ' Success means exactly one deleted row. If two unconfirmed lines match, both are deleted
        ' and the result is still False.
        If Row = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Shared Function EXCLUIR_TODOS(IdRecibo50 As String) As Boolean
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO
        Conexao.Open()
        Dim Ler As OleDbDataReader
        Dim condicao = " WHERE CodigoRecibo = ?"
        Dim Texto = "DELETE FROM tb100RecibosDePagamentoDetalhes" + condicao + ""
        Comando.CommandText = Texto
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(IdRecibo50, ""))
        Dim Row As Integer
        Ler = Comando.ExecuteReader
        Row = Ler.RecordsAffected
        Conexao.Close()
        ' All lines of the receipt are deleted, confirmed or not, and True comes back when at
        ' least one row went. A receipt with no lines returns False.
        If Row >= 1 Then
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' Sets DescontoFinanceiro on one line, identified by its CodigoReciboDetalhe, and returns True
    ''' only when exactly one row was updated.
    ''' </summary>
    Public Function EFECTUAR_DESCONTO(Codigo_Item50 As String, Valor_desconto50 As Double) As Boolean
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = String_de_conexao_local80
        Conexao.Open()
        Dim Ler As OleDbDataReader
        Dim Seleccao2 = " WHERE CodigoReciboDetalhe = ?"
        Dim Alteracoes = "DescontoFinanceiro = '" + CStr(Valor_desconto50) + "'"
        Dim Kilapi = "UPDATE tb100RecibosDePagamentoDetalhes SET " + Alteracoes + "" + Seleccao2 + ""
        Comando.CommandText = Kilapi
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(Codigo_Item50, ""))
        Ler = Comando.ExecuteReader
        Dim Count = Ler.RecordsAffected
        Conexao.Close()
        If Count = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

End Class
