' Reads and updates a customer's movement records in the tb01MovimentosDoCliente table through OLE
' DB, and maps each row onto an instance of this same class. An instance keeps its connection
' string in String_de_conexao_local80. Each method that queries opens its own connection from that
' string, runs one parameterised command and closes it again. The two CRIAR methods build a fresh
' instance on the string they are given and hand the work to ADICIONAR8888, showing an error box
' when the result is empty. Lookups, counts and cancelling key on a customer code, a movement code
' or a document type and number pair.
Imports System.Data.OleDb
Public Class MovimentoDoCliente
    ''' <summary>
    ''' Only LISTAR_MOVIMENTOS fills this, with the row's 1-based position in the returned list.
    ''' </summary>
    Public Property Numero As Integer
    Public Property CodigoMovimento As String
    Public Property TipoEntidade As String
    Public Property CodigoCliente As String
    Public Property TipoMovimento As String
    Public Property CodigoTipoDocumento As String
    Public Property CodigoDocOrigem As String
    Public Property ValorMovimento As Double
    Public Property DataRegistoDiario As Date
    Public Property DataHoraRegisto As String
    Public Property NomeDeUsuario As String
    Public Property SaldoInicial As Double
    Public Property SaldoDoMovimento As Double
    Public Property SaldoFinal As Double
    Public Property FoiAnulado As Boolean
    Public Property MotivoAnulacao As String
    ''' <summary>
    ''' Connection string that every query method of this instance opens.
    ''' </summary>
    Private Property String_de_conexao_local80 As String

    Public Sub New(String_de_conexao_local50 As String, Nome_Tabela_Fornecedor_ou_Cliente50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub

    ''' <summary>
    ''' Records a valued movement: sale and advance amounts pass through and fiscal relevance is
    ''' fixed at True. It runs on a new instance bound to St50, not on this instance's own
    ''' connection string.
    ''' </summary>
    Public Function CRIAR_MOVIMENTO_FINANCEIRO_DO_CLIENTE88880(St50 As String, IdCli50 As String, TipoMovimento50 As String, IdTipoDoc50 As String, IdDocAGT50 As String, ValorVenda50 As Double, ValorAdiantamento50 As Double, Username50 As String) As String
        Dim RelevanciaFiscal50 As Boolean = True
        Dim Nome_Cliente_Fornecedor50 = "Cliente"
        Dim Mov As New MovimentoDoCliente(St50, Nome_Cliente_Fornecedor50)
        Dim MOVIMENTO_CRIADO88880 As String
        MOVIMENTO_CRIADO88880 = Mov.ADICIONAR8888(IdCli50, Nome_Cliente_Fornecedor50, TipoMovimento50, IdTipoDoc50, IdDocAGT50, ValorVenda50, ValorAdiantamento50, Username50, RelevanciaFiscal50)
        ' VB string comparison treats Nothing as equal to "", so a Nothing result also takes the
        ' failure branch. After the box closes, the caller receives that same empty or Nothing
        ' value.
        If MOVIMENTO_CRIADO88880 <> "" Then
            Return MOVIMENTO_CRIADO88880
        Else
            Dim Mensag As String = "Falha: A operação não foi bem sucedida!" & vbNewLine & "Reveja os dado e tente novamente."
            MessageBox.Show(Mensag, "SIGENTA/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return MOVIMENTO_CRIADO88880
        End If
    End Function
    ''' <summary>
    ''' Same flow as the financial variant, except both amounts are fixed at 0.0 and fiscal
    ''' relevance at False, for movements that carry no value.
    ''' </summary>
    Public Function CRIAR_MOVIMENTO_GERAL_DO_CLIENTE88880(St50 As String, IdCli50 As String, TipoMovimento50 As String, IdTipoDoc50 As String, IdDocAGT50 As String, Username50 As String) As String
        Dim RelevanciaFiscal50 As Boolean = False
        Dim ValorInicial As Double = 0.0
        Dim Nome_Cliente_Fornecedor50 = "Cliente"
        Dim Mov As New MovimentoDoCliente(St50, Nome_Cliente_Fornecedor50)
        Dim MOVIMENTO_CRIADO88880 As String
        MOVIMENTO_CRIADO88880 = Mov.ADICIONAR8888(IdCli50, Nome_Cliente_Fornecedor50, TipoMovimento50, IdTipoDoc50, IdDocAGT50, ValorInicial, ValorInicial, Username50, RelevanciaFiscal50)
        If MOVIMENTO_CRIADO88880 <> "" Then
            Return MOVIMENTO_CRIADO88880
        Else
            Dim Mensag As String = "Falha: A operação não foi bem sucedida!" & vbNewLine & "Reveja os dado e tente novamente."
            MessageBox.Show(Mensag, "SIGENTA/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return MOVIMENTO_CRIADO88880
        End If
    End Function

    Public Function ADICIONAR8888(CIdCli50 As String, NomeEntidade50 As String, TipoMov50 As String, IdTipoDoc50 As String, CodigoDocumentoAGT50 As String, ValoMovimento50 As String, ValorAdiantamento50 As Double, Username50 As String, RelevanciaFiscal50 As Boolean) As String
    End Function

    ''' <summary>
    ''' Marks one movement as cancelled and stores the reason given.
    ''' </summary>
    Public Function ANULAR_MOVIMENTO_DO_CLIENTE(CodigoMovimento50 As String, Comentario50 As String) As Boolean
        Dim FoiAnulado50 As Boolean = True
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim DR As OleDb.OleDbDataReader
        Dim Selct, FoiAnbul, MotAnbul, Where As String

        Selct = ""
        ' A Boolean concatenates as the text True, so the SET clause reads "FoiAnulado = True,".
        ' The flag is written into the SQL text, while the reason and the code go through
        ' parameters.
        FoiAnbul = "FoiAnulado = " & FoiAnulado50 & ","
        MotAnbul = "MotivoDaAnulacao = ?"
        Where = " WHERE CodigoMovimento" & " = ?"

        Dim SqlSelect As String = "UPDATE tb01MovimentosDoCliente" & " SET " & Selct & FoiAnbul & MotAnbul & Where & ""
        Comando.CommandText = SqlSelect
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        ' OLE DB binds ? placeholders by position, not by name. The reason must therefore be added
        ' before the movement code, matching SET and then WHERE. A Nothing argument is sent as an
        ' empty string.
        Comando.Parameters.AddWithValue("?", If(Comentario50, ""))
        Comando.Parameters.AddWithValue("?", If(CodigoMovimento50, ""))
        DR = Comando.ExecuteReader
        Dim Nchange As Integer = DR.RecordsAffected
        Conexao.Close()
        ' Success means exactly one row changed. An unknown code gives 0 and a code shared by
        ' several rows gives more; both return False.
        If Nchange = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Fetches the first movement returned for a customer code. There is no Excluido filter and no
    ''' ORDER BY, so which matching row comes first is up to the database.
    ''' </summary>
    Public Function BUSCAR_UM_MOVIMENTO(
                                       NomeEntidade50 As String, Codigo_dO_Cliente50 As String) As MovimentoDoCliente
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim DR As OleDb.OleDbDataReader
        Dim C1, C2, C3, C4, Columms, C5, C6, C7, Tables, Where As String

        C1 = "E.CodigoMovimento, E.CodigoCliente,"
        C2 = "E.TipoEntidade, E.TipoMovimento, E.CodigoTipoDocumento, E.ValorMovimento,"
        C3 = "E.DataRegistoDiario, E.DataHoraRegisto, E.NomeDeUsuario, E.SaldoInicial,"
        C4 = "E.SaldoFinal, E.SaldoDoMovimento, E.CodigoDoDocumento, E.FoiAnulado, E.MotivoDaAnulacao"
        ' The fifteen columns are read back by ordinal below, so their order here fixes the
        ' mapping. SaldoFinal comes before SaldoDoMovimento, and CodigoDoDocumento fills
        ' CodigoDocOrigem.
        Columms = C1 & C2 & C3 & C4
        C5 = ""
        C6 = "E.CodigoCliente = ?"
        Where = " WHERE " & C5 & C6 & ""
        C7 = "tb01MovimentosDoCliente as E"
        Tables = C7

        Dim SqlSelect As String = "SELECT " & Columms & " FROM " & Tables & Where & ""
        Comando.CommandText = SqlSelect
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(Codigo_dO_Cliente50, ""))
        DR = Comando.ExecuteReader
        ' If no row matches, Read returns False and the first Item access below raises an
        ' exception instead of yielding an empty object.
        DR.Read()
        ' The new object inherits this instance's connection string, so it can run queries itself.
        Dim Mov As New MovimentoDoCliente(String_de_conexao_local80, NomeEntidade50)
        Mov.CodigoMovimento = DR.Item(0)
        Mov.CodigoCliente = DR.Item(1)
        Mov.TipoEntidade = DR.Item(2)
        Mov.TipoMovimento = DR.Item(3)
        Mov.CodigoTipoDocumento = DR.Item(4)
        Mov.ValorMovimento = DR.Item(5)
        Mov.DataRegistoDiario = DR.Item(6)
        Mov.DataHoraRegisto = DR.Item(7)
        Mov.NomeDeUsuario = DR.Item(8)
        Mov.SaldoInicial = DR.Item(9)
        Mov.SaldoFinal = DR.Item(10)
        Mov.SaldoDoMovimento = DR.Item(11)
        Mov.CodigoDocOrigem = DR.Item(12)
        Mov.FoiAnulado = DR.Item(13)
        Mov.MotivoAnulacao = DR.Item(14)
        Conexao.Close()
        Return Mov
    End Function

    ''' <summary>
    ''' Returns every non-excluded movement of a customer, in the order the database yields them.
    ''' </summary>
    Public Function LISTAR_MOVIMENTOS(NOME_DA_ENTIDADE As String, cODIGO_DO_cLIENTE50 As String) As List(Of MovimentoDoCliente)
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim DR As OleDb.OleDbDataReader
        Dim Columms, Tables, Where As String

        Columms = "E.CodigoMovimento, E.CodigoCliente, E.TipoEntidade, E.TipoMovimento, E.CodigoTipoDocumento, E.ValorMovimento, E.DataRegistoDiario, E.DataHoraRegisto, E.NomeDeUsuario, E.SaldoInicial, E.SaldoFinal, E.SaldoDoMovimento, E.CodigoDoDocumento, E.FoiAnulado, E.MotivoDaAnulacao"
        Dim C5 As String = ""

        ' Rows flagged Excluido are left out here, unlike the single lookup and both count
        ' queries.
        Dim C6 As String = "E.CodigoCliente = ? and E.Excluido = False"
        Where = " WHERE " & C5 & C6 & ""
        Dim C7 As String = "tb01MovimentosDoCliente as E"
        Tables = C7
        Dim SqlSelect As String = "SELECT " & Columms & " FROM " & Tables & Where & ""
        Comando.CommandText = SqlSelect
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(cODIGO_DO_cLIENTE50, ""))
        ' Each row read here is mapped directly, in the same column order as BUSCAR_UM_MOVIMENTO.
        DR = Comando.ExecuteReader
        Dim LISTA_DE_MOVIMENTOS As New List(Of MovimentoDoCliente)
        ' C counts rows as they are read, so the first row gets Numero 1 and the fourth gets 4.
        ' With no match the loop never runs and an empty list is returned.
        Dim C = 0
        While DR.Read()
            C = C + 1
            Dim Mov As New MovimentoDoCliente(String_de_conexao_local80, NOME_DA_ENTIDADE)
            Mov.CodigoMovimento = DR.Item(0)
            Mov.CodigoCliente = DR.Item(1)
            Mov.TipoEntidade = DR.Item(2)
            Mov.TipoMovimento = DR.Item(3)
            Mov.CodigoTipoDocumento = DR.Item(4)
            Mov.ValorMovimento = DR.Item(5)
            Mov.DataRegistoDiario = DR.Item(6)
            Mov.DataHoraRegisto = DR.Item(7)
            Mov.NomeDeUsuario = DR.Item(8)
            Mov.SaldoInicial = DR.Item(9)
            Mov.SaldoFinal = DR.Item(10)
            Mov.SaldoDoMovimento = DR.Item(11)
            Mov.CodigoDocOrigem = DR.Item(12)
            Mov.FoiAnulado = DR.Item(13)
            Mov.MotivoAnulacao = DR.Item(14)
            Mov.Numero = C
            LISTA_DE_MOVIMENTOS.Add(Mov)
        End While
        Conexao.Close()
        Return LISTA_DE_MOVIMENTOS
    End Function

    ''' <summary>
    ''' Counts every row for the customer, excluded or not, so an excluded movement still makes this
    ''' True.
    ''' </summary>
    Public Function EXISTE_ALGUM_MOVIMENTO_DESTE_CLIENTE(Codigo_dO_Cliente50 As String) As Boolean
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim DR As OleDb.OleDbDataReader
        Dim Where As String

        Where = " WHERE CodigoCliente = ?"

        Dim SqlSelect As String = "SELECT COUNT(CodigoMovimento) FROM tb01MovimentosDoCliente" & Where & ""

        Comando.CommandText = SqlSelect
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(Codigo_dO_Cliente50, ""))
        DR = Comando.ExecuteReader
        DR.Read()
        ' COUNT always yields one row, so Read succeeds even when nothing matches, and the value
        ' is then 0.
        Dim CNT_ As Integer = DR.Item(0)
        Conexao.Close()
        If CNT_ > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Tells whether any movement already refers to the given document type and number.
    ''' </summary>
    Public Function EXISTE_ALGUM_MOVIMENTO_DESTE_DOCUMENTO(IdDocAGT50 As String, IdTipoDoc50 As String) As Boolean
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim DR As OleDb.OleDbDataReader
        Dim Where As String

        Where = " WHERE CodigoTipoDocumento = ? AND CodigoDoDocumento = ?"

        Dim SqlSelect As String = "SELECT COUNT(CodigoMovimento) FROM tb01MovimentosDoCliente" & Where & ""

        Comando.CommandText = SqlSelect
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        ' Arguments arrive as document code then type, but are bound type first because the WHERE
        ' clause names CodigoTipoDocumento before CodigoDoDocumento.
        Comando.Parameters.AddWithValue("?", If(IdTipoDoc50, ""))
        Comando.Parameters.AddWithValue("?", If(IdDocAGT50, ""))
        DR = Comando.ExecuteReader
        DR.Read()
        Dim CNT_ As Integer = DR.Item(0)
        Conexao.Close()
        If CNT_ > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns the movement code of the first row for the document pair. With no matching row the
    ''' Item read raises an exception, which EXISTE_ALGUM_MOVIMENTO_DESTE_DOCUMENTO can check for
    ''' beforehand.
    ''' </summary>
    Public Function BUSCAR_CODIGO_MOVIMENTO_DESTE_DOCUMENTO(IdDocAGT50 As String, IdTipoDoc50 As String) As String
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim DR As OleDb.OleDbDataReader
        Dim Where As String

        Where = " WHERE CodigoTipoDocumento = ? AND CodigoDoDocumento = ?"

        Dim SqlSelect As String = "SELECT CodigoMovimento FROM tb01MovimentosDoCliente" & Where & ""

        Comando.CommandText = SqlSelect
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        ' Same positional order as in the existence check: type first, then document code.
        Comando.Parameters.AddWithValue("?", If(IdTipoDoc50, ""))
        Comando.Parameters.AddWithValue("?", If(IdDocAGT50, ""))
        DR = Comando.ExecuteReader
        DR.Read()
        Dim CNT_ As String = DR.Item(0)
        Conexao.Close()
        Return CNT_
    End Function
End Class
