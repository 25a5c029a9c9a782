Imports System.Data.OleDb
Imports Torvalor.JalviZa

''' <summary>
''' A product or service of tb03Produtos as the product screens read it: 010's
''' ProdutoLixoLixoLixo, with removal and the stock correction.
''' </summary>
Public Class Produto27
    Inherits Torvalor.EmpresaGERAL.ProdutoLixoLixoLixo

    Public Shared Shadows Function BUSCAR_UM_PRODUTO_POR_CODIGO(St50 As String, CodigoProduto50 As String) As Produto27
        Dim Lido As Torvalor.EmpresaGERAL.ProdutoLixoLixoLixo = Torvalor.EmpresaGERAL.ProdutoLixoLixoLixo.BUSCAR_UM_PRODUTO_POR_CODIGO(St50, CodigoProduto50)
        If Lido Is Nothing Then Return Nothing
        Dim Produto As New Produto27
        For Each Propriedade In GetType(Torvalor.EmpresaGERAL.ProdutoLixoLixoLixo).GetProperties()
            If Propriedade.CanRead And Propriedade.CanWrite Then Propriedade.SetValue(Produto, Propriedade.GetValue(Lido))
        Next
        Return Produto
    End Function

    ''' <summary>
    ''' Deletes the product and its batches; refused while a sale line names it.
    ''' </summary>
    Public Shared Function EXCLUIR_DEFINITIVAMENTE_UM_PRODUTO(St50 As String, CodigoProduto50 As String) As Boolean
        If EXECUTAR_ESCALAR(St50, "SELECT COUNT(*) FROM tb03DetalheVendaMercadorias WHERE CodigoProduto = ?", CodigoProduto50) > 0 Then
            MessageBox.Show("Este item já foi vendido e não pode ser excluído definitivamente. Envie-o para a reciclagem.", "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        EXECUTAR(St50, "DELETE FROM tb03LoteProdutos WHERE CodigoProduto = ?", CodigoProduto50)
        Return EXECUTAR(St50, "DELETE FROM tb03Produtos WHERE CodigoProduto = ?", CodigoProduto50) = 1
    End Function

    ''' <summary>
    ''' Marks the product Excluido, so that the lists and the sale screen leave it out.
    ''' </summary>
    Public Shared Function EXCLUIR_PARA_RECICLAGEM_UM_PRODUTO(St50 As String, CodigoProduto50 As String) As Boolean
        Return EXECUTAR(St50, "UPDATE tb03Produtos SET Excluido = ? WHERE CodigoProduto = ?", True, CodigoProduto50) = 1
    End Function

    Public Shared Function ACTUALIZAR_QUANTIDADE_EM_ESTOQUE_PARA_CORRECCAO_PROGRAMADOR(St50 As String, CodigoProduto50 As String, Quantidade50 As Integer) As Boolean
        Return EXECUTAR(St50, "UPDATE tb03Produtos SET EstoqueActual = ? WHERE CodigoProduto = ?", Quantidade50, CodigoProduto50) = 1
    End Function

    Private Shared Function EXECUTAR(St50 As String, Sql50 As String, ParamArray Valores50() As Object) As Integer
        Dim Conexao As New OleDbConnection(St50)
        Dim Comando As New OleDbCommand(Sql50, Conexao)
        For Each Valor In Valores50
            Comando.Parameters.AddWithValue("?", If(Valor, ""))
        Next
        Conexao.Open()
        Dim Leitor As OleDbDataReader = Comando.ExecuteReader()
        Dim Linhas As Integer = Leitor.RecordsAffected
        Conexao.Close()
        Return Linhas
    End Function

    Private Shared Function EXECUTAR_ESCALAR(St50 As String, Sql50 As String, Valor50 As String) As Integer
        Dim Conexao As New OleDbConnection(St50)
        Dim Comando As New OleDbCommand(Sql50, Conexao)
        Comando.Parameters.AddWithValue("?", If(Valor50, ""))
        Conexao.Open()
        Dim Resultado As Integer = CInt(Comando.ExecuteScalar())
        Conexao.Close()
        Return Resultado
    End Function
End Class

''' <summary>
''' What the product and service forms save: 011's ProdutoCadastro, with the form's
''' ProdutoParticular27.
''' </summary>
Public Class ProdutoCadastro27
    Inherits Global.Torvalor.Produto.ACCESS.ProdutoCadastro

    Public Overloads Shared Function GRAVAR_DADOS(StPrincipal50 As String, Produto50 As ProdutoCadastro27, SoProduto50 As ProdutoParticular27) As String
        Dim Particular As New Global.Torvalor.Produto.ACCESS.ProdutoParticular
        For Each Propriedade In GetType(Global.Torvalor.Produto.ACCESS.ProdutoParticular).GetProperties()
            Dim Origem = GetType(ProdutoParticular27).GetProperty(Propriedade.Name)
            If Origem IsNot Nothing And Propriedade.CanWrite Then Propriedade.SetValue(Particular, Origem.GetValue(SoProduto50))
        Next
        Return Global.Torvalor.Produto.ACCESS.ProdutoCadastro.GRAVAR_DADOS(StPrincipal50, Produto50, Particular)
    End Function
End Class

''' <summary>
''' The withholding types of the service form: 011's RetencaoNaFonte.
''' </summary>
Public Class RetencaoNaFonte27
    Inherits Global.Torvalor.Produto.ACCESS.RetencaoNaFonte
End Class

''' <summary>
''' Checks the product form before it is saved and says on the form what is missing.
''' </summary>
Public Class ProdutoValidaFormulario
    Public Property CodigoDeBarras As Control
    Public Property NomeProduto As Control
    Public Property Categoria50 As Control
    Public Property Imposto50 As Control
    Public Property TipoIsencao50 As Control
    ' The tax rate: a taxed item shows "Não aplicável" in place of the exemption reason, which is then not asked.
    Public Property TaxaIVA50 As Double
    Public Property MetodoCusteio50 As Control
    Public Property PrecoCompra50 As Control
    Public Property MargemDelucro50 As Control
    Public Property TempoGarantia50 As Control
    Public Property Precovenda50 As Control
    Public Property DescontoProdmocao As Control
    Public Property UnidadeDescontoProdmocao As Control
    Public Property LegendaInfoValicao As Control

    Public Shared Function VALIDAR_FORMULARIO(Formulario50 As ProdutoValidaFormulario) As Boolean
        With Formulario50
            Return ValidacaoDoFormulario.VALIDAR(.LegendaInfoValicao,
                {.NomeProduto, "Por favor, informe o nome do produto!", False},
                {.Categoria50, "Por favor, seleccione a categoria!", False},
                {.Imposto50, "Por favor, seleccione o imposto!", False},
                {If(.TaxaIVA50 = 0, .TipoIsencao50, Nothing), "Por favor, seleccione o motivo de isenção!", False},
                {.MetodoCusteio50, "Por favor, seleccione o método de custeio!", False},
                {.PrecoCompra50, "O preço de compra deve ser um número!", True},
                {.MargemDelucro50, "A margem de lucro deve ser um número!", True},
                {.Precovenda50, "O preço de venda deve ser um número!", True},
                {.DescontoProdmocao, "O desconto de promoção deve ser um número!", True},
                {.UnidadeDescontoProdmocao, "Por favor, seleccione a unidade do desconto!", False})
        End With
    End Function
End Class

''' <summary>
''' Checks the service form before it is saved.
''' </summary>
Public Class ServicoValidaFormulario
    Public Property NomeServico As Control
    Public Property Categoria50 As Control
    Public Property Imposto50 As Control
    Public Property TipoIsencao50 As Control
    ' The tax rate: a taxed item shows "Não aplicável" in place of the exemption reason, which is then not asked.
    Public Property TaxaIVA50 As Double
    Public Property Tiporetencao50 As Control
    Public Property TempoGarantia50 As Control
    Public Property Precovenda50 As Control
    Public Property DescontoProdmocao As Control
    Public Property UnidadeDescontoProdmocao As Control
    Public Property LegendaInfoValicao As Control

    Public Shared Function VALIDAR_FORMULARIO(Formulario50 As ServicoValidaFormulario) As Boolean
        With Formulario50
            Return ValidacaoDoFormulario.VALIDAR(.LegendaInfoValicao,
                {.NomeServico, "Por favor, informe o nome do serviço!", False},
                {.Categoria50, "Por favor, seleccione a categoria!", False},
                {.Imposto50, "Por favor, seleccione o imposto!", False},
                {If(.TaxaIVA50 = 0, .TipoIsencao50, Nothing), "Por favor, seleccione o motivo de isenção!", False},
                {.Tiporetencao50, "Por favor, seleccione o tipo de retenção!", False},
                {.Precovenda50, "O preço de venda deve ser um número!", True},
                {.DescontoProdmocao, "O desconto de promoção deve ser um número!", True},
                {.UnidadeDescontoProdmocao, "Por favor, seleccione a unidade do desconto!", False})
        End With
    End Function
End Class

Friend Class ValidacaoDoFormulario
    ''' <summary>
    ''' Each rule is {control, message, must be a number}; the first one broken is shown.
    ''' </summary>
    Shared Function VALIDAR(Legenda50 As Control, ParamArray Regras50()() As Object) As Boolean
        For Each Regra In Regras50
            Dim Campo As Control = Regra(0)
            If Campo Is Nothing Then Continue For
            Dim Texto As String = Trim(Campo.Text)
            Dim Valido As Boolean = Texto <> "" And UCase(Texto) <> "VAZIO"
            If Valido And CBool(Regra(2)) Then Valido = IsNumeric(Texto) AndAlso CDbl(Texto) >= 0
            If Not Valido Then
                If Legenda50 IsNot Nothing Then Legenda50.Text = CStr(Regra(1)) : Legenda50.ForeColor = Color.Red
                Campo.Focus()
                Return False
            End If
        Next
        If Legenda50 IsNot Nothing Then Legenda50.Text = ""
        Return True
    End Function
End Class

''' <summary>
''' The fiscal year of FrmAnoFiscal: 012's AnoEconomico27 on the session's database.
''' </summary>
Public Class AnoEconomico
    Inherits AnoEconomico27

    Public Overloads Shared Function BUSCAR_UM_ANO(Ano50 As Integer) As AnoEconomico
        Dim Lido As AnoEconomico27 = AnoEconomico27.BUSCAR_UM_ANO(Navegacao.BUSCAR_STRING_DE_CONEXAO(), Ano50)
        Return New AnoEconomico With {.AnoEc = Lido.AnoEc, .Designacao = Lido.Designacao, .Eh_Padrao = Lido.Eh_Padrao, .EstadoPT = Lido.EstadoPT}
    End Function
    Public Overloads Shared Function ADICIONAR23(Ano50 As Integer) As Integer
        Return AnoEconomico27.ADICIONAR23(Navegacao.BUSCAR_STRING_DE_CONEXAO(), Ano50)
    End Function
    Public Overloads Shared Function ACTUALIZAR(Ano50 As Integer, Designacao50 As String) As Boolean
        Return AnoEconomico27.ACTUALIZAR(Navegacao.BUSCAR_STRING_DE_CONEXAO(), Ano50, Designacao50)
    End Function
End Class

Namespace Global.Torvalor.ACCESS
    ''' <summary>
    ''' Resets the "of the moment" name and code (tbConfVariaveisstring) before a category editor
    ''' opens, so that the form can pick up what the editor then records there.
    ''' </summary>
    Public Class Salvar
        Public Shared Function SALVAR_DADOS_DO_MOMENTO(St50 As String, Nome50 As String, Codigo50 As String) As Boolean
            Return Global.Torvalor.UniversalForms.ActualizeAgora.NOME_DO_MOMENTO(St50, Nome50) And
                   Global.Torvalor.UniversalForms.ActualizeAgora.CODIGO_DO_MOMENTO(St50, Codigo50)
        End Function
    End Class
End Namespace
