''' <summary>
''' Works on goods sales, service sales and Encomenda444 records through one object bound at
''' construction to a connection string and an activity type, and every method branches on that
''' type. ACTUALIZAR_ESTADO_DE_RECTIFICACAO writes a rectification state to the row of a goods sale
''' or a service sale and reports whether exactly one row changed. BUSCAR_UMA_VENDA_OU_UMA_PS loads
''' a goods sale directly, or loads a service sale or an Encomenda444 record and copies it field by
''' field into a VendaAntiga, so callers receive one shape for all three sources.
''' </summary>
Public Class VendaCompartilhada

    Public Property CodigoActividade As String
    ''' <summary>
    ''' Every connection this class opens uses this string, set once by the constructor, rather than
    ''' one looked up at call time.
    ''' </summary>
    Private Property String_de_conexao_local80 As String


    ''' <summary>
    ''' Both values are stored as given; nothing is checked here, so an unexpected activity type
    ''' only shows up when a method branches on it.
    ''' </summary>
    Public Sub New(String_de_conexao_local50 As String, TipoDeActividade50 As String)

        String_de_conexao_local80 = String_de_conexao_local50


        CodigoActividade = TipoDeActividade50

    End Sub

    ''' <summary>
    ''' Estado50 is the value stored in EstadoDeRectificacaoPorNC, while Estado_Rectificacao_T_P80
    ''' only decides NotificarVencimento; the result is True when exactly one row of the chosen
    ''' table is updated.
    ''' </summary>
    Function ACTUALIZAR_ESTADO_DE_RECTIFICACAO(Codigo_Venda50 As String, Estado50 As String, Estado_Rectificacao_T_P80 As String) As Boolean


        ' Only VENDA and PS, in any letter case, may be updated; any other value shows a message
        ' and returns False without opening a connection.
        If UCase(CodigoActividade) = "VENDA" Or UCase(CodigoActividade) = "PS" Then

            Dim Tipo_de_documento80 As String = ""
            Dim TipoDeActividade_Chave_Primaria80 As String = ""

            ' Inside this block the activity is VENDA or PS, so VENDA picks tb03VendasMercadoria
            ' keyed by CodigoVenda and PS reaches the final branch, tb011VendasServicos keyed by
            ' CodigoVendaServico.
            If UCase(CodigoActividade) = "VENDA" Then
                Tipo_de_documento80 = "tb03VendasMercadoria"
                TipoDeActividade_Chave_Primaria80 = "CodigoVenda"
            ElseIf CodigoActividade = "ENCO" Or CodigoActividade = "ENCOMENDA" Then
                Tipo_de_documento80 = "tb03Encomendas"
                TipoDeActividade_Chave_Primaria80 = "CodigoVenda"
            Else
                Tipo_de_documento80 = "tb011VendasServicos"
                TipoDeActividade_Chave_Primaria80 = "CodigoVendaServico"
            End If


            Dim NotificarVencimento As Boolean = False


            ' Case-sensitive: only an exact 'P' turns NotificarVencimento on; 'T', 'p' or an empty
            ' string all leave it False.
            If Estado_Rectificacao_T_P80 = "P" Then
                NotificarVencimento = True

            Else
                NotificarVencimento = False
            End If


            Dim X As New OleDb.OleDbConnection
            Dim Comando As New OleDb.OleDbCommand
            X.ConnectionString = String_de_conexao_local80
            X.Open()
            Dim R As OleDb.OleDbDataReader = Nothing
            ' The Boolean is concatenated into the SQL, so Visual Basic writes it as the word True
            ' or False; the state itself goes through a placeholder.
            Dim Colunas80 As String = "EstadoDeRectificacaoPorNC" & " = ?" & ", NotificarVencimento" & " = " & NotificarVencimento & ""
            ' Table and key names come from the fixed choices above; the two values are bound next
            ' by position, state first and then the sale code, matching the placeholder order.
            Dim Ch As String = "UPDATE " & Tipo_de_documento80 & " SET " & Colunas80 & " WHERE " & TipoDeActividade_Chave_Primaria80 & " = ?"
            Comando.CommandText = Ch
            Comando.CommandType = CommandType.Text
            Comando.Parameters.AddWithValue("?", Estado50)
            Comando.Parameters.AddWithValue("?", Codigo_Venda50)

            Comando.Connection = X
            ' Declared outside Try so the count is still visible after the Finally block; it is 0
            ' when no row matched.
            Dim Q As Integer
            ' The Finally block releases the reader, the connection and the command even if the
            ' UPDATE throws, and the exception then still reaches the caller.
            Try
                R = Comando.ExecuteReader
                Q = R.RecordsAffected
            Finally
                If R IsNot Nothing Then R.Dispose()
                X.Close()
                Comando.Dispose()
            End Try
            If Q = 1 Then
                Return True
            Else
                Return False
            End If
        Else
            MessageBox.Show("Não definiu o tipo de actividade. deve ser: VENDA ou PS")
            Return False
        End If


    End Function
    ''' <summary>
    ''' Chooses the source by activity: VENDA or VD fetches a goods sale as is, PS or SERVIÇO
    ''' fetches a service sale, and every other value, including an empty one, fetches through
    ''' Encomenda444; the last two are mapped into a new VendaAntiga.
    ''' </summary>
    Function BUSCAR_UMA_VENDA_OU_UMA_PS(Codigo_da_Venda50 As String) As VendaAntiga
        If UCase(CodigoActividade) = "VENDA" Or UCase(CodigoActividade) = "VD" Then
            Dim Retornar80 As New VendaAntiga(String_de_conexao_local80)
            Dim Cliente1 As New VendaAntiga(String_de_conexao_local80)
            Cliente1 = Retornar80.BUSCAR_UMA_VENDA_DE_MERCADORIA23(Codigo_da_Venda50)

            Return Cliente1
        ElseIf UCase(CodigoActividade) = "PS" Or UCase(CodigoActividade) = "SERVIÇO" Then
            Dim Retornar80 As New VendaAntiga(String_de_conexao_local80)
            Dim FO80 As Boolean = False


            Dim Cliente1 As New VendaServicoMecanico013REAL23(String_de_conexao_local80, FO80)
            Dim VendaActual As New VendaServicoMecanico013REAL23(String_de_conexao_local80, FO80)
            ' The service record uses different names, so for instance ValorAPrazo,
            ' DescontoComercial, IdTipoDocumento, NifCliente and CaeAGT feed Valor_a_prazo,
            ' Valor_Desconto_Comercial, Tipo_de_documento, NifDoCliente and CodigoCAE.
            VendaActual = Cliente1.BUSCAR_UMA_VENDA_DE_SERVICO23(Codigo_da_Venda50)
            ' Numero_venda is fixed at 1 for each mapped document rather than copied from the
            ' source.
            Retornar80.Numero_venda = 1
            Retornar80.Codigo_Venda = VendaActual.Codigo_Venda
            Retornar80.Codigo_Cliente = VendaActual.Codigo_Cliente
            Retornar80.Nome_Cliente = VendaActual.Nome_Cliente
            Retornar80.Valor_Total_sem_imposto = VendaActual.Valor_Total_sem_imposto
            Retornar80.ValorTributavel = VendaActual.ValorTributavel
            Retornar80.DataVenda = VendaActual.DataVenda
            Retornar80.Prazo_em_dias = VendaActual.Prazo_em_dias
            Retornar80.Username = VendaActual.Username
            Retornar80.Valor_a_prazo = VendaActual.ValorAPrazo
            Retornar80.Valor_a_caixa = VendaActual.Valor_a_caixa
            Retornar80.Valor_a_banco = VendaActual.Valor_a_banco
            Retornar80.Valor_Desconto_Comercial = VendaActual.DescontoComercial
            Retornar80.Valor_Desconto_Financeiro = VendaActual.DescontoFinanceiro
            Retornar80.AnoEconomico = VendaActual.AnoEconomico
            Retornar80.Valor_Entregue = VendaActual.Valor_Entregue
            Retornar80.Valor_Liquido = VendaActual.Valor_Liquido
            Retornar80.Taxa_de_Juros = VendaActual.Taxa_de_Juros
            Retornar80.Numero_de_prestacoes = VendaActual.Numero_de_prestacoes
            Retornar80.Foi_Confirmada = VendaActual.Foi_Confirmada
            Retornar80.CMV = VendaActual.CMV
            Retornar80.Valor_Total_IVA = VendaActual.Valor_Total_IVA
            ' The total with tax is recomputed, not copied: 1000 without tax plus 140 of IVA gives
            ' 1140.
            Retornar80.Valor_Total_Com_imposto = Retornar80.Valor_Total_sem_imposto + Retornar80.Valor_Total_IVA
            Retornar80.Hora_Venda = VendaActual.Hora_Venda
            Retornar80.Minuto_Venda = VendaActual.Minuto_Venda
            Retornar80.Estado_do_documento = VendaActual.Estado_do_documento
            Retornar80.Lancado_na_tesouraria = VendaActual.Lancado_na_tesouraria
            Retornar80.Lancado_na_Contabilidade = VendaActual.Lancado_na_Contabilidade
            Retornar80.Codigo_Encomenda = VendaActual.Codigo_Encomenda
            Retornar80.Valor_adiantado = VendaActual.Valor_adiantado
            Retornar80.DataUltimaModificacao = VendaActual.DataUltimaModificacao
            Retornar80.Motivo_da_modificacao = VendaActual.Motivo_da_modificacao
            Retornar80.UsernameUltimaModificacao = VendaActual.UsernameUltimaModificacao
            Retornar80.Codigo_de_barras = VendaActual.Codigo_de_barras
            Retornar80.segundo = VendaActual.segundo
            Retornar80.Tipo_de_documento = VendaActual.IdTipoDocumento
            Retornar80.Valor_Residual = VendaActual.Valor_Residual
            Retornar80.NifDoCliente = VendaActual.NifCliente
            Retornar80.TelefoneDoCliente = VendaActual.TelefoneCliente
            Retornar80.NumeroDaFacturaAGT = VendaActual.NumeroDaFacturaAGT
            Retornar80.Data_de_entrega_da_mercadoria = VendaActual.Data_de_entrega_da_mercadoria
            Retornar80.EnderecoDeCargaXML = VendaActual.EnderecoDeCargaXML
            Retornar80.EnderecoDeDescargaXML = VendaActual.EnderecoDeDescargaXML
            Retornar80.MoradaDoClienteXML = VendaActual.MoradaDoClienteXML
            Retornar80.OrigemDoDocumento = VendaActual.OrigemDocumento
            Retornar80.CodigoMoeda = VendaActual.CodigoMoeda
            Retornar80.TaxaMoeda = VendaActual.TaxaMoeda
            Retornar80.CodigoCAE = VendaActual.CaeAGT
            Retornar80.EstadoDeRectificacao = VendaActual.EstadoDeRectificacao

            ' The sale counts as rectified when its correction state is "T", in any case.
            Retornar80.Foi_Rectificada = UCase(Retornar80.EstadoDeRectificacao) = "T"
            ' Change is the amount handed over minus the net value: 1200 handed over against 1140
            ' net gives 60, and a shortfall gives a negative value.
            Retornar80.Valor_Troco = Retornar80.Valor_Entregue - Retornar80.Valor_Liquido

            Dim N As New Torvalor.NumeroPorExtenso

            ' The amount in words is built from the total with tax computed above, converted to
            ' Decimal, not from Valor_Liquido.
            Retornar80.Valor_Liquido_Extenso = N.CONVERTER_PARA_EXTENSO_AOA(CDec(Retornar80.Valor_Total_Com_imposto))

            Return Retornar80
        Else
            Dim Retornar80 As New VendaAntiga(String_de_conexao_local80)
            Dim FO80 As Boolean = False

            Dim Cliente1 As New Encomenda444(String_de_conexao_local80)
            Dim VendaActual As New Encomenda444(String_de_conexao_local80)
            VendaActual = Cliente1.BUSCAR_UMA_ENCOMENDA(Codigo_da_Venda50)
            Retornar80.Numero_venda = 1
            Retornar80.Codigo_Venda = VendaActual.Codigo_Venda
            Retornar80.Codigo_Cliente = VendaActual.Codigo_Cliente
            Retornar80.Nome_Cliente = VendaActual.Nome_Cliente
            Retornar80.Valor_Total_sem_imposto = VendaActual.Valor_Total_sem_imposto
            Retornar80.ValorTributavel = VendaActual.ValorTributavel
            Retornar80.DataVenda = VendaActual.DataVenda
            Retornar80.Prazo_em_dias = VendaActual.Prazo_em_dias
            Retornar80.Username = VendaActual.Username
            Retornar80.Valor_a_prazo = VendaActual.Valor_a_prazo
            Retornar80.Valor_a_caixa = VendaActual.Valor_a_caixa
            Retornar80.Valor_a_banco = VendaActual.Valor_a_banco
            ' No discounts are taken from this source, so both discount fields are set to zero
            ' rather than copied.
            Retornar80.Valor_Desconto_Comercial = 0
            Retornar80.Valor_Desconto_Financeiro = 0
            Retornar80.AnoEconomico = VendaActual.AnoEconomico
            Retornar80.Valor_Entregue = VendaActual.Valor_Entregue
            Retornar80.Valor_Liquido = VendaActual.Valor_Liquido
            Retornar80.Taxa_de_Juros = VendaActual.Taxa_de_Juros
            Retornar80.Numero_de_prestacoes = VendaActual.Numero_de_prestacoes
            Retornar80.Foi_Confirmada = VendaActual.Foi_Confirmada
            Retornar80.CMV = VendaActual.CMV
            Retornar80.Valor_Total_IVA = VendaActual.Valor_Total_IVA
            ' Same derivation as the service branch, so the amount in words below also reflects
            ' the value without tax plus IVA.
            Retornar80.Valor_Total_Com_imposto = Retornar80.Valor_Total_sem_imposto + Retornar80.Valor_Total_IVA
            Retornar80.Hora_Venda = VendaActual.Hora_Venda
            Retornar80.Minuto_Venda = VendaActual.Minuto_Venda
            Retornar80.Estado_do_documento = VendaActual.Estado_do_documento
            Retornar80.Lancado_na_tesouraria = VendaActual.Lancado_na_tesouraria
            Retornar80.Lancado_na_Contabilidade = VendaActual.Lancado_na_Contabilidade
            Retornar80.Codigo_Encomenda = VendaActual.Codigo_Encomenda
            Retornar80.Valor_adiantado = VendaActual.Valor_adiantado
            Retornar80.DataUltimaModificacao = VendaActual.DataUltimaModificacao
            Retornar80.Motivo_da_modificacao = VendaActual.Motivo_da_modificacao
            Retornar80.UsernameUltimaModificacao = VendaActual.UsernameUltimaModificacao
            Retornar80.Codigo_de_barras = VendaActual.Codigo_de_barras
            Retornar80.segundo = VendaActual.segundo
            ' This source already uses VendaAntiga-style names such as Tipo_de_documento,
            ' NifDoCliente and CodigoCAE, so the copy is one to one apart from the fixed and
            ' derived fields.
            Retornar80.Tipo_de_documento = VendaActual.Tipo_de_documento
            Retornar80.Valor_Residual = VendaActual.Valor_Residual
            Retornar80.NifDoCliente = VendaActual.NifDoCliente
            Retornar80.TelefoneDoCliente = VendaActual.TelefoneDoCliente
            Retornar80.NumeroDaFacturaAGT = VendaActual.NumeroDaFacturaAGT
            Retornar80.Data_de_entrega_da_mercadoria = VendaActual.Data_de_entrega_da_mercadoria
            Retornar80.EnderecoDeCargaXML = VendaActual.EnderecoDeCargaXML
            Retornar80.EnderecoDeDescargaXML = VendaActual.EnderecoDeDescargaXML
            Retornar80.MoradaDoClienteXML = VendaActual.MoradaDoClienteXML
            Retornar80.OrigemDoDocumento = VendaActual.OrigemDoDocumento
            Retornar80.CodigoMoeda = VendaActual.CodigoMoeda
            Retornar80.TaxaMoeda = VendaActual.TaxaMoeda
            Retornar80.CodigoCAE = VendaActual.CodigoCAE
            Retornar80.EstadoDeRectificacao = VendaActual.EstadoDeRectificacao

            ' As for service sales, the rectified flag follows the correction state.
            Retornar80.Foi_Rectificada = UCase(Retornar80.EstadoDeRectificacao) = "T"
            Retornar80.Valor_Troco = Retornar80.Valor_Entregue - Retornar80.Valor_Liquido

            Dim N As New Torvalor.NumeroPorExtenso

            Retornar80.Valor_Liquido_Extenso = N.CONVERTER_PARA_EXTENSO_AOA(CDec(Retornar80.Valor_Total_Com_imposto))


            Return Retornar80
        End If

    End Function
    Function REGISTAR_ANULAMENTO_NA_TESOURARIA(IdActividade50 As String, Codigo_Venda50 As String, CodigoAGT50 As String, Motivo50 As String, Username50 As String, IdTipoDocumento50 As String, IdCaixa50 As String, IdCaixaIndividual50 As String) As Boolean
        Return Nothing
    End Function
End Class
