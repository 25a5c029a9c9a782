' Records, annuls and queries rows of tb01MovimentosDoCliente, keyed by client code, through OLE
' DB. The two CRIAR_ methods feed the shared ADICIONAR. ADICIONAR gets debit and credit from
' AnalizaDebitoCredito, the opening balance from SaldoCliente1 and a new number from Buscas, then
' inserts one row whose final balance is the opening balance plus credit minus debit. Instance
' methods use the connection string kept by the constructor, while shared methods take it as St50.
' Each query binds its ? placeholders by position through ADICIONAR_PARAMETRO, so the order of
' those calls must follow the order of the placeholders in the SQL text.
Imports System.Data.OleDb
Imports Torvalor.JalviZa
Public Class MovimentoDoCliente

    ''' <summary>
    ''' Only LISTAR_MOVIMENTOS sets this, to the row's 1-based position in the result; objects from
    ''' BUSCAR_UM_MOVIMENTO keep the default 0.
    ''' </summary>
    Public Property Numero As Integer
    Public Property CodigoMovimento As String
    Public Property TipoEntidade As String
    Public Property CodigoCliente As String
    Public Property TipoMovimento As String
    Public Property CodigoTipoDocumento As String 'O client vai pagar este "Codigo do tipo de documento" com a quantia "ValorMovimento"

    Public Property CodigoDocOrigem As String 'O client vai pagar um documento Cod "CodigoDocOrigem" com a quantia "ValorMovimento"
    Public Property ValorMovimento As Double

    Public Property DataRegistoDiario As Date
    ''' <summary>
    ''' Kept as text; when loaded from the reader, the stored date-time is converted to its string
    ''' form on assignment.
    ''' </summary>
    Public Property DataHoraRegisto As String
    Public Property NomeDeUsuario As String
    Public Property SaldoInicial As Double
    ''' <summary>
    ''' Equals credit minus debit for the row, and SaldoFinal equals SaldoInicial plus this value.
    ''' </summary>
    Public Property SaldoDoMovimento As Double
    Public Property SaldoFinal As Double
    ''' <summary>
    ''' ADICIONAR inserts new rows with False and "Nenhum motivo"; only ANULAR_MOVIMENTO_DO_CLIENTE
    ''' changes them.
    ''' </summary>
    Public Property FoiAnulado As Boolean
    Public Property MotivoAnulacao As String


    Private Property String_de_conexao_local80 As String 'Este Nome_Tabela_Fornecedor_ou_Cliente50 é o nome da tabela que se deve utilizar (Ex: "Fornecedor" ou "Cliente").

    ''' <summary>
    ''' Stores the connection string that every instance method opens; the shared methods ignore it
    ''' and use their own St50.
    ''' </summary>
    Sub New(String_de_conexao_local50 As String, Nome_Tabela_Fornecedor_ou_Cliente50 As String)
        Me.String_de_conexao_local80 = String_de_conexao_local50
    End Sub


    ''' <summary>
    ''' Inserts a movement with the sale and advance amounts and the fiscal flag set to True. It
    ''' returns the new movement code, or shows an error box and returns the empty string when
    ''' ADICIONAR gives "", so callers should test for "".
    ''' </summary>
    Function CRIAR_MOVIMENTO_FINANCEIRO_DO_CLIENTE88880(St50 As String,
                                                 IdCli50 As String,
                                                 TipoMovimento50 As String,
                                                 IdTipoDoc50 As String,
                                                 IdDocAGT50 As String,
                                                 ValorVenda50 As Double,
                                                 ValorAdiantamento50 As Double,
                                                 Username50 As String) As String

        Dim EsteRegistoEhFinancieto80 As Boolean = True
        Dim NomeEntidade50 As String = "Cliente"
        Dim Codigo As String = ADICIONAR(St50, IdCli50, NomeEntidade50, TipoMovimento50, IdTipoDoc50, IdDocAGT50, ValorVenda50, ValorAdiantamento50, Username50, EsteRegistoEhFinancieto80)
        If Codigo <> "" Then
            Return Codigo
        Else
            Dim Notificacao80 As String = "Falha: A operação não foi bem sucedida!" + vbNewLine + "Reveja os dado e tente novamente."
            MessageBox.Show(Notificacao80, "SIGENTA/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        Return Codigo
    End Function

    ''' <summary>
    ''' Same path as the financial variant, but passes zero amounts and the fiscal flag False. Any
    ''' debit, credit and balance change therefore comes from what AnalizaDebitoCredito yields for
    ''' zeros.
    ''' </summary>
    Function CRIAR_MOVIMENTO_GERAL_DO_CLIENTE88880(St50 As String,
                                                IdCli50 As String,
                                                TipoMovimento50 As String,
                                                IdTipoDoc50 As String,
                                                IdDocAGT50 As String,
                                                Username50 As String) As String

        Dim EsteRegistoEhFinancieto80 As Boolean = False
        Dim ValorVenda50 As Double = 0
        Dim ValorAdiantamento50 As Double = 0
        Dim NomeEntidade50 As String = "Cliente"


        Dim tft As New MovimentoDoCliente(St50, NomeEntidade50)

        Dim Codigo As String = ADICIONAR(St50, IdCli50, NomeEntidade50, TipoMovimento50, IdTipoDoc50, IdDocAGT50, ValorVenda50, ValorAdiantamento50, Username50, EsteRegistoEhFinancieto80)
        If Codigo <> "" Then
            Return Codigo
        Else
            Dim Notificacao80 As String = "Falha: A operação não foi bem sucedida!" + vbNewLine + "Reveja os dado e tente novamente."
            MessageBox.Show(Notificacao80, "SIGENTA/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        Return Codigo
    End Function

    ''' <summary>
    ''' Every value is bound as a string, and Nothing becomes "" rather than DBNull, so a missing
    ''' argument is stored as an empty text value.
    ''' </summary>
    Private Shared Sub ADICIONAR_PARAMETRO(comm As OleDbCommand, Valor50 As String)
        comm.Parameters.AddWithValue("?", If(Valor50, ""))
    End Sub

    ''' <summary>
    ''' Builds and runs the single INSERT for a new movement and returns its "MOV" code. The balance
    ''' is derived from the client's current SaldoFinal at call time, so calls for one client must
    ''' run one after another for the running balance to chain.
    ''' </summary>
    Shared Function ADICIONAR(St50 As String,
                              CIdCli50 As String,
                              NomeEntidade50 As String,
                              TipoMov50 As String,
                              IdTipoDoc50 As String,
                              CodigoDocumentoAGT50 As String,
                              ValoMovimento50 As String,
                              ValorAdiantamento50 As Double,
                              Username50 As String,
                              EsteRegistoEhFiscal50 As Boolean) As String

        ' ValoMovimento50 is a String here; the Double passed by the CRIAR_ methods is converted
        ' to text at the call and later bound as the ValorMovimento parameter.
        Dim Analizador As New AnalizaDebitoCredito(IdTipoDoc50, ValoMovimento50, ValorAdiantamento50)
        Dim ValorDebito50 As Double = Analizador.ValorDebito
        Dim ValorCredito50 As Double = Analizador.ValorCrdito
        Dim SaldoDoMovimento As Double = ValorCredito50 - ValorDebito50

        Dim NaoFoiAnulado50 As Boolean = False
        Dim SemMotivoDeAnulacao50 As String = "Nenhum motivo"
        Dim Saldo As New SaldoCliente1(St50, CIdCli50)
        Dim SaldoInicial50 As Double = Saldo.SaldoFinal
        Dim SaldoFinal50 As Double = SaldoInicial50 + SaldoDoMovimento
        ' The same number fills the Numeracao column and forms the movement code, so both stay in
        ' step.
        Dim Numeracao50 As Integer = Buscas.BUSCAR_NOVA_NUMERACAO(St50, "tb01MovimentosDoCliente", "Numeracao")

        Dim Cod50 = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Numeracao50, 6)
        ' The code is "MOV" followed by whatever string the converter returns for the number with
        ' length argument 6.
        Dim CodigoMovimento50 = "MOV" & Cod50 'Este é o nomero interno de cada documento

        Dim DataRegistoDiario50 As Date = Now.Date
        Dim DataHoraRegisto50 As Date = Now

        ' Using disposes the connection even when Open or ExecuteReader throws; the explicit Close
        ' before returning just ends it earlier.
        Using cw As New OleDbConnection
        Dim comm As New OleDbCommand
        Dim CampoDaNumeracao50 As String
        Dim TiposDeParamentros50 As String
        Dim ValoresDosCampos50 As String
        Dim ValorDosParamentros50 As String

        Dim Comando As String
        cw.ConnectionString = St50
        cw.Open()

        'Ir adicionar os dados aS tB01
        'CRIAR UM MOVIMENTO
        CampoDaNumeracao50 = "Numeracao,"
        TiposDeParamentros50 = "CodigoMovimento, CodigoCliente, TipoEntidade, TipoMovimento, CodigoTipoDocumento, ValorMovimento,"
        ValoresDosCampos50 = "DataRegistoDiario, DataHoraRegisto, NomeDeUsuario, SaldoInicial, SaldoFinal, CodigoDoDocumento, Excluido, Padrao, EsteRegistoEhFiscal, ValorDebito, ValorCredito, SaldoDoMovimento, FoiAnulado, MotivoDaAnulacao"

        ' Only seven values are ? placeholders: client, entity, movement type, document type,
        ' amount, user and document code. Dates, balances and flags are written into the SQL text
        ' as their string form.
        ValorDosParamentros50 = Numeracao50 & ", '" & CodigoMovimento50 & "', ?,"
        ValorDosParamentros50 += "?, ?, ?, ?,"
        ValorDosParamentros50 += "'" & DataRegistoDiario50 & "', '" & DataHoraRegisto50 & "', ?, '" & SaldoInicial50 & "', '" & SaldoFinal50 & "',"
        ' Booleans concatenate as True or False. Every new row gets Excluido False, Padrao False
        ' and FoiAnulado False, and only the fiscal flag varies.
        ValorDosParamentros50 += "?, False, False, " & EsteRegistoEhFiscal50 & ", '" & ValorDebito50 & "', '" & ValorCredito50 & "','" & SaldoDoMovimento & "', " & NaoFoiAnulado50 & ", '" & SemMotivoDeAnulacao50 & "'"

        Comando = CampoDaNumeracao50 & TiposDeParamentros50 & ValoresDosCampos50
        Dim respconArm50 As String = ValorDosParamentros50

        Dim Resposta50 As String = "INSERT INTO tb01MovimentosDoCliente (" & Comando & ") VALUES (" & respconArm50 & ")"

        comm.CommandText = Resposta50
        comm.CommandType = CommandType.Text
        comm.Connection = cw
        ' This order must match the seven placeholders in the VALUES list. Swapping two calls
        ' would store, for example, the user name in TipoEntidade without any error.
        ADICIONAR_PARAMETRO(comm, CIdCli50)
        ADICIONAR_PARAMETRO(comm, NomeEntidade50)
        ADICIONAR_PARAMETRO(comm, TipoMov50)
        ADICIONAR_PARAMETRO(comm, IdTipoDoc50)
        ADICIONAR_PARAMETRO(comm, ValoMovimento50)
        ADICIONAR_PARAMETRO(comm, Username50)
        ADICIONAR_PARAMETRO(comm, CodigoDocumentoAGT50)
        Dim r3 As OleDbDataReader = comm.ExecuteReader()
        cw.Close()

        ' The code is returned once ExecuteReader completes; a failed insert surfaces as an
        ' exception, not as an empty code.
        Return CodigoMovimento50
        End Using
    End Function


    ''' <summary>
    ''' Marks a movement as annulled and stores the comment as its reason. The row is updated, not
    ''' deleted, so it still appears in lists and counts.
    ''' </summary>
    Function ANULAR_MOVIMENTO_DO_CLIENTE(CodigoMovimento50 As String, Comentario50 As String) As Boolean

        Dim FoiAnulado80 As Boolean = True

        Using cw As New OleDbConnection
        Dim Comando As New OleDbCommand
        cw.ConnectionString = String_de_conexao_local80
        cw.Open()
        Dim r As OleDbDataReader
        Dim Comando_sql As String = ""
        ' FoiAnulado80 is fixed to True, so this SET always writes True.
        Dim ValoresDosCampos_sql As String = "FoiAnulado = " & FoiAnulado80 & ","
        Dim ValoresDosCampos_sql2 As String = "MotivoDaAnulacao = ?"
        Dim ValoresDosCampos_sql_Consolidados As String
        Dim ValorDosParamentros4 As String = " WHERE CodigoMovimento = ?"

        ValoresDosCampos_sql_Consolidados = Comando_sql & ValoresDosCampos_sql & ValoresDosCampos_sql2

        Dim Resposta50 As String = "UPDATE tb01MovimentosDoCliente SET " & ValoresDosCampos_sql_Consolidados & ValorDosParamentros4 & ""
        Comando.CommandText = Resposta50
        Comando.CommandType = CommandType.Text
        Comando.Connection = cw
        ' The comment binds first because MotivoDaAnulacao = ? comes before WHERE CodigoMovimento
        ' = ? in the SQL.
        ADICIONAR_PARAMETRO(Comando, Comentario50)
        ADICIONAR_PARAMETRO(Comando, CodigoMovimento50)

        r = Comando.ExecuteReader()
        ' RecordsAffected gives the number of rows the UPDATE changed. An unknown code gives 0.
        Dim Executado As Integer = r.RecordsAffected
        cw.Close()

        ' Only exactly one changed row counts as success. An unknown code returns False, and so do
        ' duplicated codes, even though those rows were still updated.
        If Executado = 1 Then
            Return True
        Else
            Return False
        End If
        End Using
    End Function

    ''' <summary>
    ''' Returns one movement of the given client. The entity name is only handed to the new object's
    ''' constructor.
    ''' </summary>
    Function BUSCAR_UM_MOVIMENTO(NomeEntidade50 As String, Codigo_dO_Cliente50 As String) As MovimentoDoCliente

        Using cw As New OleDbConnection
        Dim comm As New OleDbCommand
        cw.ConnectionString = String_de_conexao_local80
        cw.Open()
        Dim r As OleDbDataReader
        Dim Esquerdo50 As String = "E.CodigoMovimento, E.CodigoCliente,"
        Dim Esquerdo51 As String = "E.TipoEntidade, E.TipoMovimento, E.CodigoTipoDocumento, E.ValorMovimento,"
        Dim Esquerdo52 As String = "E.DataRegistoDiario, E.DataHoraRegisto, E.NomeDeUsuario, E.SaldoInicial,"
        Dim Esquerdo54 As String = "E.SaldoFinal, E.SaldoDoMovimento, E.CodigoDoDocumento, E.FoiAnulado, E.MotivoDaAnulacao"

        Dim Esquerdo_GeraL As String = Esquerdo50 & Esquerdo51 & Esquerdo52 & Esquerdo54
        Dim ValorDosParamentros4 As String = ""
        ' Filters on the client alone, with no Excluido test and no ORDER BY. With several
        ' movements, the one returned is simply the first row the provider yields.
        Dim ValorDosParamentros As String = "E.CodigoCliente = ?"
        Dim ValorDosParamentros1 As String = " WHERE " & ValorDosParamentros4 & ValorDosParamentros & ""


        Dim SAIR As String = "tb01MovimentosDoCliente as E"
        Dim Resposta50 As String = "SELECT " & Esquerdo_GeraL & " FROM " & SAIR & ValorDosParamentros1 & ""

        comm.CommandText = Resposta50
        comm.CommandType = CommandType.Text
        comm.Connection = cw
        ADICIONAR_PARAMETRO(comm, Codigo_dO_Cliente50)
        r = comm.ExecuteReader()
        ' If the client has no movement, Read returns False and the index access below throws
        ' instead of returning Nothing.
        r.Read()
        Dim MovimentoDoClient50 As New MovimentoDoCliente(String_de_conexao_local80, NomeEntidade50)

        MovimentoDoClient50.CodigoMovimento = r(0)
        MovimentoDoClient50.CodigoCliente = r(1)
        MovimentoDoClient50.TipoEntidade = r(2)
        MovimentoDoClient50.TipoMovimento = r(3)
        MovimentoDoClient50.CodigoTipoDocumento = r(4)
        MovimentoDoClient50.ValorMovimento = r(5)

        MovimentoDoClient50.DataRegistoDiario = r(6)
        MovimentoDoClient50.DataHoraRegisto = r(7)
        MovimentoDoClient50.NomeDeUsuario = r(8)
        MovimentoDoClient50.SaldoInicial = r(9)
        MovimentoDoClient50.SaldoFinal = r(10)
        MovimentoDoClient50.SaldoDoMovimento = r(11)
        ' Column 12 is CodigoDoDocumento and lands in CodigoDocOrigem. A DBNull in any of these
        ' columns would fail its assignment.
        MovimentoDoClient50.CodigoDocOrigem = r(12)
        MovimentoDoClient50.FoiAnulado = r(13)
        MovimentoDoClient50.MotivoAnulacao = r(14)

        cw.Close()
        Return MovimentoDoClient50
        End Using
    End Function

    ''' <summary>
    ''' Returns all non-excluded movements of a client in the order the provider reads them, each
    ''' tagged with its position.
    ''' </summary>
    Function LISTAR_MOVIMENTOS(NOME_DA_ENTIDADE As String, cODIGO_DO_cLIENTE50 As String) As List(Of MovimentoDoCliente)
        Using cw As New OleDbConnection
        Dim comm As New OleDbCommand
        cw.ConnectionString = String_de_conexao_local80
        cw.Open()
        Dim r As OleDbDataReader

        Dim Esquerdo50 As String = "E.CodigoMovimento, E.CodigoCliente, E.TipoEntidade, E.TipoMovimento, E.CodigoTipoDocumento, E.ValorMovimento, E.DataRegistoDiario, E.DataHoraRegisto, E.NomeDeUsuario, E.SaldoInicial, E.SaldoFinal, E.SaldoDoMovimento, E.CodigoDoDocumento, E.FoiAnulado, E.MotivoDaAnulacao"
        Dim ValorDosParamentros4 As String = ""
        ' Unlike BUSCAR_UM_MOVIMENTO and the COUNT queries, this one skips rows whose Excluido is
        ' True; annulled rows are still listed.
        Dim ValorDosParamentros As String = "E.CodigoCliente = ? and E.Excluido = False"
        Dim ValorDosParamentros1 As String = " WHERE " & ValorDosParamentros4 & ValorDosParamentros & ""


        Dim SAIR As String = "tb01MovimentosDoCliente as E"
        Dim Resposta50 As String = "SELECT " & Esquerdo50 & " FROM " & SAIR & ValorDosParamentros1 & ""

        comm.CommandText = Resposta50
        comm.CommandType = CommandType.Text
        comm.Connection = cw
        ADICIONAR_PARAMETRO(comm, cODIGO_DO_cLIENTE50)
        r = comm.ExecuteReader()

        Dim ListaGeral As New List(Of MovimentoDoCliente)
        Dim HAHA2 As Integer
        Dim TFT As MovimentoDoCliente
        HAHA2 = 0

        ' A client with no matching rows gives an empty list, not Nothing.
        Do While r.Read()
            HAHA2 += 1
            TFT = New MovimentoDoCliente(String_de_conexao_local80, NOME_DA_ENTIDADE)
            ' Each row is mapped directly, in the same column order as BUSCAR_UM_MOVIMENTO.
            TFT.CodigoMovimento = r(0)
            TFT.CodigoCliente = r(1)
            TFT.TipoEntidade = r(2)
            TFT.TipoMovimento = r(3)
            TFT.CodigoTipoDocumento = r(4)
            TFT.ValorMovimento = r(5)
            TFT.DataRegistoDiario = r(6)
            TFT.DataHoraRegisto = r(7)
            TFT.NomeDeUsuario = r(8)
            TFT.SaldoInicial = r(9)
            TFT.SaldoFinal = r(10)
            TFT.SaldoDoMovimento = r(11)
            TFT.CodigoDocOrigem = r(12)
            TFT.FoiAnulado = r(13)
            TFT.MotivoAnulacao = r(14)
            ' Numero is the running count of rows read, so the first item gets 1. It is not the
            ' stored Numeracao.
            TFT.Numero = HAHA2
            ListaGeral.Add(TFT)
        Loop

        cw.Close()
        Return ListaGeral
        End Using
    End Function

    ''' <summary>
    ''' Counts every row of the client, including excluded and annulled ones, so it can be True
    ''' while LISTAR_MOVIMENTOS returns an empty list.
    ''' </summary>
    Function EXISTE_ALGUM_MOVIMENTO_DESTE_CLIENTE(Codigo_dO_Cliente50 As String) As Boolean
        Using cw As New OleDbConnection
        Dim comm As New OleDbCommand
        cw.ConnectionString = String_de_conexao_local80
        cw.Open()
        Dim r As OleDbDataReader
        Dim ValorDosParamentros As String = " WHERE CodigoCliente = ?"
        Dim Resposta50 As String = "SELECT COUNT(CodigoMovimento) FROM tb01MovimentosDoCliente" & ValorDosParamentros & ""

        comm.CommandText = Resposta50
        comm.CommandType = CommandType.Text
        comm.Connection = cw
        ADICIONAR_PARAMETRO(comm, Codigo_dO_Cliente50)

        r = comm.ExecuteReader()
        ' COUNT always returns one row, so Read succeeds and r(0) is 0 when nothing matches.
        r.Read()
        Dim Conta50 As Integer = CInt(r(0))
        cw.Close()

        Dim Existe_sim50 As Boolean = Conta50 > 0
        Return Existe_sim50
        End Using
    End Function


    ''' <summary>
    ''' Shared check on the client and document pair. True means at least one movement already links
    ''' this client to that document code.
    ''' </summary>
    Shared Function ESTE_DOCUMENTO_ESTA_NESTA_TABELA(St50 As String, IdCliente50 As String, IdDocumentoAGT50 As String) As Boolean
        Using cw As New OleDbConnection
        Dim comm As New OleDbCommand
        cw.ConnectionString = St50
        cw.Open()
        Dim r As OleDbDataReader
        Dim ValorDosParamentros As String = " WHERE CodigoCliente = ? AND CodigoDoDocumento = ?"
        Dim Resposta50 As String = "SELECT COUNT(CodigoMovimento) FROM tb01MovimentosDoCliente" & ValorDosParamentros & ""

        comm.CommandText = Resposta50
        comm.CommandType = CommandType.Text
        comm.Connection = cw
        ADICIONAR_PARAMETRO(comm, IdCliente50)
        ADICIONAR_PARAMETRO(comm, IdDocumentoAGT50)

        r = comm.ExecuteReader()
        r.Read()
        Dim Conta50 As Integer = CInt(r(0))
        cw.Close()

        Dim Existe_sim50 As Boolean = Conta50 > 0
        Return Existe_sim50
        End Using
    End Function

    ''' <summary>
    ''' Checks the pair of document type and document code, whatever the client. The parameters
    ''' arrive in the order document then type.
    ''' </summary>
    Function EXISTE_ALGUM_MOVIMENTO_DESTE_DOCUMENTO(IdDocAGT50 As String, IdTipoDoc50 As String) As Boolean
        Using cw As New OleDbConnection
        Dim comm As New OleDbCommand
        cw.ConnectionString = String_de_conexao_local80
        cw.Open()
        Dim r As OleDbDataReader
        Dim ValorDosParamentros As String = " WHERE CodigoTipoDocumento = ? AND CodigoDoDocumento = ?"
        Dim Resposta50 As String = "SELECT COUNT(CodigoMovimento) FROM tb01MovimentosDoCliente" & ValorDosParamentros & ""

        comm.CommandText = Resposta50
        comm.CommandType = CommandType.Text
        comm.Connection = cw
        ' Type binds first because CodigoTipoDocumento = ? precedes CodigoDoDocumento = ? in the
        ' WHERE clause, the reverse of the parameter list.
        ADICIONAR_PARAMETRO(comm, IdTipoDoc50)
        ADICIONAR_PARAMETRO(comm, IdDocAGT50)

        r = comm.ExecuteReader()
        r.Read()
        Dim Conta50 As Integer = CInt(r(0))
        cw.Close()

        Dim Existe_sim50 As Boolean = Conta50 > 0
        Return Existe_sim50
        End Using
    End Function


    ''' <summary>
    ''' Returns the movement code for a document type and code pair. Calling
    ''' EXISTE_ALGUM_MOVIMENTO_DESTE_DOCUMENTO first avoids the no-row case.
    ''' </summary>
    Function BUSCAR_CODIGO_MOVIMENTO_DESTE_DOCUMENTO(IdDocAGT50 As String, IdTipoDoc50 As String) As String
        Using cw As New OleDbConnection
        Dim comm As New OleDbCommand
        cw.ConnectionString = String_de_conexao_local80
        cw.Open()
        Dim r As OleDbDataReader
        Dim ValorDosParamentros As String = " WHERE CodigoTipoDocumento = ? AND CodigoDoDocumento = ?"
        Dim Resposta50 As String = "SELECT CodigoMovimento FROM tb01MovimentosDoCliente" & ValorDosParamentros & ""

        comm.CommandText = Resposta50
        comm.CommandType = CommandType.Text
        comm.Connection = cw
        ADICIONAR_PARAMETRO(comm, IdTipoDoc50)
        ADICIONAR_PARAMETRO(comm, IdDocAGT50)

        r = comm.ExecuteReader()
        ' With no match, Read returns False and r(0) throws; with several matches, the first row
        ' read supplies the code.
        r.Read()
        Dim Conta50 As String = r(0)
        cw.Close()

        Return Conta50
        End Using
    End Function


End Class
