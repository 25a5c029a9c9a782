Imports System.Data.OleDb
Imports Torvalor.JalviZa

''' <summary>
''' The day's general till (tb05Caixa), one turn per row, opened with the day's journal and
''' carrying the previous day's closing balances.
''' </summary>
Public Class Caixa
    Public Property CodigoCaixa As String
    Public Property DataRegistoDiario As Date
    Public Property Saldo_Final_na_Caixa As Double
    Public Property Saldo_Final_no_Banco As Double
    Public Property Saldo_Final_Total As Double

    ''' <summary>
    ''' Returns the new till's code.
    ''' </summary>
    Public Shared Function ADICIONAR(Data50 As Date, NumeroTurno50 As String, HoraAbertura50 As String, HoraFecho50 As String,
                                     SaldoNaCaixa50 As Double, SaldoNoBanco50 As Double, UsernameAbertura50 As String, UsernameFecho50 As String) As String
        Dim St As String = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Dim Numeracao As Integer = Buscas.BUSCAR_NOVA_NUMERACAO(St, "tb05Caixa", "Numeracao")
        Dim Codigo As String = "CX" & Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Numeracao, 10)
        Dim Sql As String = "INSERT INTO tb05Caixa (Numeracao, CodigoCaixa, DataRegistoDiario, NumeroTurno, HoraAbertura, HoraFecho, SaldoInicialNaCaixa, SaldoInicialNoBanco, " &
                            "SaldoFinalNaCaixa, SaldoFinalNoBanco, UsernameAbertura, UsernameFecho) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        BaseDaCaixa.EXECUTAR(Sql, Numeracao, Codigo, Data50.Date, NumeroTurno50, HoraAbertura50, HoraFecho50, SaldoNaCaixa50, SaldoNoBanco50,
                             SaldoNaCaixa50, SaldoNoBanco50, UsernameAbertura50, UsernameFecho50)
        Return Codigo
    End Function

    ''' <summary>
    ''' The latest till of a day before Data50, or "Vazio".
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_DA_CAIXA_DE_ONTEM(Data50 As Date) As String
        Return BaseDaCaixa.LER_CODIGO("SELECT CodigoCaixa FROM tb05Caixa WHERE DataRegistoDiario < ? ORDER BY DataRegistoDiario DESC, Numeracao DESC", Data50.Date)
    End Function

    ''' <summary>
    ''' The latest till of Data50, or "Vazio".
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_DA_CAIXA_DO_DIA(Data50 As Date) As String
        Return BaseDaCaixa.LER_CODIGO("SELECT CodigoCaixa FROM tb05Caixa WHERE DataRegistoDiario = ? ORDER BY Numeracao DESC", Data50.Date)
    End Function

    Public Shared Function BUSCAR_CAIXA_POR_CODIGO(CodigoCaixa50 As String) As Caixa
        Dim Conexao As New OleDbConnection(Navegacao.BUSCAR_STRING_DE_CONEXAO())
        Dim Comando As New OleDbCommand("SELECT CodigoCaixa, DataRegistoDiario, SaldoFinalNaCaixa, SaldoFinalNoBanco FROM tb05Caixa WHERE CodigoCaixa = ?", Conexao)
        Comando.Parameters.AddWithValue("?", If(CodigoCaixa50, ""))
        Conexao.Open()
        Dim Leitor As OleDbDataReader = Comando.ExecuteReader()
        Dim Resultado As New Caixa
        If Leitor.Read() Then
            Resultado.CodigoCaixa = Leitor(0).ToString
            Resultado.DataRegistoDiario = CDate(Leitor(1))
            Resultado.Saldo_Final_na_Caixa = CDbl(Leitor(2))
            Resultado.Saldo_Final_no_Banco = CDbl(Leitor(3))
            Resultado.Saldo_Final_Total = Resultado.Saldo_Final_na_Caixa + Resultado.Saldo_Final_no_Banco
        End If
        Conexao.Close()
        Return Resultado
    End Function
End Class

''' <summary>
''' One operator's shift inside the day's till (tb05CaixaIndividual): opening amount, state and
''' closing amount.
''' </summary>
Public Class CaixaIndividual
    Public Property CodigoCaixaIndividual As String = "Vazio"
    Public Property CodigoCaixa As String = "Vazio"
    Public Property Username As String
    Public Property DataRegistoDiario As Date
    Public Property ValorInicial As Double
    Public Property ValorFinal As Double
    Public Property EstaAberto As Boolean

    ''' <summary>
    ''' Opens the operator's shift for the day with the amount in the drawer. Returns its code,
    ''' or "Vazio" when the amount is no number or the day has no till.
    ''' </summary>
    Public Shared Function ADICIONAR1(Username50 As String, Data50 As Date, ValorInicial50 As String) As String
        If Not IsNumeric(ValorInicial50) Then Return "Vazio"
        Dim ValorInicial As Double = CDbl(ValorInicial50)
        Dim CodigoCaixaGeral As String = Caixa.BUSCAR_CODIGO_DA_CAIXA_DO_DIA(Data50)
        If UCase(CodigoCaixaGeral) = "VAZIO" Then Return "Vazio"

        Dim St As String = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Dim Numeracao As Integer = Buscas.BUSCAR_NOVA_NUMERACAO(St, "tb05CaixaIndividual", "Numeracao")
        Dim Codigo As String = "CI" & Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Numeracao, 10)
        Dim Sql As String = "INSERT INTO tb05CaixaIndividual (Numeracao, CodigoCaixaIndividual, CodigoCaixa, DataRegistoDiario, Username, ValorInicial, ValorFinal, EstaAberto, HoraAbertura, HoraFecho) " &
                            "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        BaseDaCaixa.EXECUTAR(Sql, Numeracao, Codigo, CodigoCaixaGeral, Data50.Date, Username50, ValorInicial, ValorInicial, True, Now.ToString("HH:mm:ss"), "")
        CARREGAR_ESTADO_DA_MINHA_CAIXA(Username50, Data50)
        Return Codigo
    End Function

    Public Shared Function BUSCAR_CAIXA_POR_CODIGO_CAIXA_INDIVIDUAL(CodigoCaixaIndividual50 As String) As CaixaIndividual
        Return LER(" WHERE CodigoCaixaIndividual = ?", CodigoCaixaIndividual50)
    End Function

    ''' <summary>
    ''' The operator's latest shift of the day; its code stays "Vazio" when there is none.
    ''' </summary>
    Public Shared Function BUSCAR_CAIXA_DO_UTILIZADOR(Username50 As String, Data50 As Date) As CaixaIndividual
        Return LER(" WHERE Username = ? AND DataRegistoDiario = ? ORDER BY Numeracao DESC", Username50, Data50.Date)
    End Function

    ''' <summary>
    ''' Puts the operator's shift of the day into the session (Navegacao), as the screens read it.
    ''' </summary>
    Public Shared Sub CARREGAR_ESTADO_DA_MINHA_CAIXA(Username50 As String, Data50 As Date)
        Dim Minha As CaixaIndividual = BUSCAR_CAIXA_DO_UTILIZADOR(Username50, Data50)
        Navegacao.ExisteMinhaCaixaIndividual = UCase(Minha.CodigoCaixaIndividual) <> "VAZIO"
        Navegacao.CodigocaixaIndividual = Minha.CodigoCaixaIndividual
        Navegacao.CodigocaixaGaeral = Caixa.BUSCAR_CODIGO_DA_CAIXA_DO_DIA(Data50)
        Navegacao.EstadoDaCaixaEN = Minha.EstaAberto
        Navegacao.CaixaAbertaa = Minha.EstaAberto
        Navegacao.MinhaCaixaEstaAbertaEN = Minha.EstaAberto
        Navegacao.EstadoDaMinhaCaixaPT = If(Navegacao.ExisteMinhaCaixaIndividual, If(Minha.EstaAberto, "Aberto", "Fechado"), "Nenhum")
    End Sub

    Private Shared Function LER(Where50 As String, ParamArray Valores50() As Object) As CaixaIndividual
        Dim Conexao As New OleDbConnection(Navegacao.BUSCAR_STRING_DE_CONEXAO())
        Dim Comando As New OleDbCommand("SELECT CodigoCaixaIndividual, CodigoCaixa, Username, DataRegistoDiario, ValorInicial, ValorFinal, EstaAberto FROM tb05CaixaIndividual" & Where50, Conexao)
        For Each Valor In Valores50
            Comando.Parameters.AddWithValue("?", If(Valor, ""))
        Next
        Conexao.Open()
        Dim Leitor As OleDbDataReader = Comando.ExecuteReader()
        Dim Resultado As New CaixaIndividual
        If Leitor.Read() Then
            Resultado.CodigoCaixaIndividual = Leitor(0).ToString
            Resultado.CodigoCaixa = Leitor(1).ToString
            Resultado.Username = Leitor(2).ToString
            Resultado.DataRegistoDiario = CDate(Leitor(3))
            Resultado.ValorInicial = CDbl(Leitor(4))
            Resultado.ValorFinal = CDbl(Leitor(5))
            Resultado.EstaAberto = CBool(Leitor(6))
        End If
        Conexao.Close()
        Return Resultado
    End Function
End Class

''' <summary>
''' Closing a shift: FrmFechoDeTURNO "CONFIRMAR".
''' </summary>
Public Class CaixaIndividualNovo
    ''' <summary>
    ''' Closes the shift with what it took in (MinhaCaixaDinamica) and adds its cash and bank
    ''' takings to the day's till balances.
    ''' </summary>
    Public Shared Function ENCERRAR_CAIXA_E_ACTUALIZAR_SALDO(CodigoCaixaIndividual50 As String) As Boolean
        Dim Minha As CaixaIndividual = CaixaIndividual.BUSCAR_CAIXA_POR_CODIGO_CAIXA_INDIVIDUAL(CodigoCaixaIndividual50)
        If UCase(Minha.CodigoCaixaIndividual) = "VAZIO" Or Minha.EstaAberto = False Then Return False
        Dim Movimento As New MinhaCaixaDinamica(CodigoCaixaIndividual50)

        Dim Fechou As Integer = BaseDaCaixa.EXECUTAR("UPDATE tb05CaixaIndividual SET EstaAberto = ?, ValorFinal = ?, HoraFecho = ? WHERE CodigoCaixaIndividual = ?",
                                                     False, CDbl(Movimento.ValorFinal), Now.ToString("HH:mm:ss"), CodigoCaixaIndividual50)
        BaseDaCaixa.EXECUTAR("UPDATE tb05Caixa SET SaldoFinalNaCaixa = SaldoFinalNaCaixa + ?, SaldoFinalNoBanco = SaldoFinalNoBanco + ?, HoraFecho = ?, UsernameFecho = ? WHERE CodigoCaixa = ?",
                             CDbl(Movimento.ValorRecebidoNaCaixa), CDbl(Movimento.ValorRecebidoNoBanco), Now.ToString("HH:mm:ss"), Minha.Username, Minha.CodigoCaixa)
        CaixaIndividual.CARREGAR_ESTADO_DA_MINHA_CAIXA(Minha.Username, Minha.DataRegistoDiario)
        Return Fechou = 1
    End Function

    ''' <summary>
    ''' Opens again a shift closed today.
    ''' </summary>
    Public Shared Function REABRIR_CAIXA(CodigoCaixaIndividual50 As String) As Boolean
        Return BaseDaCaixa.EXECUTAR("UPDATE tb05CaixaIndividual SET EstaAberto = ?, HoraFecho = ? WHERE CodigoCaixaIndividual = ?", True, "", CodigoCaixaIndividual50) = 1
    End Function
End Class

Friend Class BaseDaCaixa
    Shared Function EXECUTAR(Sql50 As String, ParamArray Valores50() As Object) As Integer
        Dim Conexao As New OleDbConnection(Navegacao.BUSCAR_STRING_DE_CONEXAO())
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

    Shared Function LER_CODIGO(Sql50 As String, Valor50 As Object) As String
        Dim Conexao As New OleDbConnection(Navegacao.BUSCAR_STRING_DE_CONEXAO())
        Dim Comando As New OleDbCommand(Sql50, Conexao)
        Comando.Parameters.AddWithValue("?", Valor50)
        Conexao.Open()
        Dim Codigo As Object = Comando.ExecuteScalar()
        Conexao.Close()
        Return If(Codigo Is Nothing OrElse IsDBNull(Codigo), "Vazio", Codigo.ToString)
    End Function
End Class

''' <summary>
''' Opening, reopening and leaving: the Caixa menu of the VD / PS screens and FzInicioFacturacao.
''' </summary>
Public Module ControladorDeCaixa

    ''' <summary>
    ''' Opens the day's journal and till when the day has none, then asks the operator for the
    ''' amount in the drawer (FrmCaixaAbertura), which opens the shift.
    ''' </summary>
    Public Sub ABRIR_NOVO_TURNO_AGORA1(Username50 As String, Data50 As Date, DataDoFlashback50 As Boolean)
        If UCase(Caixa.BUSCAR_CODIGO_DA_CAIXA_DO_DIA(Data50)) = "VAZIO" Then
            If Diario.ADICIONAR_DIARIO_INCLUIR_CAIXA_GERAL1(Username50, Data50, True) = False Then Exit Sub
        End If

        Dim Minha As CaixaIndividual = CaixaIndividual.BUSCAR_CAIXA_DO_UTILIZADOR(Username50, Data50)
        If UCase(Minha.CodigoCaixaIndividual) <> "VAZIO" Then
            If Minha.EstaAberto Then
                MessageBox.Show("O seu turno de hoje já está aberto!", "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                A_MINHA_CAIXA_JA_FOI_FECHADA(Username50)
            End If
        Else
            Dim Abertura As New FrmCaixaAbertura
            Abertura.ShowDialog()
        End If
        CaixaIndividual.CARREGAR_ESTADO_DA_MINHA_CAIXA(Username50, Data50)
    End Sub

    ''' <summary>
    ''' Today's shift was closed: the operator may open it again.
    ''' </summary>
    Public Sub A_MINHA_CAIXA_JA_FOI_FECHADA(Username50 As String)
        Dim Minha As CaixaIndividual = CaixaIndividual.BUSCAR_CAIXA_DO_UTILIZADOR(Username50, Now.Date)
        Dim Pergunta As String = "O seu turno de hoje já foi encerrado!" & vbNewLine & vbNewLine & "Deseja reabri-lo?"
        If MessageBox.Show(Pergunta, "JALNEVAN/Notificação", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            CaixaIndividualNovo.REABRIR_CAIXA(Minha.CodigoCaixaIndividual)
        End If
        CaixaIndividual.CARREGAR_ESTADO_DA_MINHA_CAIXA(Username50, Now.Date)
    End Sub

    Public Sub SAIR_DO_APLICATIVO()
        Application.Exit()
    End Sub

    Public Sub REINICIAR_DO_APLICATIVO()
        Application.Restart()
    End Sub
End Module
