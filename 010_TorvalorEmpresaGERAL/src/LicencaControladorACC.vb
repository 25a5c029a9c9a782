' Reads and writes module licence records in the tb00Registos table through OleDb, opening a
' separate connection for each call, and turns a stored serial into remaining days for display.
' BUSCAR_POR_CODIGO_DO_MODULO is the central reader. BUSCAR_POR_SERIAL and LISTAR_MODULOS first
' resolve module codes and then delegate to it, and APRESENTAR uses its Tempo_Restante to colour a
' label and report whether use is allowed. Serials of 170 to 175 characters are decoded here with
' the private key, and any other serial is handed to LicencaControladorACC1111. Before
' ACTUALIZAR_SERIAL_DE_UM_MODULO writes a new serial, it checks it against BUSCAR_SERIAL and
' ESTE_SERIAL_EH_VALIDO, and after writing it records history.
Imports System.Data.OleDb
Imports System.Dynamic
Imports System.Drawing
Imports System.Windows.Forms
Imports Torvalor.JalviZa.HistoricoLicenciamento

''' <summary>
''' One licence row per module, plus values computed from it. Every member is Shared and takes the
''' connection string as a parameter, so the class keeps no state between calls.
''' </summary>
Public Class LicencaControladorACC
    Public Property NumeroOrdem As String
    ''' <summary>
    ''' The length of this serial decides how it is interpreted: 170 to 175 characters is treated as
    ''' the RSA format, and any other length takes the older path.
    ''' </summary>
    Public Property Serial As String
    Public Property Codigo_Modulo As String
    Public Property NomeComputador As String
    Public Property Nome_Modulo As String
    Public Property CodigoDoParceiro As String
    ''' <summary>
    ''' On the RSA path this is copied from CodigoDoParceiro, so both hold the ParceiroKey column.
    ''' </summary>
    Public Property DadosDoParceiro As String
    Public Property Data_Instalacao As DateTime
    Public Property Data_Ultimo_Uso As DateTime
    Public Property Data_Registo_Serial As DateTime
    ''' <summary>
    ''' Set only on the RSA path: the registration date plus the serial's days plus the last key's
    ''' days.
    ''' </summary>
    Public Property Data_Expiracao As DateTime
    Public Property TempoDachave As Integer
    Public Property TempoUltimaChave As Integer
    Public Property TempoTotal As Integer
    ''' <summary>
    ''' APRESENTAR reads this value. Above zero means use is allowed, and 400 or more is shown as
    ''' unlimited.
    ''' </summary>
    Public Property Tempo_Restante As Integer
    ''' <summary>
    ''' True when the expiry date is today or later and Tempo_Restante is positive.
    ''' </summary>
    Public Property Esta_em_dia As Boolean
    ''' <summary>
    ''' Filled from the EstadoDeActividade column.
    ''' </summary>
    Public Property Activado As Boolean

    ''' <summary>
    ''' Loads the row whose CodigoDoModulo matches and computes the expiry figures. St50 is the
    ''' OleDb connection string, and ChavePrivada50 is used to decode both the serial and the stored
    ''' last key.
    ''' </summary>
    Public Shared Function BUSCAR_POR_CODIGO_DO_MODULO(St50 As String, Codigo_do_Modulo50 As String, ChavePrivada50 As String) As LicencaControladorACC

        Dim Conect As New OleDbConnection
        Dim cmd As New OleDbCommand
        Conect.ConnectionString = St50

        Conect.Open()
        Dim Leitor As OleDbDataReader

        Dim ListaDeColunas As String
        Dim _Serial, _Codigo_Modulo, _Nome_Modulo, _NomeComputador, _EstadoDeActividade, _CodigoDoParceiro, _DadosDoParceiro As String

        'Inserir nas linhas de baixo o nome de todas as TABELAS que serão usadas: 
        'Obs. Ainda que seja uma tabela apenas, é obrigatório escrever o CÓDIGO a seguir
        Dim De_tb00Registo As String
        Dim De_tb3003Computadores As String
        Dim De_tb01Modulos As String

        Dim NaoEhRSA As Boolean
        'Building Code 
        ListaDeColunas = "Serial, DataInstalacao, DataUltimaActualizacao, DataRegisto,"
        ' The order of these columns fixes the indexes 0 to 9 read below through Leitor.Item.
        ' Inserting or reordering a column here shifts every one of those reads.
        ListaDeColunas = ListaDeColunas + "CodigoDoModulo, NomeDoModulo, NomeDoComputador, EstadoDeActividade, LastKeyTime, ParceiroKey"
        '**********************************************"

        Dim SQL As String
        SQL = "SELECT " & ListaDeColunas & " FROM tb00Registos where CodigoDoModulo = ?"
        SQL = SQL
        '**************************************************************************************


        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text 'CommandType.StoredProcedure OU CommandType.Text
        cmd.Connection = Conect
        ' OleDb binds "?" placeholders by position, not by name, so the parameter name is only a
        ' label and the order of AddWithValue calls must match the SQL.
        cmd.Parameters.AddWithValue("@CodigoDoModulo", Codigo_do_Modulo50)

        Leitor = cmd.ExecuteReader()

        ' Only the first matching row is used. The result of Read is not checked before the Item
        ' reads.
        Leitor.Read()

        'END OF BUILDING CODE

        Dim NovoRegisto As New LicencaControladorACC


        'Building Code 
        NovoRegisto.Serial = Leitor.Item(0)
        NovoRegisto.Data_Instalacao = Leitor.Item(1)
        NovoRegisto.Data_Ultimo_Uso = Leitor.Item(2)
        NovoRegisto.Data_Registo_Serial = Leitor.Item(3)
        NovoRegisto.Codigo_Modulo = Leitor.Item(4)
        NovoRegisto.Nome_Modulo = Leitor.Item(5)
        NovoRegisto.NomeComputador = Leitor.Item(6)
        NovoRegisto.Activado = Leitor.Item(7)
        ' Kept in a local because it is decoded below rather than stored as it is.
        Dim UltimaKey As String = Leitor.Item(8)
        NovoRegisto.CodigoDoParceiro = Leitor.Item(9)
        '********************************************

        'Inserir nas linhas de baixo os nomes das variáveis com Tipos de Dados Simples (String, Integer, DateTime, etc), tal como estão na Linha 10 e 11:
        '***************************************************************************************************
        Dim Numero_de_digitos As Integer = NovoRegisto.Serial.Count()
        ' The RSA format is recognised by length alone. For example, a 172-character serial is
        ' computed here, and a 40-character one goes to the Else branch.
        If Numero_de_digitos >= 170 And Numero_de_digitos <= 175 Then 'Exemplo de Um RSA: (DI4AAGkAAAEAAgAOSVLhBEa2sqyzurPH3EQopw),85,

            NovoRegisto.DadosDoParceiro = NovoRegisto.CodigoDoParceiro

            Dim TempoUltimaChave As Integer = 0
            ' UCase makes the match case-insensitive, so "demo" or "Vazio" also leave
            ' TempoUltimaChave at zero without any decoding.
            Select Case UCase(UltimaKey)
                Case Is = "VAZIO", "0", "DEMO"
                Case Else
                    Dim CriptoN As New CriptoNataEstatico
                    Dim TextoDescodificado As String = AssinaturaDIgital.DESENCRIPTAR_COM_CHAVE_PRIVADA(UltimaKey, ChavePrivada50)
                    ' Only a positive numeric decoded text adds days. For example, "15" gives 15,
                    ' while "-3" or non-numeric text leaves 0.
                    If IsNumeric(TextoDescodificado) Then
                        Dim ConvertFromString As String = CStr(CInt(TextoDescodificado))
                        If ConvertFromString > 0 Then
                            TempoUltimaChave = TextoDescodificado
                        Else
                            TempoUltimaChave = 0
                        End If
                    End If
            End Select
            NovoRegisto.TempoUltimaChave = TempoUltimaChave


            Dim obj2 As New Licencas
            Dim ObjConvertido As New Licencas
            ' The serial is decoded with the same private key into a Licencas object, whose
            ' TempoDaLicencaEmDias supplies the days granted by the serial itself.
            ObjConvertido = obj2.CONVERTER_DE_SERIAL_nao_DESCODIFICADO_PARA_CLASSE(NovoRegisto.Serial, ChavePrivada50)

            ' For example, a serial worth 30 days plus a last key worth 5 gives 35.
            Dim Tempo_Dada_Temp_Dada_Serial_Mais_Ultima_Chave As Integer = ObjConvertido.TempoDaLicencaEmDias + NovoRegisto.TempoUltimaChave

            Dim FimDoPeriodo As DateTime = Now.Date
            ' Despite its name, this holds the expiry date. With registration 10 days ago and 35
            ' days granted, it falls 25 days after today.
            Dim InicioDoPeriodo As DateTime = NovoRegisto.Data_Registo_Serial.AddDays(Tempo_Dada_Temp_Dada_Serial_Mais_Ultima_Chave)
            ' Counts days from today to the expiry date, so the value is positive while the expiry
            ' is still ahead. In the example above it is 25.
            Dim TR As Integer =
            DateDiff(DateInterval.Day, FimDoPeriodo, InicioDoPeriodo)

            NovoRegisto.Data_Expiracao = InicioDoPeriodo
            NovoRegisto.TempoDachave = Tempo_Dada_Temp_Dada_Serial_Mais_Ultima_Chave
            ' The last key's days are added a second time here, so the example gives TempoDachave
            ' 35 and TempoTotal 40.
            NovoRegisto.TempoTotal = NovoRegisto.TempoDachave + NovoRegisto.TempoUltimaChave
            ' The last key's days are also added to the calendar difference, so the example gives
            ' 25 + 5 = 30.
            NovoRegisto.Tempo_Restante = TR + NovoRegisto.TempoUltimaChave

            ' Both conditions must hold, so an expiry later than today with a non-positive
            ' remaining count still reports false.
            Dim EstaEmDia As Boolean = InicioDoPeriodo >= FimDoPeriodo And NovoRegisto.Tempo_Restante > 0
            NovoRegisto.Esta_em_dia = EstaEmDia


            Conect.Close()
            Return NovoRegisto
        Else
            'Se chegar aqui, Então o S_Serial deve ser antigo.
            Conect.Close()
            Dim Resultado_Antigo As New LicencaControladorACC
            ' The connection is closed before delegating. The older lookup receives only the
            ' connection string and the module code, without the private key, and its result is
            ' returned unchanged.
            Resultado_Antigo = LicencaControladorACC1111.BUSCAR_POR_CODIGO_DO_MODULO(St50, Codigo_do_Modulo50)
            NovoRegisto = Resultado_Antigo
            Return NovoRegisto

        End If
        '*****************************************************************************************************************

    End Function

    ''' <summary>
    ''' Writes the licence state into Legenda50 and returns whether days remain. The training-mode
    ''' flag changes only the text and colours, not the return value.
    ''' </summary>
    Public Shared Function APRESENTAR(
    S_LicencasT50 As String,
    CodigoModulo50 As String,
    Legenda50 As Label,
    EhModoFormacao50 As Boolean,
    Chaveprivada50 As String) As Boolean



        Dim m As LicencaControladorACC = BUSCAR_POR_CODIGO_DO_MODULO(S_LicencasT50, CodigoModulo50, Chaveprivada50)
        Dim TempoRestanteDeUso As Integer = m.Tempo_Restante

        Dim Mensagem As String = ""
        Dim CorSinal As Color = Nothing
        Dim CorDeFundo As Color = Nothing
        CorDeFundo = Color.White

        ' The same length test as in BUSCAR_POR_CODIGO_DO_MODULO decides whether "(RSA)" is
        ' appended to every message below.
        Dim Numero_de_digitos As Integer = m.Serial.Count()
        Dim SufixoRSA As String = ""
        If Numero_de_digitos >= 170 And Numero_de_digitos <= 175 Then 'Exemplo de Um RSA: (DI4AAGkAAAEAAgAOSVLhBEa2sqyzurPH3EQopw),85,
            SufixoRSA = "(RSA)"

        End If

        ' Three bands: for example, 30 gives "(30) dias restantes" in green, 400 or more gives the
        ' unlimited text in blue, and 0 or less gives the expired text in red.
        If TempoRestanteDeUso > 0 Then
            If TempoRestanteDeUso < 400 Then
                Mensagem = "(" & TempoRestanteDeUso & ")" & " dias restantes" & SufixoRSA
                CorSinal = Color.Green
            Else
                Mensagem = "Licença Ilimitada!" & SufixoRSA
                CorSinal = Color.Blue
            End If

        Else
            Mensagem = "A Licença expirou!" & SufixoRSA
            CorSinal = Color.Red
        End If

        ' Applied after the bands, so in training mode it replaces their message and colours.
        If EhModoFormacao50 = True Then
            CorDeFundo = Color.DimGray
            CorSinal = Color.White
            Mensagem = "Modo de Formação" & SufixoRSA
        End If

        Legenda50.Text = Mensagem
        Legenda50.ForeColor = CorSinal
        Legenda50.BackColor = CorDeFundo

        ' The check uses Tempo_Restante alone, not Esta_em_dia, so the two can disagree.
        Return TempoRestanteDeUso > 0
    End Function

    ''' <summary>
    ''' Returns NomeDoModulo for every row in reader order, with no filter or sorting.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_NOMES(S_LicencasT50 As String) As List(Of String)
        Dim Conect As New OleDbConnection
        Dim cmd As New OleDbCommand

        Conect.ConnectionString = S_LicencasT50
        Conect.Open()

        Dim SQL As String = "SELECT NomeDoModulo FROM tb00Registos"
        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conect
        Dim Leitor As OleDbDataReader = cmd.ExecuteReader()
        Dim L_Univel_Acesso = New List(Of String)

        While Leitor.Read()
            L_Univel_Acesso.Add(Leitor.Item(0))
        End While

        Conect.Close()

        Return L_Univel_Acesso
        '*************************************************************************************************


    End Function

    ''' <summary>
    ''' Each code read here triggers a full BUSCAR_POR_CODIGO_DO_MODULO, which opens its own
    ''' connection while this reader stays open. One list entry is produced per table row.
    ''' </summary>
    Public Shared Function LISTAR_MODULOS(S_LicencasT50 As String, ChavePrivada50 As String) As List(Of LicencaControladorACC)

        Dim Conect As New OleDbConnection
        Dim cmd As New OleDbCommand

        Conect.ConnectionString = S_LicencasT50
        Conect.Open()

        Dim SQL As String = "SELECT CodigoDoModulo FROM tb00Registos"
        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conect
        Dim Leitor As OleDbDataReader = cmd.ExecuteReader()
        Dim L_Univel_Acesso = New List(Of LicencaControladorACC)
        While Leitor.Read()
            Dim Obj As New LicencaControladorACC
            Obj = BUSCAR_POR_CODIGO_DO_MODULO(S_LicencasT50, Leitor.GetString(0), ChavePrivada50)
            L_Univel_Acesso.Add(Obj)
        End While
        Conect.Close()
        Return L_Univel_Acesso
        '*************************************************************************************************

    End Function

    ''' <summary>
    ''' Resolves the serial to a module code first, then closes this connection and returns the full
    ''' record computed for that module.
    ''' </summary>
    Public Shared Function BUSCAR_POR_SERIAL(S_LicencasT50 As String, Serial50 As String, ChavePrivada50 As String) As LicencaControladorACC
        Dim Conect As New OleDbConnection
        Dim cmd As New OleDbCommand

        Conect.ConnectionString = S_LicencasT50
        Conect.Open()

        Dim SQL As String = "SELECT CodigoDoModulo FROM tb00Registos where Serial = ?"


        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conect
        cmd.Parameters.AddWithValue("@Serial", Serial50)
        Dim Leitor As OleDbDataReader = cmd.ExecuteReader()

        Leitor.Read()
        Dim CodigoDoModulo As String = Leitor.Item(0)
        Conect.Close()
        Dim LC As New LicencaControladorACC
        LC = BUSCAR_POR_CODIGO_DO_MODULO(S_LicencasT50, CodigoDoModulo, ChavePrivada50)
        Return LC

        '*************************************************************************************************

    End Function


    ''' <summary>
    ''' Reads EstadoDeActividade of the first row for the module directly as a Boolean.
    ''' </summary>
    Public Shared Function ESTE_MODULO_ESTA_ACTIVO1(S_LicencasT50 As String, Codigo_Modulo50 As String) As Boolean
        Dim Conect As New OleDbConnection
        Dim cmd As New OleDbCommand

        Conect.ConnectionString = S_LicencasT50
        Conect.Open()

        Dim SQL As String = "SELECT EstadoDeActividade FROM tb00Registos where CodigoDoModulo = ?"


        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conect
        cmd.Parameters.AddWithValue("@CodigoDoModulo", Codigo_Modulo50)
        Dim Leitor As OleDbDataReader = cmd.ExecuteReader()

        Leitor.Read()
        Dim Estado As Boolean = Leitor.GetBoolean(0)
        Conect.Close()

        Return Estado
        '*************************************************************************************************

    End Function
    ''' <summary>
    ''' Returns true when no row has both this module code and this serial. Nothing passed as either
    ''' value is sent as an empty string.
    ''' </summary>
    Public Shared Function ESTA_LICENCA_AINDA_NAO_FOI_USADA_NESTE_MODULO(
        S_LicencasT50 As String,
        Codigo_Modulo50 As String,
        lICENCA50 As String) As Boolean
        Dim Conect As New OleDbConnection
        Dim cmd As New OleDbCommand
        Conect.ConnectionString = S_LicencasT50
        Conect.Open()
        Dim condicao As String = " where CodigoDoModulo = ? AND Serial = ?"
        ' COUNT always yields exactly one row, so the single Read below always has a value to
        ' read.
        Dim SQL As String = "SELECT CounT(CodigoDoModulo) FROM tb00Registos" & condicao & ""
        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conect
        cmd.Parameters.AddWithValue("@CodigoDoModulo", If(Codigo_Modulo50, ""))
        cmd.Parameters.AddWithValue("@Serial", If(lICENCA50, ""))
        Dim Leitor As OleDbDataReader = cmd.ExecuteReader()

        Leitor.Read()
        Dim resultado As Integer = Leitor.Item(0)
        Conect.Close()

        ' A count of 0 means the serial has not been used for this module.
        Return resultado <= 0

    End Function

    ''' <summary>
    ''' Returns the code of the first row whose NomeDoModulo matches. If names repeat, which row
    ''' comes first depends on the provider's row order.
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_POR_NOME(S_LicencasT50 As String, Nome_Modulo50 As String) As String
        Dim Conect As New OleDbConnection
        Dim cmd As New OleDbCommand

        Conect.ConnectionString = S_LicencasT50
        Conect.Open()
        Dim SQL As String = "SELECT CodigoDoModulo FROM tb00Registos where NomeDoModulo = ?"
        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conect
        cmd.Parameters.AddWithValue("@NomeDoModulo", Nome_Modulo50)
        Dim Leitor As OleDbDataReader = cmd.ExecuteReader()

        Leitor.Read()
        Dim Estado As String = Leitor.Item(0)
        Conect.Close()

        Return Estado
        '*************************************************************************************************

    End Function

    ''' <summary>
    ''' The rows are ordered ascending and only the first one is read, so the result is the earliest
    ''' installation date of any module.
    ''' </summary>
    Public Shared Function BUSCAR_DATA_DE_INSTALACAO(S_LicencasT50 As String) As DateTime
        Dim Conect As New OleDbConnection
        Dim cmd As New OleDbCommand

        Conect.ConnectionString = S_LicencasT50
        Conect.Open()

        Dim Condicao As String = " order by DataInstalacao ASC"
        Dim SQL As String = "SELECT DataInstalacao FROM tb00Registos" & Condicao & ""
        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conect
        Dim Leitor As OleDbDataReader = cmd.ExecuteReader()

        Leitor.Read()
        Dim resultado As DateTime = Leitor.Item(0)
        Conect.Close()

        Return resultado

        '*************************************************************************************************

    End Function
    Public Shared Function BUSCAR_NOME_POR_CODIGO(S_LicencasT50 As String, Codigo_Modulo50 As String) As String
        Dim Conect As New OleDbConnection
        Dim cmd As New OleDbCommand

        Conect.ConnectionString = S_LicencasT50
        Conect.Open()
        Dim SQL As String = "SELECT NomeDoModulo FROM tb00Registos where CodigoDoModulo = ?"
        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conect
        cmd.Parameters.AddWithValue("@CodigoDoModulo", Codigo_Modulo50)
        Dim Leitor As OleDbDataReader = cmd.ExecuteReader()

        Leitor.Read()
        Dim Estado As String = Leitor.Item(0)
        Conect.Close()

        Return Estado
        '*************************************************************************************************

    End Function

    ''' <summary>
    ''' Resets every module at once: the UPDATE has no WHERE clause, so every row gets the 'Demo'
    ''' serial, the given date in all three date columns, and the text EXCRIPTAR_TEXTO returns for
    ''' "0" as its last key.
    ''' </summary>
    Public Shared Function INICIALIZAR_TODOS_MODULOS(S_LicencasT50 As String, Data_de_Inst5050 As String) As Integer

        Dim cr As New CriptoNataEstatico
        Dim LastKey_Inicial As String = cr.EXCRIPTAR_TEXTO("0")

        Dim Conect As New OleDbConnection
        Dim cmd As New OleDbCommand

        Conect.ConnectionString = S_LicencasT50
        Conect.Open()

        ' The four placeholders are filled positionally by the four AddWithValue calls below, in
        ' the same order.
        Dim Alteraras As String = "Serial = 'Demo', DataInstalacao = ?, DataUltimaActualizacao = ?, DataRegisto = ?, LastKeyTime = ?"


        Dim SQL As String = "UPDATE tb00Registos SET " & Alteraras & ""
        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text 'CommandType.StoredProcedure OU CommandType.Text
        cmd.Connection = Conect
        cmd.Parameters.AddWithValue("@DataInstalacao", If(Data_de_Inst5050, ""))
        cmd.Parameters.AddWithValue("@DataUltimaActualizacao", If(Data_de_Inst5050, ""))
        cmd.Parameters.AddWithValue("@DataRegisto", If(Data_de_Inst5050, ""))
        cmd.Parameters.AddWithValue("@LastKeyTime", If(LastKey_Inicial, ""))

        ' ExecuteReader runs the UPDATE, and RecordsAffected gives the number of rows changed,
        ' which is returned as the count of modules reset.
        Dim Leitor As OleDbDataReader = cmd.ExecuteReader()
        Dim Resultado As Integer = Leitor.RecordsAffected

        Conect.Close()

        Return Resultado
        '*************************************************************************************************

    End Function

    ''' <summary>
    ''' Sets EstadoDeActividade for one module. It returns true only when exactly one row changed,
    ''' so a missing code, or a code shared by two rows, returns false.
    ''' </summary>
    Public Shared Function Activar_ou_desactivar(S_LicencasT50 As String, CodigoDoModulo50 As String, Extado_Sim_ou_nao50 As Boolean) As Boolean

        Dim Conect As New OleDbConnection
        Dim cmd As New OleDbCommand

        Conect.ConnectionString = S_LicencasT50
        Conect.Open()

        Dim Usar_Versao_Crescente As String
        'Modificar a linha de baixo assim como for conveniente: 
        'Inserir nas linhas de baixo o nome de todas as colunas que serão ALTERADAS/CRIADAS:
        '***************************************************************************************************
        Dim Alterar As String = "EstadoDeActividade = ?"
        Dim Condicao As String = " WHERE CodigoDoModulo = ?"

        Dim SQL As String = "UPDATE tb00Registos SET " & Alterar & Condicao & ""
        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text 'CommandType.StoredProcedure OU CommandType.Text
        cmd.Connection = Conect
        ' Added before the module code because the "?" in SET precedes the one in WHERE.
        cmd.Parameters.AddWithValue("@EstadoDeActividade", Extado_Sim_ou_nao50)
        cmd.Parameters.AddWithValue("@CodigoDoModulo", If(CodigoDoModulo50, ""))

        Dim Leitor As OleDbDataReader = cmd.ExecuteReader()
        Dim Resultado As Integer = Leitor.RecordsAffected

        Conect.Close()


        If Resultado = 1 Then
            Return True
        Else
            Return False
        End If
        '*************************************************************************************************

    End Function

    ''' <summary>
    ''' The UPDATE has no WHERE clause, so every row's last-use date is overwritten with the same
    ''' value.
    ''' </summary>
    Public Shared Sub ACTUALIZAR_DATA_DO_ULTIMO_USO(S_LicencasT50 As String, Data_Instalacao50 As DateTime)

        Dim Conect As New OleDbConnection
        Dim cmd As New OleDbCommand

        Conect.ConnectionString = S_LicencasT50
        Conect.Open()

        'Modificar a linha de baixo assim como for conveniente: 
        '***************************************

        Dim Alteraras As String = "DataUltimaActualizacao = ?"


        Dim SQL As String = "UPDATE tb00Registos SET " & Alteraras & ""
        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text 'CommandType.StoredProcedure OU CommandType.Text
        cmd.Connection = Conect
        ' The date is sent as text formatted by CStr under the current culture, not as a DateTime
        ' parameter.
        cmd.Parameters.AddWithValue("@DataUltimaActualizacao", CStr(Data_Instalacao50))

        Dim Leitor As OleDbDataReader = cmd.ExecuteReader()


        ' A confirmation box is shown without checking RecordsAffected, and before the connection
        ' is closed.
        MessageBox.Show("ACTUALIZADO COM SUCESSO")
        Conect.Close()

    End Sub

    ''' <summary>
    ''' Replaces a module's serial after checks, carrying over the previous key's days in encrypted
    ''' form. Each failure path shows its own message box and returns false.
    ''' </summary>
    Public Shared Function ACTUALIZAR_SERIAL_DE_UM_MODULO(
        S_LicencasT50 As String,
        CodigoModulo50 As String,
        CodigoDePerceiro50 As String,
        Serial50 As String,
        TempoExistenteDaChaveAnterior50 As Integer,
        ChavePublica50 As String,
        Username50 As String) As Boolean
        Dim obj As New LicencaControladorACC
        ' The previous days are encrypted with the public key before any check runs.
        ' BUSCAR_POR_CODIGO_DO_MODULO later turns this stored value back into TempoUltimaChave
        ' with the private key.
        Dim ResultadoEncriptado As String = AssinaturaDIgital.ENCRIPTAR_COM_CHAVE_PUBLICA(TempoExistenteDaChaveAnterior50, ChavePublica50)


        Dim retorno As Boolean = False

        ' BUSCAR_SERIAL returns the first row's serial, so an exact repeat of that serial is
        ' rejected with the "already in use" message.
        Dim Serial_Existente As String = BUSCAR_SERIAL(S_LicencasT50)
        If Serial_Existente <> Serial50 Then
            If ValidadordeSerial.ESTE_SERIAL_EH_VALIDO(Serial50) Then

                Dim Data_de_Instal_Agora3030 As DateTime = Now.Date

                ' Only the date part is kept, so the registration starts at the beginning of
                ' today. Expiry is counted from this value.
                Dim DataFit30 As DateTime = Data_de_Instal_Agora3030.Date
                '**********************************************************

                Dim Conect3030 As New OleDbConnection
                Dim cmd3030 As New OleDbCommand

                Conect3030.ConnectionString = S_LicencasT50
                Conect3030.Open()

                Dim Usar_Versao_Crescente As String
                'Inserir nas linhas de baixo o nome de todas as COLUNAS que serão ALTERADAS/CRIADAS:
                '***************************************************************************************************
                Dim Alterar3030 As String = "Serial = ?, DataRegisto = ?,"
                Dim ContinuaçãoDeAlterar3030 As String = "LastKeyTime = ?, ParceiroKey = ?"


                Dim Condicao3030 As String = " WHERE CodigoDoModulo = ?"

                ' Alterar3030 ends with a comma, so joining it with the continuation yields one
                ' valid SET list of four columns, followed by the WHERE clause.
                Dim SQL3030 As String = "UPDATE tb00Registos SET " & Alterar3030 & ContinuaçãoDeAlterar3030 & Condicao3030 & ""
                cmd3030.CommandText = SQL3030
                cmd3030.CommandType = CommandType.Text 'CommandType.StoredProcedure OU CommandType.Text
                cmd3030.Connection = Conect3030
                ' These five values must stay in this order to line up with the five "?"
                ' placeholders in SQL3030.
                cmd3030.Parameters.AddWithValue("@Serial", If(Serial50, ""))
                cmd3030.Parameters.AddWithValue("@DataRegisto", CStr(DataFit30))
                cmd3030.Parameters.AddWithValue("@LastKeyTime", If(ResultadoEncriptado, ""))
                cmd3030.Parameters.AddWithValue("@ParceiroKey", If(CodigoDePerceiro50, ""))
                cmd3030.Parameters.AddWithValue("@CodigoDoModulo", If(CodigoModulo50, ""))

                Dim Leitor3030 As OleDbDataReader = cmd3030.ExecuteReader()
                Dim Resultado3030 As Integer = Leitor3030.RecordsAffected

                Conect3030.Close()


                ' Exactly one updated row counts as success. History is written only in that case.
                If Resultado3030 = 1 Then
                    retorno = True

                    ' If recording history fails, the user sees an error, but retorno stays true
                    ' because the serial was already saved.
                    Dim SubResult_Adic_Hist11 As Boolean = ADICIONAR23(S_LicencasT50, Serial50, CodigoModulo50, Username50)
                    If SubResult_Adic_Hist11 = False Then
                        Dim Msg As String = "Falha ao adicionar o histórico!"

                        MessageBox.Show(Msg, "Validação de dados", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    End If
                Else
                    MessageBox.Show("Falha ao tentar Actualizar!")
                    retorno = False

                End If
            Else

                MessageBox.Show("O CÔDIGO INFORMADO NÃO ESTÁ CORRECTO!", "Validação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                retorno = False
            End If
        Else
            MessageBox.Show("ESTA CHAVE JÁ ESTÁ EM USO!", "Validação de dados", MessageBoxButtons.OK, MessageBoxIcon.Error)
            retorno = False
        End If

        Return retorno


    End Function

    ''' <summary>
    ''' Returns the Serial of the first row the provider yields. GetString expects the column to be
    ''' text and non-null.
    ''' </summary>
    Public Shared Function BUSCAR_SERIAL(S_LicencasT50 As String) As String
        Dim Conect As New OleDbConnection
        Dim cmd As New OleDbCommand

        Conect.ConnectionString = S_LicencasT50
        Conect.Open()

        Dim SQL As String = "SELECT Serial FROM tb00Registos"
        SQL = SQL
        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text 'CommandType.StoredProcedure OU CommandType.Text
        cmd.Connection = Conect
        Dim Leitor As OleDbDataReader = cmd.ExecuteReader()

        Leitor.Read()
        Dim Serial As String = Leitor.GetString(0)
        Conect.Close()

        Return Serial
    End Function


End Class
