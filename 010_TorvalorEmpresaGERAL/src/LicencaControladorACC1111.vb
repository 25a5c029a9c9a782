Imports System.Data.OleDb
Imports System.Windows.Forms

''' <summary>
''' All members are Shared. Each call opens its own connection from the given connection string and
''' works on tb00Registos.
''' </summary>
Public Class LicencaControladorACC1111
    ''' <summary>
    ''' ESTA FUNCAO BUSCA TODOS OS DADOS NECESSARIOS DE LICENCIAS
    ''' </summary>
    ''' <param name="S_LicencasT50"></param>
    ''' <param name="Codigo_do_Modulo50"></param>
    ''' <returns></returns>
    Public Shared Function BUSCAR_POR_CODIGO_DO_MODULO(ByVal S_LicencasT50 As String, ByVal Codigo_do_Modulo50 As String) As LicencaControladorACC
        Dim MeuLeitorDeDados As OleDbDataReader
        Dim Meucmd As New OleDbCommand
        Dim Minhaligacao As New OleDbConnection
        Minhaligacao.ConnectionString = S_LicencasT50
        Minhaligacao.Open()
        ' The trailing comma joins this part to SQL2. Columns are read by position below, so this
        ' list order must match the indices 0 to 9.
        Dim SQL = "Serial, DataInstalacao, DataUltimaActualizacao, DataRegisto,"
        Dim SQL2 = "CodigoDoModulo, NomeDoModulo, NomeDoComputador, EstadoDeActividade, LastKeyTime, ParceiroKey"
        Dim SQL1 = SQL & SQL2
        SQL = "SELECT " & SQL1 & " FROM tb00Registos where CodigoDoModulo = ?"
        SQL = SQL

        Meucmd.CommandText = SQL
        Meucmd.CommandType = CommandType.Text
        ' A Nothing code is sent as an empty string, which matches no row unless a module has an
        ' empty code.
        Meucmd.Parameters.AddWithValue("?", If(Codigo_do_Modulo50, ""))
        Meucmd.Connection = Minhaligacao
        ''Tudo junto numa unica funcao
        MeuLeitorDeDados = Meucmd.ExecuteReader()
        ' The result of Read is not checked. If no row has this code, reading column 0 throws
        ' InvalidOperationException, and a NULL column throws when it is converted.
        MeuLeitorDeDados.Read()
        Dim minhaClasse As New LicencaControladorACC
        minhaClasse.Serial = MeuLeitorDeDados(0)
        minhaClasse.Data_Instalacao = MeuLeitorDeDados(1)

        minhaClasse.Data_Ultimo_Uso = MeuLeitorDeDados(2)
        minhaClasse.Data_Registo_Serial = MeuLeitorDeDados(3)
        minhaClasse.Codigo_Modulo = MeuLeitorDeDados(4)
        minhaClasse.Nome_Modulo = MeuLeitorDeDados(5)
        minhaClasse.NomeComputador = MeuLeitorDeDados(6)

        minhaClasse.Activado = MeuLeitorDeDados(7)
        Dim S_LicencasT As String
        ' This local holds the encrypted LastKeyTime column, not a connection string.
        S_LicencasT = MeuLeitorDeDados(8)
        minhaClasse.CodigoDoParceiro = MeuLeitorDeDados(9)
        ' Both partner fields hold the same ParceiroKey value.
        minhaClasse.DadosDoParceiro = minhaClasse.CodigoDoParceiro
        Dim TestandoAPartirDaUltimaData As Integer = 0

        Dim PalavraDeTesteUCaseSerial As String
        PalavraDeTesteUCaseSerial = UCase(minhaClasse.Serial)
        ' UCase makes the check case-insensitive, so the 'Demo' written by
        ' INICIALIZAR_TODOS_MODULOS matches here. Demo, empty ("VAZIO") and "0" serials never
        ' decrypt LastKeyTime and keep TempoUltimaChave at 0.
        If PalavraDeTesteUCaseSerial <> "VAZIO" And PalavraDeTesteUCaseSerial <> "0" And PalavraDeTesteUCaseSerial <> "DEMO" Then
            Dim segurançaTestando As New CriptoNataEstatico
            Dim Restantes As String = segurançaTestando.DESENCRIPTAR(S_LicencasT)
            ' Decrypted text that is not numeric leaves 0, and zero or negative values also give
            ' 0. A numeric value beyond Integer range makes CInt throw OverflowException.
            If IsNumeric(Restantes) Then
                If CInt(Restantes) > 0 Then
                    TestandoAPartirDaUltimaData = Restantes
                Else
                    TestandoAPartirDaUltimaData = 0
                End If
            End If
        End If
        minhaClasse.TempoUltimaChave = TestandoAPartirDaUltimaData
        Dim MeuDadosDeLicenca As New CriptoNataLicAccessDecode111
        MeuDadosDeLicenca = CriptoNataLicAccessDecode111.CONVERTER_DE_SERIAL_nao_DESCODIFICADO_PARA_CLASSE(minhaClasse.Serial)
        ' Tempo is the day count decoded from the serial.
        Dim TempoDachave As Integer = MeuDadosDeLicenca.Tempo
        Dim Hoje As Date = Now.Date
        ' Expiry counts from the day the serial was registered, so a key registered 20 days ago
        ' with Tempo 30 expires 10 days from today. ACTUALIZAR_SERIAL_DE_UM_MODULO resets
        ' DataRegisto to today, so a new key always starts counting from the day it is stored.
        Dim DataExpiracao As Date = minhaClasse.Data_Registo_Serial.AddDays(TempoDachave)
        ' DateDiff counts calendar days and becomes negative once the expiry date has passed.
        Dim Tempo_Restante As Integer = DateDiff(DateInterval.Day, Hoje, DataExpiracao)
        minhaClasse.Data_Expiracao = DataExpiracao
        minhaClasse.TempoDachave = TempoDachave
        ' TempoTotal is the key's own days plus the days carried over.
        minhaClasse.TempoTotal = minhaClasse.TempoDachave + minhaClasse.TempoUltimaChave
        ' Days carried over from the previous key are added on top. With 10 days left and
        ' TempoUltimaChave 5, Tempo_Restante is 15.
        minhaClasse.Tempo_Restante = Tempo_Restante + minhaClasse.TempoUltimaChave
        ' Both conditions must hold, so carried-over days never extend Esta_em_dia past
        ' DataExpiracao. If expiry was 2 days ago and 5 days are carried, Tempo_Restante is 3 but
        ' EstaEmDia is False.
        Dim EstaEmDia As Boolean = ((DataExpiracao >= Hoje) And minhaClasse.Tempo_Restante > 0)
        minhaClasse.Esta_em_dia = EstaEmDia
        Minhaligacao.Close()
        Return minhaClasse
    End Function
    ''' <summary>
    ''' A FUNCAO ABAIXO é USADO NO Handler do Abrir_formularios ESTE HANDLER PERTENCE AO Template_Heranca
    ''' </summary>
    ''' <param name="S_LicencasT50"></param>
    ''' <param name="Legenda50"></param>
    ''' <returns>
    ''' estado da licença
    ''' E TAMBEM A BARRA DE STATUS É MANIPULADA AQUI. O que nos retorna uma mensagem NA STATUS BAR
    ''' </returns>
    Public Shared Function APRESENTAR(ByVal S_LicencasT50 As String, ByVal CodigoModulo50 As String, ByVal Legenda50 As System.Windows.Forms.Label, ByVal EhModoFormacao50 As Boolean) As Boolean
        Dim minhaClasse As New LicencaControladorACC
        minhaClasse = BUSCAR_POR_CODIGO_DO_MODULO(S_LicencasT50, CodigoModulo50)
        ' Only Tempo_Restante decides the label and the result here, not Esta_em_dia. In the case
        ' above this shows 3 days and returns True.
        Dim Restantes As Integer = minhaClasse.Tempo_Restante
        Dim MeuStatus As String = ""

        ' New Color is Color.Empty. Every branch below overwrites it.
        Dim MiniPrinciple As Color = New Color
        Dim SuperPrinciple As Color = New Color
        SuperPrinciple = Color.White
        ' Fewer than 400 days shows a green countdown, 400 or more is shown as unlimited, and zero
        ' or less is shown as expired.
        If Restantes > 0 Then
            If Restantes < 400 Then
                MeuStatus = "(" & Restantes & ") dias restantes kkkk"
                MiniPrinciple = Color.Green
            Else
                MeuStatus = "Licença Ilimitada!kkkk"
                MiniPrinciple = Color.Blue
            End If
        Else
            MeuStatus = "A Licença expirou! kkkk"
            MiniPrinciple = Color.Red
        End If
        ' Training mode replaces the text and colours only. The return value still reflects the
        ' licence.
        If EhModoFormacao50 = True Then
            SuperPrinciple = Color.DimGray
            MiniPrinciple = Color.White
            MeuStatus = "Modo de Formação kkkk"
        End If
        Legenda50.Text = MeuStatus
        Legenda50.ForeColor = MiniPrinciple
        Legenda50.BackColor = SuperPrinciple
        Return Restantes > 0
    End Function
    ''' <summary>
    ''' ESTA FUNCAO LISTA TODOS OS NOME DOS MODULOS, PARA ser ADICIONADO COMO FILTRO NO COMBO BOX
    ''' </summary>
    ''' <param name="S_LicencasT50"></param>
    ''' <returns></returns>
    Public Shared Function LISTAR_TODOS_NOMES(ByVal S_LicencasT50 As String) As List(Of String)
        Dim MeuLeitorDeDados As OleDbDataReader
        Dim Meucmd As New OleDbCommand
        Dim Minhaligacao As New OleDbConnection
        Minhaligacao.ConnectionString = S_LicencasT50
        Minhaligacao.Open()
        Dim SQL = "SELECT NomeDoModulo FROM tb00Registos"
        Meucmd.CommandText = SQL
        Meucmd.CommandType = CommandType.Text
        Meucmd.Connection = Minhaligacao
        ''Tudo junto numa unica funcao
        MeuLeitorDeDados = Meucmd.ExecuteReader()
        Dim minhaLista As New List(Of String)
        While MeuLeitorDeDados.Read
            ' A NULL module name makes the conversion to String throw.
            minhaLista.Add(MeuLeitorDeDados(0))
        End While
        Minhaligacao.Close()
        Return minhaLista
    End Function
    ''' <summary>
    ''' ESTA FUNCAO LISTA TODOS MODULOS. 
    ''' </summary>
    ''' <param name="S_LicencasT50">
    ''' Ela é util para mostrar o estado de actividade, 
    ''' tempo restante, 
    ''' permite o Administrador bloquear o uso do modulo, com o botão activar
    ''' permite o Des bloquear o uso do modulo, com o botão inativar
    ''' </param>
    ''' <returns></returns>
    Public Shared Function LISTAR_MODULOS(ByVal S_LicencasT50 As String) As List(Of LicencaControladorACC)
        Dim MeuLeitorDeDados As OleDbDataReader
        Dim Meucmd As New OleDbCommand
        Dim Minhaligacao As New OleDbConnection
        Minhaligacao.ConnectionString = S_LicencasT50
        Minhaligacao.Open()
        Dim SQL = "SELECT CodigoDoModulo FROM tb00Registos"
        Meucmd.CommandText = SQL
        Meucmd.CommandType = CommandType.Text
        Meucmd.Connection = Minhaligacao
        ''Tudo junto numa unica funcao
        MeuLeitorDeDados = Meucmd.ExecuteReader()
        Dim minhaLista As New List(Of LicencaControladorACC)
        While MeuLeitorDeDados.Read
            Dim Item As New LicencaControladorACC
            ' Each module code triggers a full record load on a second connection while this
            ' reader is still open, so N modules cost N+1 queries.
            Item = LicencaControladorACC1111.BUSCAR_POR_CODIGO_DO_MODULO(S_LicencasT50, MeuLeitorDeDados.GetString(0))
            minhaLista.Add(Item)
        End While
        Minhaligacao.Close()
        Return minhaLista
    End Function
    ''' <summary>
    ''' ESTE METODO É USADO PELO formulario ...CONSULTAR LICENCA.
    ''' ses not the controle "consulta de licença" searchbox1 sefor keyup 
    ''' </summary>
    ''' <param name="S_LicencasT50">
    ''' ele busca pela serial, e retorna um objecto do tipo LicencaControladorACC
    ''' </param>
    ''' <param name="Serial50"></param>
    ''' <returns>
    ''' retorna um objecto do tipo: LicencaControladorACC
    ''' </returns>
    Public Shared Function BUSCAR_POR_SERIAL(ByVal S_LicencasT50 As String, ByVal Serial50 As String) As LicencaControladorACC
        Dim MeuLeitorDeDados As OleDbDataReader
        Dim Meucmd As New OleDbCommand
        Dim Minhaligacao As New OleDbConnection
        Minhaligacao.ConnectionString = S_LicencasT50
        Minhaligacao.Open()
        Dim SQL = "SELECT CodigoDoModulo FROM tb00Registos where Serial = ?"
        Meucmd.CommandText = SQL
        Meucmd.CommandType = CommandType.Text
        Meucmd.Parameters.AddWithValue("?", If(Serial50, ""))
        Meucmd.Connection = Minhaligacao
        ''Tudo junto numa unica funcao
        MeuLeitorDeDados = Meucmd.ExecuteReader()
        ' A serial with no row throws on reading column 0. If several rows share the serial, the
        ' first row's module is used.
        MeuLeitorDeDados.Read()
        Dim CodigoDoModulo As String = MeuLeitorDeDados(0)
        Minhaligacao.Close()

        Dim meuRetorno As New LicencaControladorACC
        meuRetorno = BUSCAR_POR_CODIGO_DO_MODULO(S_LicencasT50, CodigoDoModulo)
        Return meuRetorno
    End Function
    ''' <summary>
    ''' PROCURA NA BASE DE DADOS CONFERINDO SE ESTE MODULO ESTA ACTIVO
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function ESTE_MODULO_ESTA_ACTIVO1(ByVal S_LicencasT50 As String, ByVal Codigo_Modulo50 As String) As Boolean
        Dim MeuLeitorDeDados As OleDbDataReader
        Dim Meucmd As New OleDbCommand
        Dim Minhaligacao As New OleDbConnection
        Minhaligacao.ConnectionString = S_LicencasT50
        Minhaligacao.Open()
        Dim SQL = "SELECT EstadoDeActividade FROM tb00Registos where CodigoDoModulo = ?"
        Meucmd.CommandText = SQL
        Meucmd.CommandType = CommandType.Text
        Meucmd.Parameters.AddWithValue("?", If(Codigo_Modulo50, ""))
        Meucmd.Connection = Minhaligacao
        ''Tudo junto numa unica funcao
        MeuLeitorDeDados = Meucmd.ExecuteReader()
        MeuLeitorDeDados.Read()
        ' The column must be a Yes/No field. A NULL value or a missing row throws.
        Dim Retornoar As Boolean = MeuLeitorDeDados.GetBoolean(0)
        Minhaligacao.Close()
        Return Retornoar
    End Function
    ''' <summary>
    ''' Esta funcao verifica se a licença já foi usada anteriomente neste mesmo modulo
    ''' </summary>
    ''' <param name="S_LicencasT50"></param>
    ''' <param name="Codigo_Modulo50"></param>
    ''' <param name="lICENCA50"></param>
    ''' <returns></returns>
    Public Shared Function ESTA_LICENCA_AINDA_NAO_FOI_USADA_NESTE_MODULO(ByVal S_LicencasT50 As String, ByVal Codigo_Modulo50 As String, ByVal lICENCA50 As String) As Boolean
        Dim MeuLeitorDeDados As OleDbDataReader
        Dim Meucmd As New OleDbCommand
        Dim Minhaligacao As New OleDbConnection
        Minhaligacao.ConnectionString = S_LicencasT50
        Minhaligacao.Open()
        Dim condicao = " where CodigoDoModulo = ? AND Serial = ?"
        Dim SQL = "SELECT CounT(CodigoDoModulo) FROM tb00Registos" & condicao & ""
        Meucmd.CommandText = SQL
        Meucmd.CommandType = CommandType.Text
        ' OleDb binds "?" placeholders by the order they are added, not by name. The module code
        ' must be added before the serial to match the WHERE clause.
        Meucmd.Parameters.AddWithValue("?", If(Codigo_Modulo50, ""))
        Meucmd.Parameters.AddWithValue("?", If(lICENCA50, ""))
        Meucmd.Connection = Minhaligacao
        ''Tudo junto numa unica funcao
        MeuLeitorDeDados = Meucmd.ExecuteReader()
        MeuLeitorDeDados.Read()
        Dim Retornoar As Integer = MeuLeitorDeDados(0)
        Minhaligacao.Close()
        ' COUNT never returns a negative number, so this is True exactly when no row has both this
        ' module code and this serial.
        Return Retornoar <= 0
    End Function
    ''' <summary>
    ''' ELA FICA FUNDA NA RETAGUARDA troca o nome pelo codigo do modulo
    ''' </summary>
    ''' <param name="S_LicencasT50"></param>
    ''' <param name="Nome_Modulo50"></param>
    ''' <returns></returns>
    Public Shared Function BUSCAR_CODIGO_POR_NOME(ByVal S_LicencasT50 As String, ByVal Nome_Modulo50 As String) As String
        Dim MeuLeitorDeDados As OleDbDataReader
        Dim Meucmd As New OleDbCommand
        Dim Minhaligacao As New OleDbConnection
        Minhaligacao.ConnectionString = S_LicencasT50
        Minhaligacao.Open()
        Dim SQL = "SELECT CodigoDoModulo FROM tb00Registos where NomeDoModulo = ?"
        Meucmd.CommandText = SQL
        Meucmd.CommandType = CommandType.Text
        Meucmd.Parameters.AddWithValue("?", If(Nome_Modulo50, ""))
        Meucmd.Connection = Minhaligacao
        ''Tudo junto numa unica funcao
        MeuLeitorDeDados = Meucmd.ExecuteReader()
        MeuLeitorDeDados.Read()
        Dim Result As String = MeuLeitorDeDados(0)
        Minhaligacao.Close()
        Return Result
    End Function
    Public Shared Function BUSCAR_DATA_DE_INSTALACAO(ByVal S_LicencasT50 As String) As Date
        Dim MeuLeitorDeDados As OleDbDataReader
        Dim Meucmd As New OleDbCommand
        Dim Minhaligacao As New OleDbConnection
        Minhaligacao.ConnectionString = S_LicencasT50
        Minhaligacao.Open()
        ' The ascending order makes the first row the earliest installation date. An empty table
        ' throws on the read.
        Dim SQL = " order by DataInstalacao ASC"
        SQL = "SELECT DataInstalacao FROM tb00Registos" & SQL & ""
        Meucmd.CommandText = SQL
        Meucmd.CommandType = CommandType.Text
        Meucmd.Connection = Minhaligacao
        ''Tudo junto numa unica funcao
        MeuLeitorDeDados = Meucmd.ExecuteReader()
        MeuLeitorDeDados.Read()
        Dim Result As Date = MeuLeitorDeDados(0)
        Minhaligacao.Close()
        Return Result
    End Function
    Public Shared Function BUSCAR_NOME_POR_CODIGO(ByVal S_LicencasT50 As String, ByVal Codigo_Modulo50 As String) As String
        Dim MeuLeitorDeDados As OleDbDataReader
        Dim Meucmd As New OleDbCommand
        Dim Minhaligacao As New OleDbConnection
        Minhaligacao.ConnectionString = S_LicencasT50
        Minhaligacao.Open()
        Dim SQL = "SELECT NomeDoModulo FROM tb00Registos where CodigoDoModulo = ?"
        Meucmd.CommandText = SQL
        Meucmd.CommandType = CommandType.Text
        Meucmd.Parameters.AddWithValue("?", If(Codigo_Modulo50, ""))
        Meucmd.Connection = Minhaligacao
        ''Tudo junto numa unica funcao
        MeuLeitorDeDados = Meucmd.ExecuteReader()
        MeuLeitorDeDados.Read()
        Dim Result As String = MeuLeitorDeDados(0)
        Minhaligacao.Close()
        Return Result
    End Function
    ''' <summary>
    ''' ESTA FUNCAO INICIALIZA  TODOS MODULOS! 
    ''' </summary>
    ''' <param name="S_LicencasT50">
    ''' Ela é usada para FAZER TODOS MODULOS FALTAR LICENCAS DO DEMO!
    ''' </param>
    ''' <returns>
    ''' este retorno nao é tão importante apenas testa se pode haver registros, 
    ''' meu principal trabalho é inicializar todos modulos
    ''' </returns>
    Public Shared Function INICIALIZAR_TODOS_MODULOS(ByVal S_LicencasT50 As String, ByVal Data_de_Inst5050 As String) As Integer
        Dim nossacrypro As New CriptoNataEstatico
        ' "0" is stored encrypted so the column keeps the same encrypted form. A demo serial skips
        ' decryption anyway.
        Dim MeuLastKeyTime As String = nossacrypro.EXCRIPTAR_TEXTO("0")
        Dim MeuLeitorDeDados As OleDbDataReader
        Dim Meucmd As New OleDbCommand
        Dim Minhaligacao As New OleDbConnection
        Minhaligacao.ConnectionString = S_LicencasT50
        Minhaligacao.Open()
        ' There is no WHERE clause, so every module is reset to the 'Demo' serial with the given
        ' date in all three date columns.
        Dim SQL = "Serial = 'Demo', DataInstalacao = ?, DataUltimaActualizacao = ?, DataRegisto = ?, LastKeyTime = ?"
        SQL = "UPDATE tb00Registos SET " & SQL & ""
        Meucmd.CommandText = SQL
        Meucmd.CommandType = CommandType.Text
        Meucmd.Parameters.AddWithValue("?", If(Data_de_Inst5050, ""))
        Meucmd.Parameters.AddWithValue("?", If(Data_de_Inst5050, ""))
        Meucmd.Parameters.AddWithValue("?", If(Data_de_Inst5050, ""))
        Meucmd.Parameters.AddWithValue("?", If(MeuLastKeyTime, ""))
        Meucmd.Connection = Minhaligacao
        ''Tudo junto numa unica funcao
        MeuLeitorDeDados = Meucmd.ExecuteReader()
        ' For an UPDATE run through ExecuteReader, RecordsAffected gives the number of rows
        ' changed, here the number of modules reset.
        Dim Result As Integer = MeuLeitorDeDados.RecordsAffected
        Minhaligacao.Close()
        Return Result
    End Function
    ''' <summary>
    ''' faz Activacao ou desactivacao do modulo com o seu codigo!
    ''' </summary>
    ''' <param name="S_LicencasT50"></param>
    ''' <param name="CodigoDoModulo50"></param>
    ''' <param name="Extado_Sim_ou_nao50"></param>
    ''' <returns></returns>
    Public Shared Function Activar_ou_desactivar(ByVal S_LicencasT50 As String, ByVal CodigoDoModulo50 As String, ByVal Extado_Sim_ou_nao50 As Boolean) As Boolean
        Dim MeuLeitorDeDados As OleDbDataReader
        Dim Meucmd As New OleDbCommand
        Dim Minhaligacao As New OleDbConnection
        Minhaligacao.ConnectionString = S_LicencasT50
        Minhaligacao.Open()
        ' The Boolean is concatenated as the text True or False, which Access SQL reads as a
        ' Yes/No value.
        Dim SQL = "EstadoDeActividade = " & Extado_Sim_ou_nao50 & ""
        Dim SQL2 = " WHERE CodigoDoModulo = ?"
        SQL = "UPDATE tb00Registos SET " & SQL & SQL2 & ""
        Meucmd.CommandText = SQL
        Meucmd.CommandType = CommandType.Text
        Meucmd.Parameters.AddWithValue("?", If(CodigoDoModulo50, ""))
        Meucmd.Connection = Minhaligacao
        ''Tudo junto numa unica funcao
        MeuLeitorDeDados = Meucmd.ExecuteReader()
        Dim N As Integer = MeuLeitorDeDados.RecordsAffected
        Minhaligacao.Close()
        ' This returns True only when exactly one row matched. If no row or several rows share the
        ' code it returns False, although several rows would still have been updated.
        If N = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Shared Sub ACTUALIZAR_DATA_DO_ULTIMO_USO(ByVal S_LicencasT50 As String, ByVal Data_Instalacao50 As Date)
        Dim MeuLeitorDeDados As OleDbDataReader
        Dim Meucmd As New OleDbCommand
        Dim Minhaligacao As New OleDbConnection
        Minhaligacao.ConnectionString = S_LicencasT50
        Minhaligacao.Open()
        ' There is no WHERE clause, so the date is written to every module.
        Dim SQL = "DataUltimaActualizacao = ?"
        SQL = "UPDATE tb00Registos SET " & SQL & ""
        Meucmd.CommandText = SQL
        Meucmd.CommandType = CommandType.Text
        Meucmd.Parameters.AddWithValue("?", CStr(Data_Instalacao50))
        Meucmd.Connection = Minhaligacao
        ''Tudo junto numa unica funcao
        MeuLeitorDeDados = Meucmd.ExecuteReader()
        ' The message is shown whether or not any row was updated.
        MessageBox.Show("ACTUALIZADO COM SUCESSO")
        Minhaligacao.Close()
    End Sub
    ''' <summary>
    ''' esta funcao ACTUALIZA UM DADO MODULO info o seYo Serial.
    ''' </summary>
    ''' <param name="S_LicencasT50"></param>
    ''' <param name="CodigoModulo50">
    ''' ela trabalha com o Where "CodigoDoModulo"
    ''' </param>
    ''' <param name="CodigoDePerceiro50"></param>
    ''' <param name="Serial50"></param>
    ''' <param name="TempoExistenteDaChaveAnterior50"></param>
    ''' <returns></returns>
    Public Shared Function ACTUALIZAR_SERIAL_DE_UM_MODULO(ByVal S_LicencasT50 As String, ByVal CodigoModulo50 As String, ByVal CodigoDePerceiro50 As String, ByVal Serial50 As String, ByVal TempoExistenteDaChaveAnterior50 As Integer) As Boolean
        Dim nossacrypro As New CriptoNataEstatico
        Dim crypro As New LicencaControladorACC1111
        ' The carried-over day count is stored encrypted. BUSCAR_POR_CODIGO_DO_MODULO decrypts it
        ' and adds it to the remaining days.
        Dim MeuLastKeyTime As String = nossacrypro.EXCRIPTAR_TEXTO(TempoExistenteDaChaveAnterior50)
        Dim BolDize As Boolean = False

        ' This compares against the serial of the first row the query returns, whatever module
        ' that row belongs to.
        Dim SerialExistente As String = BUSCAR_SERIAL(S_LicencasT50)
        'se deste Modulo o Serial nao é identico ao que queremos eviar
        If SerialExistente <> Serial50 Then
            'Testando se a nova chave é valida
            If ValidadordeSerial.ESTE_SERIAL_EH_VALIDO(Serial50) Then
                Dim MeuLeitorDeDados As OleDbDataReader
                Dim Meucmd As New OleDbCommand
                Dim Minhaligacao As New OleDbConnection
                ' Date part only, written as text in the current culture's format through CStr.
                Dim Hoje As Date = Now.Date
                Minhaligacao.ConnectionString = S_LicencasT50
                Minhaligacao.Open()
                Dim Parte1 = "Serial = ?, DataRegisto = ?,"
                Dim Parte2 = "LastKeyTime = ?, ParceiroKey = ?"
                Dim SQL = Parte1 & Parte2
                SQL = "UPDATE tb00Registos SET " & SQL & ""
                Dim SQL2 = " WHERE CodigoDoModulo = ?"
                SQL = SQL & SQL2 & ""
                Meucmd.CommandText = SQL
                Meucmd.CommandType = CommandType.Text
                ' These five parameters must stay in the same order as the placeholders: Serial,
                ' DataRegisto, LastKeyTime, ParceiroKey, then CodigoDoModulo.
                Meucmd.Parameters.AddWithValue("?", If(Serial50, ""))
                Meucmd.Parameters.AddWithValue("?", CStr(Hoje))
                Meucmd.Parameters.AddWithValue("?", If(MeuLastKeyTime, ""))
                Meucmd.Parameters.AddWithValue("?", If(CodigoDePerceiro50, ""))
                Meucmd.Parameters.AddWithValue("?", If(CodigoModulo50, ""))
                Meucmd.Connection = Minhaligacao
                MeuLeitorDeDados = Meucmd.ExecuteReader()
                Dim Teste As Integer = MeuLeitorDeDados.RecordsAffected()
                Minhaligacao.Close()
                If Teste = 1 Then
                    BolDize = True
                Else
                    MessageBox.Show("Falha ao tentar Actualizar!")
                    BolDize = False
                End If
            Else
                MessageBox.Show("O CÔDIGO INFORMADO NÃO ESTÁ CORRECTO!", "Validação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                BolDize = False
            End If
        Else
            MessageBox.Show("ESTA CHAVE JÁ ESTÁ EM USO!", "Validação de dados", MessageBoxButtons.OK, MessageBoxIcon.Error)
            BolDize = False
        End If
        Return BolDize
    End Function
    ''' <summary>
    ''' esta funcao tvz tem um erro se em vez de UTILIZAR UM MODULO COM ESSE CONTROLOADOR FOR DIRECTO NESTE, 
    ''' AS CONSULTAS AFECTARIAO TODOS OS MODULOS
    ''' </summary>
    ''' <returns>
    ''' retorna o Serial do primeiro registo
    ''' </returns>
    Public Shared Function BUSCAR_SERIAL(ByVal S_LicencasT50 As String) As String
        Dim MeuLeitorDeDados As OleDbDataReader
        Dim Meucmd As New OleDbCommand
        Dim Minhaligacao As New OleDbConnection
        Minhaligacao.ConnectionString = S_LicencasT50
        Minhaligacao.Open()
        Dim SQL = "SELECT Serial FROM tb00Registos"
        SQL = SQL & ""
        Meucmd.CommandText = SQL
        Meucmd.CommandType = CommandType.Text
        Meucmd.Connection = Minhaligacao
        ''Tudo junto numa unica funcao
        MeuLeitorDeDados = Meucmd.ExecuteReader()
        MeuLeitorDeDados.Read()
        ' GetString throws on an empty table or a NULL serial. The row returned first is not
        ' ordered.
        Dim Meudado As String = MeuLeitorDeDados.GetString(0)
        Minhaligacao.Close()
        Return Meudado

    End Function
End Class
