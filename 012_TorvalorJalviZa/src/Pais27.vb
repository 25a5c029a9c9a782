' Country records are read and written over OLE DB, mostly in table Tb00Paises, with a province
' count taken from Tb00Provincias and an XML import that writes to Tb00TodosPaisesPaises. Each
' shared method opens its own connection from the connection string it is given, runs one command
' and closes it. OLE DB binds parameters by position, so the order of the AddWithValue calls must
' follow the order of the ? marks. The names given to AddWithValue are not used for binding. The
' list methods read only country codes and then call BUSCAR_UM_PAIS_POR_CODIGO_OU_CODIGO_ISO for
' each code to build the Pais27 objects. Deletion only sets the Excluido flag, and several
' listings filter on that flag.
Imports System.Data.OleDb
Imports System.Xml


Public Class Pais27

    Public Property CodigoPais As String
    Public Property Designacao As String
    Public Property CodigoISO As String
    ''' <summary>
    ''' Holds the Excluido column as text. BUSCAR_UM_PAIS_POR_CODIGO_OU_CODIGO_ISO compares it with
    ''' False, which relies on VB converting the string to Boolean.
    ''' </summary>
    Public Property ExcluidoEN As String
    ''' <summary>
    ''' Set from ExcluidoEN: "Para Clientes e Facturacao" when the country is not excluded, "Apenas
    ''' para Clientes" when it is.
    ''' </summary>
    Public Property EstadoMensagem As String

    ''' <summary>
    ''' Inserts a new Tb00Paises row with Excluido False and the ISO code as its country code, then
    ''' returns that code.
    ''' </summary>
    Public Shared Function ADICIONAR(String_de_Conexao50 As String,
                                     Designacao50 As String,
                                     CodigoIso50 As String) As String


        Dim Excluido50 As Boolean = False
        ' The number comes from Buscas.BUSCAR_NOVA_NUMERACAO before the connection opens, and it
        ' is concatenated into the SQL text rather than bound as a parameter.
        Dim TabelaOuPostoNumerico As Integer = Buscas.BUSCAR_NOVA_NUMERACAO(String_de_Conexao50, "Tb00Paises", "Numeracao")


        ' CodigoPais is the ISO code itself. Adding "PT" stores CodigoPais "PT" and CodigoISO
        ' "PT", so lookups that match either column find the row through both.
        Dim CodigoPais50 As String = CodigoIso50


        Dim ConexaoSQL As New OleDbConnection
        Dim ComandoSQL As New OleDbCommand

        ConexaoSQL.ConnectionString = String_de_Conexao50
        ConexaoSQL.Open()
        Dim LerSQL As OleDbDataReader
        Dim Campos As String = "Numeracao, CodigoPais, Designacao, Excluido, CodigoISO"
        ' Excluido50 concatenates as the text "False". With a Numeracao of 7 the clause reads "7,
        ' ?, ?, False, ?", and the three ? marks are filled by the next parameters in order.
        Dim Valores As String = TabelaOuPostoNumerico & ", ?, ?, " & Excluido50 & ", ?"
        Dim SqlTexto As String = "INSERT INTO Tb00Paises (" & Campos & ") VALUES (" & Valores & ")"
        ComandoSQL.CommandText = SqlTexto
        ComandoSQL.CommandType = CommandType.Text
        ComandoSQL.Connection = ConexaoSQL
        ' Positional binding: CodigoPais, then Designacao, then CodigoISO, matching the three ?
        ' marks. A Nothing argument is sent as an empty string.
        ComandoSQL.Parameters.AddWithValue("@CodigoPais", If(CodigoPais50, ""))
        ComandoSQL.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        ComandoSQL.Parameters.AddWithValue("@CodigoISO", If(CodigoIso50, ""))
        LerSQL = ComandoSQL.ExecuteReader()
        ConexaoSQL.Close()

        Return CodigoPais50



    End Function

    ''' <summary>
    ''' Counts the Tb00Provincias rows whose CodigoPais equals the argument. COUNT always yields one
    ''' row, so Read followed by Item(0) is valid, and a country with no provinces gives 0.
    ''' </summary>
    Public Shared Function QUANTAS_PROVINCIAS_TEM_ESTE_PAIS(String_de_Conexao50 As String,
                                                            IdPais50 As String) As Integer
        Dim ConexaoSQL As New OleDbConnection
        Dim ComandoSQL As New OleDbCommand

        ConexaoSQL.ConnectionString = String_de_Conexao50
        ConexaoSQL.Open()
        Dim LerSQL As OleDbDataReader
        Dim CriterioTexto1 As String = " WHERE CodigoPais = ?"
        Dim SqlTexto As String = "SELECT COUNT(CodigoProvincia) FROM Tb00Provincias" & CriterioTexto1 & ""
        ComandoSQL.CommandText = SqlTexto
        ComandoSQL.CommandType = CommandType.Text
        ComandoSQL.Connection = ConexaoSQL
        ComandoSQL.Parameters.AddWithValue("@CodigoPais", If(IdPais50, ""))
        LerSQL = ComandoSQL.ExecuteReader()
        LerSQL.Read()
        Dim quantas As Integer = LerSQL.Item(0)
        ConexaoSQL.Close()
        Return quantas
    End Function


    ' Adicionar países a partir do XML
    Public Shared Function ADICIONAR_PAISES_DO_XML(String_de_Conexao50 As String, xmlTexto As String) As Integer
        ' Parses text such as <Paises><Pais CodigoIsoPais="PT" NomePais="Portugal"/></Paises> and
        ' inserts one row per usable Pais element. Returns the number inserted, or -1 if anything
        ' throws. Rows inserted before an exception stay in the table.
        Try
            Dim Adicionados As Integer = 0
            Dim xmlDoc As New XmlDocument()
            ' With no resolver, the document does not fetch external resources such as DTDs or
            ' external entities while loading.
            xmlDoc.XmlResolver = Nothing
            xmlDoc.LoadXml(xmlTexto)
            ' "//Pais" selects Pais elements at any depth, in document order.
            Dim paisesNodeList As XmlNodeList = xmlDoc.SelectNodes("//Pais")
            For Each pais As XmlNode In paisesNodeList
                If pais.Attributes IsNot Nothing Then
                    Dim CodigoIsoPais As String = ""
                    Dim NomePais As String = ""
                    Dim codigoIsoPaisAttr As XmlAttribute = pais.Attributes("CodigoIsoPais")
                    Dim nomePaisAttr As XmlAttribute = pais.Attributes("NomePais")
                    If codigoIsoPaisAttr IsNot Nothing Then CodigoIsoPais = codigoIsoPaisAttr.Value
                    If nomePaisAttr IsNot Nothing Then NomePais = nomePaisAttr.Value
                    ' An element missing either attribute, or with either one empty, is skipped
                    ' and not counted.
                    If Not String.IsNullOrEmpty(CodigoIsoPais) AndAlso Not String.IsNullOrEmpty(NomePais) Then
                        Dim novoCodigo As String = ADICIONAR_PAIS_INDIVIDUAL(String_de_Conexao50, NomePais, CodigoIsoPais)
                        ' ADICIONAR_PAIS_INDIVIDUAL returns its non-empty ISO argument, so each
                        ' insert that completes adds one. A failed insert throws to the Catch
                        ' instead.
                        If Not String.IsNullOrEmpty(novoCodigo) Then
                            Adicionados += 1
                        End If
                    End If
                End If
            Next
            Return Adicionados
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Writes only the ISO code and name to Tb00TodosPaisesPaises, not to Tb00Paises. Using
    ''' disposes the connection even when ExecuteNonQuery throws, before the caller's Catch returns
    ''' -1.
    ''' </summary>
    Private Shared Function ADICIONAR_PAIS_INDIVIDUAL(String_de_Conexao50 As String, Designacao50 As String, CodigoIso50 As String) As String
        Using ConexaoSQL As New OleDbConnection
        Dim ComandoSQL As New OleDbCommand
        ConexaoSQL.ConnectionString = String_de_Conexao50
        ConexaoSQL.Open()
        Dim Campos As String = "CodigoIsoDoPais, Designacao"
        Dim Valores As String = "?, ?"
        Dim SqlTexto As String = "INSERT INTO Tb00TodosPaisesPaises (" & Campos & ") VALUES (" & Valores & ")"
        ComandoSQL.CommandText = SqlTexto
        ComandoSQL.CommandType = CommandType.Text
        ComandoSQL.Connection = ConexaoSQL
        ComandoSQL.Parameters.AddWithValue("@CodigoIsoDoPais", If(CodigoIso50, ""))
        ' There is no Nothing fallback here as there is for the ISO code; the only caller passes a
        ' non-empty name.
        ComandoSQL.Parameters.AddWithValue("@Designacao", Designacao50.ToString())
        ComandoSQL.ExecuteNonQuery()
        ConexaoSQL.Close()
        End Using
        Return CodigoIso50
    End Function

    ''' <summary>
    ''' Changes the name and ISO code of the row whose CodigoPais equals IdPais50. CodigoPais itself
    ''' is not changed, so a row added as "PT" keeps CodigoPais "PT" even after its ISO code is
    ''' edited.
    ''' </summary>
    Public Shared Function ACTUALIZA(StCon50 As String,
                                     IdPais50 As String,
                                     Designacao50 As String,
                                     Iso50 As String) As Boolean


        Dim ConexaoSQL As New OleDbConnection
        Dim ComandoSQL As New OleDbCommand

        ConexaoSQL.ConnectionString = StCon50
        ConexaoSQL.Open()
        Dim LerSQL As OleDbDataReader

        Dim setValor As String


        setValor = ""
        setValor = setValor & "Designacao = ?, "
        setValor = setValor & "CodigoISO = ?"

        Dim SqlTexto As String = "UPDATE Tb00Paises SET " & setValor & " WHERE CodigoPais = ?"

        ComandoSQL.CommandText = SqlTexto
        ComandoSQL.CommandType = CommandType.Text
        ComandoSQL.Connection = ConexaoSQL
        ' The first two values fill the SET clause and the third fills the WHERE clause. Swapping
        ' these lines would write the values into the wrong columns or match the wrong row.
        ComandoSQL.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        ComandoSQL.Parameters.AddWithValue("@CodigoISO", If(Iso50, ""))
        ComandoSQL.Parameters.AddWithValue("@CodigoPais", If(IdPais50, ""))
        LerSQL = ComandoSQL.ExecuteReader()

        ' RecordsAffected is the number of rows the UPDATE changed, 0 when no row has that
        ' CodigoPais.
        Dim Result = LerSQL.RecordsAffected
        ConexaoSQL.Close()

        ' True is returned only when exactly one row matched IdPais50.
        If Result = 1 Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Marks the row whose CodigoPais equals the argument as excluded instead of deleting it. The
    ''' row still appears in LISTAR and in lookups, and its EstadoMensagem becomes "Apenas para
    ''' Clientes".
    ''' </summary>
    Public Shared Function EXCLUIR(String_de_Conexao50 As String, CodigoProvincia50 As String) As Boolean


        Dim ConexaoSQL As New OleDbConnection
        Dim ComandoSQL As New OleDbCommand

        ConexaoSQL.ConnectionString = String_de_Conexao50
        ConexaoSQL.Open()
        Dim LerSQL As OleDbDataReader
        Dim CriterioTexto As String = " WHERE CodigoPais = ?"
        Dim SqlTexto As String = "UPDATE Tb00Paises SET Excluido = True" & CriterioTexto & ""
        ComandoSQL.CommandText = SqlTexto
        ComandoSQL.CommandType = CommandType.Text
        ComandoSQL.Connection = ConexaoSQL
        ComandoSQL.Parameters.AddWithValue("@CodigoPais", If(CodigoProvincia50, ""))
        LerSQL = ComandoSQL.ExecuteReader()

        Dim Result = LerSQL.RecordsAffected
        ConexaoSQL.Close()

        ' As in ACTUALIZA, True is returned only when exactly one row was affected.
        If Result = 1 Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Returns every country, excluded ones included, ordered by name. For N rows this runs N+1
    ''' queries, and each lookup opens a second connection while this reader is still open.
    ''' </summary>
    Public Shared Function LISTAR(String_de_Conexao50 As String) As List(Of Pais27)


        Dim ConexaoSQL As New OleDbConnection
        Dim ComandoSQL As New OleDbCommand

        ConexaoSQL.ConnectionString = String_de_Conexao50
        ConexaoSQL.Open()
        Dim LerSQL As OleDbDataReader

        Dim listaDeCampos As String = "CodigoPais, Designacao, CodigoISO"
        Dim SqlTexto As String = "SELECT " & listaDeCampos & " FROM Tb00Paises ORDER BY Designacao"
        SqlTexto = SqlTexto

        ComandoSQL.CommandText = SqlTexto
        ComandoSQL.CommandType = CommandType.Text
        ComandoSQL.Connection = ConexaoSQL
        LerSQL = ComandoSQL.ExecuteReader()

        Dim listaDePaises As New List(Of Pais27)
        Dim contADO As Integer = 0
        Dim objSQL As Pais27

        Do While LerSQL.Read()
            objSQL = New Pais27
            ' The lookup result replaces the object created on the line above. The Object code is
            ' converted implicitly to String, and the lookup matches either CodigoPais or
            ' CodigoISO and takes the first row it reads.
            objSQL = BUSCAR_UM_PAIS_POR_CODIGO_OU_CODIGO_ISO(String_de_Conexao50, LerSQL.Item(0))
            listaDePaises.Add(objSQL)
        Loop

        ConexaoSQL.Close()
        Return listaDePaises

    End Function

    ''' <summary>
    ''' Builds a Pais27 from the first row whose CodigoPais or CodigoISO equals the argument. With
    ''' no matching row, Read returns False and Item(0) throws, and Using still disposes the
    ''' connection.
    ''' </summary>
    Public Shared Function BUSCAR_UM_PAIS_POR_CODIGO_OU_CODIGO_ISO(String_de_Conexao50 As String,
                                                       CodigoPais_Ou_ISO50 As String) As Pais27

        Using ConexaoSQL As New OleDbConnection
        Dim ComandoSQL As New OleDbCommand

        ConexaoSQL.ConnectionString = String_de_Conexao50
        ConexaoSQL.Open()
        Dim LerSQL As OleDbDataReader

        Dim listaDeCampos As String = "CodigoPais, Designacao, CodigoISO, Excluido"
        Dim SqlTexto As String = "SELECT " & listaDeCampos & " FROM Tb00Paises WHERE CodigoPais = ? or CodigoISO = ?"
        SqlTexto = SqlTexto

        ComandoSQL.CommandText = SqlTexto
        ComandoSQL.CommandType = CommandType.Text
        ComandoSQL.Connection = ConexaoSQL
        ' The same value is bound twice because each ? needs its own parameter.
        ComandoSQL.Parameters.AddWithValue("@CodigoPais", If(CodigoPais_Ou_ISO50, ""))
        ComandoSQL.Parameters.AddWithValue("@CodigoISO", If(CodigoPais_Ou_ISO50, ""))
        LerSQL = ComandoSQL.ExecuteReader()
        LerSQL.Read()

        Dim objSQL As New Pais27

        objSQL.CodigoPais = LerSQL.Item(0)
        objSQL.Designacao = LerSQL.Item(1)
        objSQL.CodigoISO = LerSQL.Item(2)
        objSQL.ExcluidoEN = LerSQL.Item(3)

        ' ExcluidoEN is a String, so VB converts it for the comparison. "False" takes the first
        ' branch and "True" takes the second.
        If objSQL.ExcluidoEN = False Then
            objSQL.EstadoMensagem = "Para Clientes e Facturacao"
        Else
            objSQL.EstadoMensagem = "Apenas para Clientes"
        End If


        ConexaoSQL.Close()
        Return objSQL
        End Using

    End Function

    ''' <summary>
    ''' Substring search on the name, limited to non-excluded countries and ordered by name. Each
    ''' code found is expanded through BUSCAR_UM_PAIS_POR_CODIGO_OU_CODIGO_ISO, as in LISTAR.
    ''' </summary>
    Public Shared Function LISTAR_POR_NOME(String_de_Conexao50 As String,
                                     Designacao50 As String) As List(Of Pais27)


        Dim ConexaoSQL As New OleDbConnection
        Dim ComandoSQL As New OleDbCommand

        ConexaoSQL.ConnectionString = String_de_Conexao50
        ConexaoSQL.Open()
        Dim LerSQL As OleDbDataReader

        Dim listaDeCampos As String = "CodigoPais"
        Dim SqlTexto As String = "SELECT " & listaDeCampos & " FROM Tb00Paises where Excluido = False and designacao like ? ORDER BY Designacao"
        SqlTexto = SqlTexto

        ComandoSQL.CommandText = SqlTexto
        ComandoSQL.CommandType = CommandType.Text
        ComandoSQL.Connection = ConexaoSQL
        ' Wrapping the text gives "ang" → "%ang%", which matches "Angola". A Nothing argument
        ' concatenates as "%%", which matches every non-null name.
        ComandoSQL.Parameters.AddWithValue("@Designacao", "%" & Designacao50 & "%")
        LerSQL = ComandoSQL.ExecuteReader()

        Dim listaDePaises As New List(Of Pais27)
        Dim contADO As Integer = 0
        Dim objSQL As Pais27

        Do While LerSQL.Read()
            objSQL = New Pais27
            objSQL = BUSCAR_UM_PAIS_POR_CODIGO_OU_CODIGO_ISO(String_de_Conexao50, LerSQL.Item(0))
            listaDePaises.Add(objSQL)
        Loop

        ConexaoSQL.Close()
        Return listaDePaises

    End Function

    ''' <summary>
    ''' Exact match on the name, returning the code from the first row read. With no match, Item(0)
    ''' throws, and EXISTE_UM_PAIS_COM_ESTE_NOME can be used to check first.
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_POR_DESIGNACAO(String_de_Conexao50 As String,
                                                  Designacao50 As String) As String

        Using ConexaoSQL As New OleDbConnection
        Dim ComandoSQL As New OleDbCommand

        ConexaoSQL.ConnectionString = String_de_Conexao50
        ConexaoSQL.Open()
        Dim LerSQL As OleDbDataReader

        Dim SqlTexto As String = "SELECT CodigoPais FROM Tb00Paises WHERE Designacao = ?"
        ComandoSQL.CommandText = SqlTexto
        ComandoSQL.CommandType = CommandType.Text
        ComandoSQL.Connection = ConexaoSQL
        ComandoSQL.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        LerSQL = ComandoSQL.ExecuteReader()
        LerSQL.Read()

        Dim Resultado As String = LerSQL.Item(0)
        ConexaoSQL.Close()
        Return Resultado
        End Using

    End Function

    ''' <summary>
    ''' Counts the rows whose name is exactly Nome50, excluded rows included, and returns True for
    ''' one or more. COUNT(CodigoISO) does not count rows whose CodigoISO is null.
    ''' </summary>
    Public Shared Function EXISTE_UM_PAIS_COM_ESTE_NOME(StCon50 As String,
                                                  Nome50 As String) As Boolean

        Dim ConexaoSQL As New OleDbConnection
        Dim ComandoSQL As New OleDbCommand

        ConexaoSQL.ConnectionString = StCon50
        ConexaoSQL.Open()
        Dim LerSQL As OleDbDataReader
        Dim CriterioTexto As String = " WHERE Designacao = ?"
        Dim SqlTexto As String = "SELECT COUNT(CodigoISO) FROM Tb00Paises" & CriterioTexto & ""
        ComandoSQL.CommandText = SqlTexto
        ComandoSQL.CommandType = CommandType.Text
        ComandoSQL.Connection = ConexaoSQL
        ComandoSQL.Parameters.AddWithValue("@Designacao", If(Nome50, ""))
        LerSQL = ComandoSQL.ExecuteReader()
        LerSQL.Read()

        Dim quantos As Integer = LerSQL.Item(0)
        ConexaoSQL.Close()
        Return If(quantos > 0, True, False)

    End Function
    '==================================================================================================
    Public Shared Function EXISTE_UM_PAIS_COM_ESTE_CODIGO_ISO(StCon50 As String, CodigoIso50 As String) As Boolean
        ' Returns True when the value is already used as a CodigoPais or a CodigoISO. ADICIONAR
        ' stores the ISO code in both columns, so either match means that code is taken.
        Dim ConexaoSQL As New OleDbConnection
        Dim ComandoSQL As New OleDbCommand

        ConexaoSQL.ConnectionString = StCon50
        ConexaoSQL.Open()
        Dim LerSQL As OleDbDataReader
        Dim CriterioTexto As String = " WHERE CodigoPais = ? or CodigoISO = ?"
        Dim SqlTexto As String = "SELECT COUNT(CodigoISO) FROM Tb00Paises" & CriterioTexto & ""
        ComandoSQL.CommandText = SqlTexto
        ComandoSQL.CommandType = CommandType.Text
        ComandoSQL.Connection = ConexaoSQL
        ComandoSQL.Parameters.AddWithValue("@CodigoPais", If(CodigoIso50, ""))
        ComandoSQL.Parameters.AddWithValue("@CodigoISO", If(CodigoIso50, ""))
        LerSQL = ComandoSQL.ExecuteReader()
        LerSQL.Read()

        Dim quantos As Integer = LerSQL.Item(0)
        ConexaoSQL.Close()
        Return If(quantos > 0, True, False)

    End Function
    '==================================================================================================
    Public Shared Function BUSCAR_DESIGNACAO_POR_CODIGO_OU_ISO(String_de_Conexao50 As String, IdPaisOuISO50 As String) As String
        ' Returns the name of the first row matching the code or the ISO code. Like
        ' BUSCAR_CODIGO_POR_DESIGNACAO, it throws when no row matches.
        Using ConexaoSQL As New OleDbConnection
        Dim ComandoSQL As New OleDbCommand

        ConexaoSQL.ConnectionString = String_de_Conexao50
        ConexaoSQL.Open()
        Dim LerSQL As OleDbDataReader

        Dim SqlTexto As String = "SELECT Designacao FROM Tb00Paises WHERE CodigoPais = ? or CodigoISO = ?"
        ComandoSQL.CommandText = SqlTexto
        ComandoSQL.CommandType = CommandType.Text
        ComandoSQL.Connection = ConexaoSQL
        ComandoSQL.Parameters.AddWithValue("@CodigoPais", If(IdPaisOuISO50, ""))
        ComandoSQL.Parameters.AddWithValue("@CodigoISO", If(IdPaisOuISO50, ""))
        LerSQL = ComandoSQL.ExecuteReader()
        LerSQL.Read()

        Dim Resultado As String = LerSQL.Item(0)
        ConexaoSQL.Close()
        Return Resultado
        End Using

    End Function
    '==================================================================================================
    Public Shared Function LISTAR_TODOS_CODIGOS_ISO(String_de_Conexao50 As String) As List(Of String)
        ' Returns the ISO codes of non-excluded countries, ordered by name rather than by code.
        ' GetString throws if a CodigoISO value is null.
        Dim ConexaoSQL As New OleDbConnection
        Dim ComandoSQL As New OleDbCommand

        ConexaoSQL.ConnectionString = String_de_Conexao50
        ConexaoSQL.Open()

        ComandoSQL.CommandText = "SELECT CodigoISO FROM Tb00Paises where Excluido = False ORDER BY Designacao"
        ComandoSQL.CommandType = CommandType.Text
        ComandoSQL.Connection = ConexaoSQL
        Dim LerSQL As OleDbDataReader = ComandoSQL.ExecuteReader()

        Dim codigosIso As New List(Of String)
        Do While LerSQL.Read()
            codigosIso.Add(LerSQL.GetString(0))
        Loop

        ConexaoSQL.Close()
        Return codigosIso
    End Function
    '==================================================================================================

    Public Shared Sub LISTAR_NO_COMBO_BOX(String_de_Conexao50 As String,
                                          comboDesignacao50 As ComboBox,
                                          MostrarExcluidos50 As Boolean)


        ' Fills the combo box with country names ordered by name. When MostrarExcluidos50 is True
        ' the WHERE clause becomes empty, leaving "SELECT Designacao FROM Tb00Paises ORDER BY
        ' Designacao".
        Dim ConexaoSQL As New OleDbConnection
        Dim ComandoSQL As New OleDbCommand

        ConexaoSQL.ConnectionString = String_de_Conexao50
        ConexaoSQL.Open()
        Dim LerSQL As OleDbDataReader

        Dim CriterioTexto As String = " where Excluido = False"
        If MostrarExcluidos50 = True Then
            CriterioTexto = ""
        End If
        Dim SqlTexto As String = "SELECT Designacao FROM Tb00Paises" & CriterioTexto & " ORDER BY Designacao"
        ComandoSQL.CommandText = SqlTexto
        ComandoSQL.CommandType = CommandType.Text
        ComandoSQL.Connection = ConexaoSQL
        LerSQL = ComandoSQL.ExecuteReader()

        ' The combo box is cleared before the loop, so repeated calls replace its items instead of
        ' adding to them. Each item is the raw value from Item(0).
        comboDesignacao50.Items.Clear()

        Do While LerSQL.Read()
            comboDesignacao50.Items.Add(LerSQL.Item(0))
        Loop

        ConexaoSQL.Close()

    End Sub
    ''' <summary>
    ''' Same query and MostrarExcluidos50 rule as LISTAR_NO_COMBO_BOX, but it returns the names as
    ''' strings. GetString throws on a null name.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_NOMES(String_de_Conexao50 As String,
                                               MostrarExcluidos50 As Boolean) As List(Of String)

        Dim ConexaoSQL As New OleDbConnection
        Dim ComandoSQL As New OleDbCommand

        ConexaoSQL.ConnectionString = String_de_Conexao50
        ConexaoSQL.Open()
        Dim LerSQL As OleDbDataReader

        Dim CriterioTexto As String = " where Excluido = False"
        If MostrarExcluidos50 = True Then
            CriterioTexto = ""
        End If
        Dim SqlTexto As String = "SELECT Designacao FROM Tb00Paises" & CriterioTexto & " ORDER BY Designacao"
        ComandoSQL.CommandText = SqlTexto
        ComandoSQL.CommandType = CommandType.Text
        ComandoSQL.Connection = ConexaoSQL
        LerSQL = ComandoSQL.ExecuteReader()

        Dim PaisesNomes_Lista As New List(Of String)
        Do While LerSQL.Read()
            PaisesNomes_Lista.Add(LerSQL.GetString(0))
        Loop

        ConexaoSQL.Close()

        Return PaisesNomes_Lista

    End Function
End Class
