' Builds the rows of a stock write-off history report and counts how many such operations exist,
' reading an OleDb database through the connection string passed in. LISTAR joins the history
' table to the products table and filters by date range, optionally by product code and optionally
' to manual write-offs only. It turns each record into one ImprimirBaixaPRODUTO holding the
' record's quantities together with the shared header, period, title and signature data.
' QUANTAS_BAIXAS_EXISTEM applies the same filters to the history table alone and returns the
' count. Each call opens and closes its own connection.
Imports System.Data.OleDb

Imports Torvalor.JalviZa.ChefeAssinateRESUMO
Imports Torvalor.JalviZa.Converter
Imports Torvalor.JalviZa.Soldevan
Imports Torvalor.JalviZa.Textos

''' <summary>
''' One instance is one printable row. The report-level fields (company, header, period, title,
''' signatures, logo) are copied into every row, so an empty list carries none of them.
''' </summary>
Public Class ImprimirBaixaPRODUTO
    Public Property NumeroOrdem As String
    Public Property CodigoHistorico As String

    Public Property NomeDaEmpresa As String
    Public Property HistoricoDaBaixa As String

    Public Property ObservacaoNarrativa As String
    Public Property TipoDeBaixa As String

    ''' <summary>
    ''' These hold the stock before, the amount taken and the stock after, read from
    ''' ExistenciaAnterior, Descontado and ExistenciaActual; the matching Texto properties hold
    ''' their display forms.
    ''' </summary>
    Public Property QuantidadeAnterior As Integer
    Public Property QuantidadeAnteriorTexto As String
    Public Property QuantidadeDescontada As Integer
    Public Property QuantidadeDescontadaTexto As String
    Public Property QuantidadeActual As Integer
    Public Property QuantidadeActualTexto As String

    Public Property NomeDoProduto As String

    Public Property DataDaBaixa As String
    Public Property DataeHoraDaBaixa As String

    ''' <summary>
    ''' Holds the start date alone when both dates are equal, otherwise "start - end", each written
    ''' with the default Date to String conversion.
    ''' </summary>
    Public Property PeriodoDoRelatorio As String
    ''' <summary>
    ''' NomeDeUsuario is the username stored on the history record. NomeDoUsuario receives the
    ''' signature text looked up once per call, and NomeResponsavel receives the logged-in user
    ''' passed in.
    ''' </summary>
    Public Property NomeDeUsuario As String
    Public Property NomeDoUsuario As String
    Public Property NomeResponsavel As String
    Public Property TituloDoRelatorio As String

    ''' <summary>
    ''' Full name of the user from the history record, shortened by Abreviar with a limit of 24.
    ''' </summary>
    Public Property NomeDoBaixante As String
    Public Property DataAssinatura As String

    Public Property Foto As String
    Public Property RodapePublicidadeJALNEVAN As String


    'NOME DA EMPRESA E DADOS DO CABEÇALHO DO RELATÓRIO
    Public Property EmailDaEmpresa As String
    Public Property CabecalhoDoRelatorio As String
    '--------------------------------------------------------??????


    Public Shared Function LISTAR(ByVal St50 As String,
                                  ByVal UserLogado50 As String,
                                  ByVal Idproduto50 As String,
                                  ByVal DataI50 As Date,
                                  ByVal DataF50 As Date,
                                  ByVal Mostrar_todo_tipo80 As Boolean,
                                  ByVal CaminhoLogo50 As String
                                  ) As List(Of ImprimirBaixaPRODUTO)

        'INSTANCIA OBRIGATÓRIA, PARA TIRAR OS DADSO DA EMPRESA, antes de abrir
        'ligação
        Dim EMPRESA_RESUMIDA_Obj As EmpresaResumida
        EMPRESA_RESUMIDA_Obj = New EmpresaResumida(St50)
        'ASSINATURA DIGITAL DE UTILIZADOR RESPONSAVEL
        Dim Nome_e_cargo As String
        ' Fetched once per call with the key "DCO" and assigned unchanged to NomeDoUsuario of
        ' every row.
        Nome_e_cargo = BUSCAR_UMA_ASSINATURA_COMPLETA(St50, "DCO")

        'Abrir  a ligação a tabela dos HISTÓRICO 
        Dim cn As New OleDbConnection
        Dim cmd As New OleDbCommand
        cn.ConnectionString = St50
        cn.Open()
        Dim LEITOR As OleDbDataReader = Nothing
        ' On every exit from here the Finally block closes the reader and the connection,
        ' including when the query or a column conversion throws.
        Try

        Dim Condicao_1 As String
        Dim condicao_so_baixas_string As String
        Dim condicao_TODO_PRODUTO_string As String
        Dim condicao_DATAS_string As String


        If Mostrar_todo_tipo80 = True Then
            condicao_so_baixas_string = ""
        Else
            ' Unless the caller asks for all types, only records flagged EhBaixa are kept, and the
            ' loop labels these "Manual".
            condicao_so_baixas_string = " AND H.EhBaixa = True"
        End If

        If UCase(Idproduto50) = "TODOS" Then
            condicao_TODO_PRODUTO_string = ""
        Else
            ' OleDb binds ? placeholders by position, not by name, so any new placeholder must be
            ' added to Parameters in the same order as it appears in the text.
            condicao_TODO_PRODUTO_string = " AND P.CodigoProduto = ?"
        End If

        ' The dates enter the SQL text through VB's Date to String conversion and are parsed back
        ' by CDATE, so the database must read that format the same way. BETWEEN includes both
        ' ends.
        condicao_DATAS_string = " AND CDATE(H.DataDesconto) BETWEEN CDATE('" & DataI50 & "') AND CDATE('" & DataF50 & "')"
        '--------------------------------------------


        '------------------------------------
        Condicao_1 = "H.CodigoProduto = P.CodigoProduto" & condicao_DATAS_string _
                    & condicao_so_baixas_string & condicao_TODO_PRODUTO_string
        '-------------------------------------
        Dim colunas_1, colunas_2, colunas_GERAL As String
        Dim Tabelas, ORDENAR As String


        ' The loop reads these columns by index 0 to 10, so reordering or inserting a column here
        ' shifts every LEITOR.Item call below.
        colunas_1 = "H.CodigoOperacao, H.ExistenciaAnterior, H.Descontado, H.ExistenciaActual, cdate(H.DataDesconto),"
        colunas_2 = "H.Username, H.CodigoProduto, H.Historico, H.EhBaixa, H.DataeHora, P.Designacao"
        colunas_GERAL = colunas_1 & colunas_2
        '------------------------------------------
        Tabelas = "tb03LoteHistorico as H, tb03Produtos as P"
        ' Ascending date order also fixes the sequence numbers given in the loop: record 1 is the
        ' earliest in the period.
        ORDENAR = " ORDER BY CDATE(H.DataDesconto) ASC"


        'Tratamento de Tabelas, Colunas, Condições, ordenação, etc.
        Dim CMDsql As String
        CMDsql = "SELECT " & colunas_GERAL & " FROM " & Tabelas & " WHERE " & Condicao_1 & ORDENAR

        'Fim de criação de COmmand textcommand
        If CMDsql Is Nothing Then CMDsql = "" 'não poderia ficar como nulo

        'CREATE COMMAND
        With cmd
            .CommandText = CMDsql
            .CommandType = CommandType.Text
            .Connection = cn
            ' Fills the single ? added for a specific product; a Nothing code is bound as an empty
            ' string.
            If UCase(Idproduto50) <> "TODOS" Then .Parameters.AddWithValue("@CodigoProduto", If(Idproduto50, ""))
            LEITOR = .ExecuteReader
        End With

        Dim Quantidade_Anterior_SOMADO As Double = 0
        Dim Quantidade_descontada_SOMADO As Double = 0
        Dim quantidade_actual_SOMADO As Double = 0

        'CRIAR A LISTA DAS EMPRESAS LIDAS E DA RESPONSÁVEL (para cada consulta)
        Dim ListaDeImprimirBaixaPRODUTO_Parcial As List(Of ImprimirBaixaPRODUTO)
        ListaDeImprimirBaixaPRODUTO_Parcial = New List(Of ImprimirBaixaPRODUTO)

        '*******************************************************

        '----------------------------------------------------------
        '      AQUI INICIA O LACO PARA ENCONTRAR O PRODUTO.
        '----------------------------------------------------------

        Dim contador_Deste_Produto As Integer = 0

        ' With no matching records the loop never runs and an empty list is returned.
        While LEITOR.Read

            'OBJECTO_deste_Produto
            Dim UM_ImprimirBaixaPRODUTO As ImprimirBaixaPRODUTO
            UM_ImprimirBaixaPRODUTO = New ImprimirBaixaPRODUTO

            '--------------------------------------------
            '  AVANÇAR NO CONTADOR DO_PRODUTO
            '--------------------------------------------
            contador_Deste_Produto += 1

            '-------------------------------
            '      CONTAGEM DOS NUMEROS DE ORDEM
            '-------------------------------
            UM_ImprimirBaixaPRODUTO.NumeroOrdem = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(contador_Deste_Produto, 3)

            '-------------------------
            'CAPTURAR OS DADOS DO DataReader
            '--------------------------
            Dim CodigoHistorico_Temp As String
            ' These assignments rely on implicit conversion of each column value. A NULL column
            ' arrives as DBNull and makes the assignment throw.
            CodigoHistorico_Temp = LEITOR.Item(0)

            UM_ImprimirBaixaPRODUTO.QuantidadeAnterior = LEITOR.Item(1)
            UM_ImprimirBaixaPRODUTO.QuantidadeDescontada = LEITOR.Item(2)
            UM_ImprimirBaixaPRODUTO.QuantidadeActual = LEITOR.Item(3)
            ' The CDATE result arrives as a Date and is stored as text in the current culture's
            ' default format.
            UM_ImprimirBaixaPRODUTO.DataDaBaixa = LEITOR.Item(4)
            UM_ImprimirBaixaPRODUTO.NomeDeUsuario = LEITOR.Item(5)

            Dim CodigoProduto As String
            CodigoProduto = LEITOR.Item(6)

            UM_ImprimirBaixaPRODUTO.HistoricoDaBaixa = LEITOR.Item(7)

            Dim eh_baixa As Boolean
            eh_baixa = LEITOR.Item(8)
            UM_ImprimirBaixaPRODUTO.DataeHoraDaBaixa = FORMATAR_DATA_HORA_DD_MM_AAAA_SEPARADOR_TRACO(LEITOR.Item(9))

            UM_ImprimirBaixaPRODUTO.NomeDoProduto = LEITOR.Item(10)

            '-----------------------------------------
            'COLOCAR NO FORMATO_CLIENTE
            '------------------------------------------
            UM_ImprimirBaixaPRODUTO.QuantidadeAnteriorTexto = COLOCAR_NO_FORMATO_CLIENTE(UM_ImprimirBaixaPRODUTO.QuantidadeAnterior, False, "Un", 4)
            UM_ImprimirBaixaPRODUTO.QuantidadeDescontadaTexto = COLOCAR_NO_FORMATO_CLIENTE(UM_ImprimirBaixaPRODUTO.QuantidadeDescontada, False, "Un", 4)
            UM_ImprimirBaixaPRODUTO.QuantidadeActualTexto = COLOCAR_NO_FORMATO_CLIENTE(UM_ImprimirBaixaPRODUTO.QuantidadeActual, False, "Un", 4)

            ' When the amount is nonzero, this replaces the formatted text with the plain number
            ' and a movement sign. A Descontado of 5 becomes "-5" (stock reduced), and a
            ' Descontado of -3 becomes "+3". Zero keeps the text from COLOCAR_NO_FORMATO_CLIENTE.
            If UM_ImprimirBaixaPRODUTO.QuantidadeDescontada > 0 Then
                UM_ImprimirBaixaPRODUTO.QuantidadeDescontadaTexto = "-" & UM_ImprimirBaixaPRODUTO.QuantidadeDescontada
            ElseIf UM_ImprimirBaixaPRODUTO.QuantidadeDescontada < 0 Then
                UM_ImprimirBaixaPRODUTO.QuantidadeDescontadaTexto = "+" & (-UM_ImprimirBaixaPRODUTO.QuantidadeDescontada)
            End If

            ' EhBaixa True marks a write-off entered by hand; any other history record is shown as
            ' an automatic reduction.
            If eh_baixa = True Then
                UM_ImprimirBaixaPRODUTO.TipoDeBaixa = "Manual"
            Else
                UM_ImprimirBaixaPRODUTO.TipoDeBaixa = "Auto"
            End If

            ' The second text replaces the first when automatic reductions are included in the
            ' listing.
            UM_ImprimirBaixaPRODUTO.ObservacaoNarrativa = "Foram listadas todas operações de baixa, realizadas no periodo seleccionado."

            If Mostrar_todo_tipo80 = True Then
                UM_ImprimirBaixaPRODUTO.ObservacaoNarrativa = "No histórico, inclui reduções realizadas automáticamente durante as vendas."
            End If


            '-------------------------
            'CAPTURAR OS DADOS DO CABEÇALHO e publicidade JALNEVAN
            '--------------------------
            UM_ImprimirBaixaPRODUTO.CabecalhoDoRelatorio = ClasseAgora.CRIAR_CABECALHO_EMPRESA(EMPRESA_RESUMIDA_Obj.Contribuinte, EMPRESA_RESUMIDA_Obj.Endereco,
                                                                                   EMPRESA_RESUMIDA_Obj.Telefones, EMPRESA_RESUMIDA_Obj.Email)
            UM_ImprimirBaixaPRODUTO.NomeDaEmpresa = UCase(EMPRESA_RESUMIDA_Obj.Designacao)
            UM_ImprimirBaixaPRODUTO.Foto = CaminhoLogo50

            '-----------------------------------
            '  VERIFICAR PERIODO
            '----------------------------------------
            If DataI50 = DataF50 Then
                UM_ImprimirBaixaPRODUTO.PeriodoDoRelatorio = DataI50
            Else
                UM_ImprimirBaixaPRODUTO.PeriodoDoRelatorio = DataI50 & " - " & DataF50
            End If

            '---------------------------------------
            '  VERIFICAR SE EH TODOS OS PRODUTOS
            '-----------------------------------------------
            If UCase(Idproduto50) = "TODOS" Then
                ' The title only tells all products apart from a single one; the product name
                ' itself is in each row's NomeDoProduto.
                UM_ImprimirBaixaPRODUTO.TituloDoRelatorio = "HISTÓRICO DE BAIXA DE STOCK (TODOS  PRODUTOS)"
            Else
                UM_ImprimirBaixaPRODUTO.TituloDoRelatorio = "HISTÓRICO DE BAIXA DE STOCK DE UM PRODUTO"
            End If

            ' The row keeps the user read from it; the logged-in user is the one responsible.
            ' The name looked up below is that of the user who made the write-off.
            UM_ImprimirBaixaPRODUTO.NomeResponsavel = UserLogado50
            UM_ImprimirBaixaPRODUTO.NomeDoUsuario = Nome_e_cargo

            Dim Nome_longo_e_cargo As String
            ' Looked up per row from the username on the record, so each record costs one extra
            ' lookup.
            Nome_longo_e_cargo = Torvalor.JalviZa.Utilizador.BUSCAR_NOME_COMPLETO_POR_USERNAME(St50, UM_ImprimirBaixaPRODUTO.NomeDeUsuario)

            UM_ImprimirBaixaPRODUTO.NomeDoBaixante = Abreviar(Nome_longo_e_cargo, 24)
            UM_ImprimirBaixaPRODUTO.RodapePublicidadeJALNEVAN = ClasseAgora.PublicidadeJALNEVAN()

            '-----------------------------------------
            'ASSINATURA DA DATA
            'TRABSFORMAR O MES DE NUMAERO PARA PORTUGUES
            '-----------------------------------------------------
            Dim DIAaTUAL As String
            Dim MESatual As String
            DIAaTUAL = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Now.Day, 2)
            MESatual = BUSCAR_NOME_APARTIR_DO_NUMERO(Now.Month)

            ' Built from the current clock, not from the report dates. It joins the province in
            ' capitals, ", AOS ", the day at length 2, the month name and the year.
            UM_ImprimirBaixaPRODUTO.DataAssinatura = UCase(EMPRESA_RESUMIDA_Obj.Provincia) & ", AOS " &
                DIAaTUAL & " DE " & MESatual & " DE " & Now.Year

            '-----------------------------------
            '   ADICIONAR À LISTA
            '------------------------------------
            ListaDeImprimirBaixaPRODUTO_Parcial.Add(UM_ImprimirBaixaPRODUTO)

        End While


        '-------------------------------------------------------------
        '  FECHAR CONEXAO
        '-------------------------------------------------------------

        cn.Close()
        'DEVOLVER _ 
        Return ListaDeImprimirBaixaPRODUTO_Parcial
        Finally
            ' The connection may already be closed before Return; calling Close again on a closed
            ' OleDbConnection has no effect.
            If LEITOR IsNot Nothing Then LEITOR.Close()
            cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Counts history records with the same date, type and product filters as LISTAR, but without
    ''' the product join. Records whose product code has no match in tb03Produtos are therefore
    ''' counted here but not listed there.
    ''' </summary>
    Public Shared Function QUANTAS_BAIXAS_EXISTEM(ByVal St50 As String,
                                                  ByVal IdProd50 As String,
                                                  ByVal Data_Inicio50 As Date,
                                                  ByVal Data_Fim50 As Date,
                                                  ByVal Mostrar_todo_tipo80 As Boolean
                                                 ) As Integer


        'ABRIR LIGAÇÃO
        'Tratamento de Tabelas, Colunas, Condições, ordenação, etc.
        Dim CMDsql As String
        Dim Tabelas, COnta As String
        Dim Condicao_GERAL As String


        Dim cn As New OleDbConnection
        Dim cmd As New OleDbCommand
        cn.ConnectionString = St50
        cn.Open()
        Dim LEITOR As OleDbDataReader

        Dim condicao_so_baixas_string As String
        Dim condicao_TODO_PRODUTO_string As String
        Dim condicao_DATAS_string As String

        If Mostrar_todo_tipo80 = True Then
            condicao_so_baixas_string = ""
        Else
            condicao_so_baixas_string = " AND EhBaixa = True"
        End If

        If UCase(IdProd50) = "TODOS" Then
            condicao_TODO_PRODUTO_string = ""
        Else
            condicao_TODO_PRODUTO_string = " AND CodigoProduto = ?"
        End If

        'Criar Condição para compre datas
        condicao_DATAS_string = " CDATE(DataDesconto) BETWEEN CDATE('" & Data_Inicio50 & "') AND CDATE('" & Data_Fim50 & "')"


        'Condições
        Condicao_GERAL = condicao_DATAS_string & condicao_so_baixas_string & condicao_TODO_PRODUTO_string
        Tabelas = "tb03LoteHistorico"
        ' COUNT on CodigoOperacao counts only records where that column is not NULL.
        COnta = "CodigoOperacao"

        ' The condition begins with the date test, which is why that fragment has no leading AND
        ' while the optional fragments do.
        CMDsql = "SELECT COUNT(" & COnta & ") FROM " & Tabelas & " WHERE " & Condicao_GERAL
        'Fim de criação de COmmand textcommand
        If CMDsql Is Nothing Then CMDsql = "" 'não poderia ficar como nulo

        'CREATE COMMAND
        With cmd
            .CommandText = CMDsql
            .CommandType = CommandType.Text
            .Connection = cn
            If UCase(IdProd50) <> "TODOS" Then .Parameters.AddWithValue("@CodigoProduto", If(IdProd50, ""))
            LEITOR = .ExecuteReader
        End With

        '-------------------------------------------------------------
        '  VERIFICAR SE EXISTEM REGISTROS OU NAO
        '-------------------------------------------------------------
        LEITOR.Read()
        ' A COUNT query always returns exactly one row, so this single Read succeeds even when
        ' nothing matches and the value is 0.
        Dim Numero_de_registro As Integer
        Numero_de_registro = LEITOR.Item(0)

        cn.Close()

        'RETURN 
        Return Numero_de_registro

    End Function

End Class
