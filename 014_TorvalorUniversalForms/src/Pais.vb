' Stores and reads country records in an OLE DB database through shared functions, each opening
' its own connection from the connection string passed in, running one parameterised command and
' closing that connection. Rows live in Tb00Paises keyed by CodigoPais, with an ISO code, a name
' and an Excluido flag that hides a country without deleting it. ADICIONAR_PAISES_DO_XML writes to
' a separate table, Tb00TodosPaisesPaises. The list functions read codes first and then call
' BUSCAR_UM_PAIS_POR_CODIGO_OU_CODIGO_ISO per row, so each listed country costs a second
' connection and query. Parameters are positional "?" markers, so the order of AddWithValue calls
' must match the order of markers in the SQL text.
Imports System.Xml
Public Class Pais
    Public Property CodigoPais As String
    Public Property Designacao As String
    Public Property CodigoISO As String
    ''' <summary>
    ''' Holds the Excluido column as text, converted from the value read in
    ''' BUSCAR_UM_PAIS_POR_CODIGO_OU_CODIGO_ISO, and is compared back against False there.
    ''' </summary>
    Public Property ExcluidoEN As String
    ''' <summary>
    ''' Derived from the Excluido flag when a country is loaded, never read from the table.
    ''' </summary>
    Public Property EstadoMensagem As String

    ''' <summary>
    ''' Creates a country row and returns its new text code; the caller supplies only name, ISO code
    ''' and flag.
    ''' </summary>
    Public Shared Function ADICIONAR(ByVal String_de_Conexao50 As String, ByVal Designacao50 As String, ByVal CodigoIso50 As String, ByVal Excluido50 As Boolean) As String

        Dim NovoCodigo As Integer

        ' The same generated integer goes into Numeracao as a number and, after conversion, into
        ' CodigoPais as text, so both columns carry it.
        NovoCodigo = Buscas.BUSCAR_NOVA_NUMERACAO(String_de_Conexao50, "Tb00Paises", "Numeracao")

        Dim CodigoPais As String
        ' The text code is built from the number with a length argument of 2, and this string is
        ' what the function returns.
        CodigoPais = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(NovoCodigo, 2)


        Dim st As String
        Dim ObjCon As New OleDb.OleDbConnection
        Dim objCmd As New OleDb.OleDbCommand
        Dim ObjDr As OleDb.OleDbDataReader

        ObjCon.ConnectionString = String_de_Conexao50
        ObjCon.Open()

        Dim ListaDosCampos As String

        ListaDosCampos = "Numeracao" & _
            ", CodigoPais" & _
            ", Designacao" & _
            ", Excluido" & _
            ", CodigoISO"

        ' Five markers bound by position to the five AddWithValue calls below, in the order of
        ' ListaDosCampos: Numeracao, CodigoPais, Designacao, Excluido, CodigoISO.
        Dim ValorDosCampos As String = "?, ?, ?, ?, ?"

        st = "INSERT INTO Tb00Paises (" & ListaDosCampos & ") VALUES (" & ValorDosCampos & ")"

        objCmd.CommandText = st
        objCmd.CommandType = CommandType.Text
        objCmd.Connection = ObjCon
        objCmd.Parameters.AddWithValue("?", NovoCodigo)
        ' Concatenating with "" turns a Nothing argument into an empty string, so the column
        ' receives text rather than a null; the same idiom is used throughout the class.
        objCmd.Parameters.AddWithValue("?", CodigoPais & "")
        objCmd.Parameters.AddWithValue("?", Designacao50 & "")
        objCmd.Parameters.AddWithValue("?", Excluido50)
        objCmd.Parameters.AddWithValue("?", CodigoIso50 & "")
        ObjDr = objCmd.ExecuteReader
        ObjCon.Close()

        Return CodigoPais
    End Function

    ''' <summary>
    ''' Counts rows in Tb00Provincias whose CodigoPais equals the given code; COUNT always yields
    ''' one row, so Read finds a value and an unknown code gives 0.
    ''' </summary>
    Public Shared Function QUANTAS_PROVINCIAS_TEM_ESTE_PAIS(String_de_Conexao50 As String, ByVal IdPais50 As String) As Integer

        Dim st As String
        Dim ObjCon As New System.Data.OleDb.OleDbConnection
        Dim objCmd As New System.Data.OleDb.OleDbCommand
        Dim ObjDr As OleDb.OleDbDataReader

        ObjCon.ConnectionString = String_de_Conexao50
        ObjCon.Open()

        Dim TextoProcurar As String = " WHERE CodigoPais = ?"

        st = "SELECT COUNT(CodigoProvincia) FROM Tb00Provincias" & TextoProcurar & ""

        objCmd.CommandText = st
        objCmd.CommandType = CommandType.Text
        objCmd.Connection = ObjCon
        objCmd.Parameters.AddWithValue("?", IdPais50 & "")
        ObjDr = objCmd.ExecuteReader
        ObjDr.Read()
        Dim Numero As Integer = ObjDr(0)
        ObjCon.Close()
        Return Numero
    End Function

    ''' <summary>
    ''' Parses the XML text and inserts one row into Tb00TodosPaisesPaises per usable Pais element,
    ''' returning how many were inserted or -1 if anything throws.
    ''' </summary>
    Public Shared Function ADICIONAR_PAISES_DO_XML(ByVal String_de_Conexao50 As String,
                                                   ByVal xmlTexto As String) As Integer

        Dim contarPaisesCarregados As Integer = 0

        Try
            Dim xmlDoc As New XmlDocument()
            ' With no resolver, LoadXml does not fetch external DTDs or entities referenced by the
            ' text.
            xmlDoc.XmlResolver = Nothing
            xmlDoc.LoadXml(xmlTexto)

            ' "//Pais" selects Pais elements at any depth, not just children of the root.
            Dim paisNodes As XmlNodeList = xmlDoc.SelectNodes("//Pais")

            For Each paisNode As XmlNode In paisNodes
                If paisNode.Attributes IsNot Nothing Then
                    Dim codigoIsoPais As String = ""
                    Dim nomePais As String = ""

                    Dim codigoIsoAttribute As XmlAttribute = paisNode.Attributes("CodigoIsoPais")
                    Dim nomePaisAttribute As XmlAttribute = paisNode.Attributes("NomePais")

                    If codigoIsoAttribute IsNot Nothing Then
                        codigoIsoPais = codigoIsoAttribute.Value
                    End If

                    If nomePaisAttribute IsNot Nothing Then
                        nomePais = nomePaisAttribute.Value
                    End If

                    ' Both attributes must be present and non-empty; e.g. three Pais elements
                    ' where one lacks NomePais give two inserts and a return of 2.
                    If Not String.IsNullOrEmpty(codigoIsoPais) AndAlso Not String.IsNullOrEmpty(nomePais) Then
                        Dim retorno As String = ADICIONAR_PAIS_INDIVIDUAL(String_de_Conexao50, nomePais, codigoIsoPais)
                        ' ADICIONAR_PAIS_INDIVIDUAL returns the ISO code it was given, which is
                        ' non-empty here, so each insert that does not throw is counted.
                        If Not String.IsNullOrEmpty(retorno) Then
                            contarPaisesCarregados += 1
                        End If
                    End If
                End If
            Next

            Return contarPaisesCarregados
        Catch ex As Exception
            Return -1
        End Try

    End Function

    ''' <summary>
    ''' Inserts one ISO code and name pair and echoes the ISO code back; an insert error propagates
    ''' to ADICIONAR_PAISES_DO_XML.
    ''' </summary>
    Private Shared Function ADICIONAR_PAIS_INDIVIDUAL(ByVal String_de_Conexao50 As String, ByVal Designacao50 As String, ByVal CodigoIso50 As String) As String

        Dim st As String
        Dim ObjCon As New System.Data.OleDb.OleDbConnection
        Dim objCmd As New System.Data.OleDb.OleDbCommand
        Dim ObjDr As OleDb.OleDbDataReader

        ObjCon.ConnectionString = String_de_Conexao50
        ObjCon.Open()

        Dim ListaDosCampos As String = "CodigoIsoDoPais, Designacao"
        Dim ValorDosCampos As String = "?, ?"

        st = "INSERT INTO Tb00TodosPaisesPaises (" & ListaDosCampos & ") VALUES (" & ValorDosCampos & ")"

        objCmd.CommandText = st
        objCmd.CommandType = CommandType.Text
        objCmd.Connection = ObjCon
        objCmd.Parameters.AddWithValue("?", CodigoIso50 & "")
        objCmd.Parameters.AddWithValue("?", Designacao50 & "")
        Try
            objCmd.ExecuteNonQuery()
        Finally
            ObjCon.Close()
        End Try
        Return CodigoIso50
    End Function

    ''' <summary>
    ''' Rewrites name, ISO code and flag of the country whose CodigoPais matches, returning True
    ''' only when exactly one row changed.
    ''' </summary>
    Public Shared Function ACTUALIZA(ByVal StCon50 As String, ByVal IdPais50 As String, ByVal Designacao50 As String, ByVal Iso50 As String, ByVal Excluido80 As Boolean) As Boolean

        Dim st As String
        Dim ObjCon As New System.Data.OleDb.OleDbConnection
        Dim objCmd As New System.Data.OleDb.OleDbCommand
        Dim ObjDr As OleDb.OleDbDataReader

        ObjCon.ConnectionString = StCon50
        ObjCon.Open()

        Dim ValoresParaActualizar As String = "Designacao = ?, CodigoISO = ?,  Excluido = ?"

        ' *** SQL UPDATE
        st = "UPDATE Tb00Paises SET " & ValoresParaActualizar & " WHERE CodigoPais = ?"

        objCmd.CommandText = st
        objCmd.CommandType = CommandType.Text
        objCmd.Connection = ObjCon
        objCmd.Parameters.AddWithValue("?", Designacao50 & "")
        objCmd.Parameters.AddWithValue("?", Iso50 & "")
        objCmd.Parameters.AddWithValue("?", Excluido80)
        ' The WHERE marker comes last in the SQL, so the code is added after the three SET values.
        objCmd.Parameters.AddWithValue("?", IdPais50 & "")
        ObjDr = objCmd.ExecuteReader
        Dim Registos As Integer = ObjDr.RecordsAffected
        ObjCon.Close()
        ' An unknown code changes 0 rows and yields False, as would any count other than 1.
        If Registos = 1 Then
            Return True    ' A operação foi realizada com sucesso!
        Else
            Return False    ' A operação falhou!
        End If
    End Function

    ''' <summary>
    ''' Marks a country as excluded by setting Excluido to True instead of deleting the row; the
    ''' argument is matched against CodigoPais.
    ''' </summary>
    Public Shared Function EXCLUIR(ByVal String_de_Conexao50 As String, ByVal CodigoProvincia50 As String) As Boolean

        Dim st As String
        Dim ObjCon As New System.Data.OleDb.OleDbConnection
        Dim objCmd As New System.Data.OleDb.OleDbCommand
        Dim ObjDr As OleDb.OleDbDataReader

        ObjCon.ConnectionString = String_de_Conexao50
        ObjCon.Open()

        Dim TextoProcurar As String = " WHERE CodigoPais = ?"

        ' *** SQL UPDATE
        st = "UPDATE Tb00Paises SET Excluido = True" & TextoProcurar & ""

        objCmd.CommandText = st
        objCmd.CommandType = CommandType.Text
        objCmd.Connection = ObjCon
        objCmd.Parameters.AddWithValue("?", CodigoProvincia50 & "")
        ObjDr = objCmd.ExecuteReader
        Dim Registos As Integer = ObjDr.RecordsAffected
        ObjCon.Close()
        ' Success means exactly one row was updated; a code with no row returns False.
        If Registos = 1 Then
            Return True    ' A operação foi realizada com sucesso!
        Else
            Return False    ' A operação falhou!
        End If
    End Function

    ''' <summary>
    ''' Lists every country, excluded ones included, ordered by name, each fully loaded through
    ''' BUSCAR_UM_PAIS_POR_CODIGO_OU_CODIGO_ISO.
    ''' </summary>
    Public Shared Function LISTAR(ByVal String_de_Conexao50 As String) As List(Of Pais)

        Dim st, Campos As String
        Dim ObjCon As New OleDb.OleDbConnection
        Dim objCmd As New OleDb.OleDbCommand
        Dim ObjDr As OleDb.OleDbDataReader

        ObjCon.ConnectionString = String_de_Conexao50
        ObjCon.Open()

        Campos = "CodigoPais, Designacao, CodigoISO"

        st = "SELECT " & Campos & " FROM Tb00Paises ORDER BY Designacao"
        st = "" & st & ""

        objCmd.CommandText = st
        objCmd.CommandType = CommandType.Text
        objCmd.Connection = ObjCon
        ObjDr = objCmd.ExecuteReader()

        Dim Obj As Pais
        Dim Lista As New List(Of Pais)
        Dim NumeroRegistos As Integer = 0
        While ObjDr.Read
            Obj = New Pais
            ' Only CodigoPais is taken from this reader; the lookup opens another connection while
            ' this reader is still open and fills all fields, including EstadoMensagem.
            Obj = BUSCAR_UM_PAIS_POR_CODIGO_OU_CODIGO_ISO(String_de_Conexao50, ObjDr(0))

            Lista.Add(Obj)
        End While
        ObjCon.Close()
        Return Lista
    End Function


    ''' <summary>
    ''' Loads one country whose CodigoPais or CodigoISO equals the argument, so "PT"-style ISO
    ''' values and numeric codes both work as keys.
    ''' </summary>
    Public Shared Function BUSCAR_UM_PAIS_POR_CODIGO_OU_CODIGO_ISO(ByVal String_de_Conexao50 As String, ByVal CodigoPais_Ou_ISO50 As String) As Pais

        Dim st, Campos As String
        Dim ObjCon As New OleDb.OleDbConnection
        Dim objCmd As New OleDb.OleDbCommand
        Dim ObjDr As OleDb.OleDbDataReader

        ObjCon.ConnectionString = String_de_Conexao50
        ObjCon.Open()

        Campos = "CodigoPais, Designacao, CodigoISO, Excluido"

        st = "SELECT " & Campos & " FROM Tb00Paises WHERE CodigoPais = ? or CodigoISO = ?"
        st = "" & st & ""

        objCmd.CommandText = st
        objCmd.CommandType = CommandType.Text
        objCmd.Connection = ObjCon
        ' The same value fills both markers, one for each side of the OR.
        objCmd.Parameters.AddWithValue("?", CodigoPais_Ou_ISO50 & "")
        objCmd.Parameters.AddWithValue("?", CodigoPais_Ou_ISO50 & "")
        Try
        ObjDr = objCmd.ExecuteReader()
        ' The result of Read is not checked; with no matching row, reading ObjDr(0) throws,
        ' Finally closes the connection and the exception reaches the caller. With several matches
        ' the first row read is used.
        ObjDr.Read()
        Dim Obj As New Pais
        Obj.CodigoPais = ObjDr(0)
        Obj.Designacao = ObjDr(1)
        Obj.CodigoISO = ObjDr(2)
        Obj.ExcluidoEN = ObjDr(3)

        ' A flag of False gives "Para Clientes e Facturacao"; True gives "Apenas para Clientes".
        If Obj.ExcluidoEN = False Then
            Obj.EstadoMensagem = "Para Clientes e Facturacao"
        Else
            Obj.EstadoMensagem = "Apenas para Clientes"
        End If

            Return Obj
        Finally
            ObjCon.Close()
        End Try
    End Function

    ''' <summary>
    ''' Finds non-excluded countries whose name contains the text anywhere, ordered by name, each
    ''' loaded in full by the single-country lookup.
    ''' </summary>
    Public Shared Function LISTAR_POR_NOME(ByVal String_de_Conexao50 As String, ByVal Designacao50 As String) As List(Of Pais)

        Dim st, Campos As String
        Dim ObjCon As New OleDb.OleDbConnection
        Dim objCmd As New OleDb.OleDbCommand
        Dim ObjDr As OleDb.OleDbDataReader

        ObjCon.ConnectionString = String_de_Conexao50
        ObjCon.Open()

        Campos = "CodigoPais"

        st = "SELECT " & Campos & " FROM Tb00Paises where Excluido = False and designacao like ? ORDER BY Designacao"
        st = "" & st & ""

        objCmd.CommandText = st
        objCmd.CommandType = CommandType.Text
        objCmd.Connection = ObjCon
        ' Wrapping the text in "%" makes LIKE match a substring, e.g. "gal" matches "Portugal"; an
        ' empty string matches every name.
        objCmd.Parameters.AddWithValue("?", "%" & Designacao50 & "%")
        ObjDr = objCmd.ExecuteReader()

        Dim Obj As Pais
        Dim Lista As New List(Of Pais)
        Dim NumeroRegistos As Integer = 0
        While ObjDr.Read
            Obj = New Pais
            Obj = BUSCAR_UM_PAIS_POR_CODIGO_OU_CODIGO_ISO(String_de_Conexao50, ObjDr(0))

            Lista.Add(Obj)
        End While
        ObjCon.Close()
        Return Lista
    End Function

    ''' <summary>
    ''' Returns the CodigoPais of the first row whose name equals the argument exactly; excluded
    ''' rows are searched too.
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_POR_DESIGNACAO(ByVal String_de_Conexao50 As String, ByVal Designacao50 As String) As String


        Dim st As String
        Dim ObjCon As New OleDb.OleDbConnection
        Dim objCmd As New OleDb.OleDbCommand
        Dim ObjDr As OleDb.OleDbDataReader
        Dim Codigo As String

        ObjCon.ConnectionString = String_de_Conexao50
        ObjCon.Open()

        st = "SELECT CodigoPais FROM Tb00Paises WHERE Designacao = ?"

        objCmd.CommandText = st
        objCmd.CommandType = CommandType.Text
        objCmd.Connection = ObjCon
        objCmd.Parameters.AddWithValue("?", Designacao50 & "")
        Try
        ObjDr = objCmd.ExecuteReader()
        ' Read is not checked, so an unknown name throws at ObjDr(0) after Finally has closed the
        ' connection.
        ObjDr.Read()
        Codigo = ObjDr(0)
        Finally
            ObjCon.Close()
        End Try
        Return Codigo
    End Function

    ''' <summary>
    ''' True when at least one row, excluded or not, has exactly this name.
    ''' </summary>
    Public Shared Function EXISTE_UM_PAIS_COM_ESTE_NOME(ByVal StCon50 As String, ByVal Nome50 As String) As Boolean

        Dim st As String
        Dim ObjCon As New System.Data.OleDb.OleDbConnection
        Dim objCmd As New System.Data.OleDb.OleDbCommand
        Dim ObjDr As OleDb.OleDbDataReader

        ObjCon.ConnectionString = StCon50
        ObjCon.Open()

        Dim TextoProcurar As String = " WHERE Designacao = ?"

        st = "SELECT COUNT(CodigoISO) FROM Tb00Paises" & TextoProcurar & ""

        objCmd.CommandText = st
        objCmd.CommandType = CommandType.Text
        objCmd.Connection = ObjCon
        objCmd.Parameters.AddWithValue("?", Nome50 & "")
        ObjDr = objCmd.ExecuteReader
        ObjDr.Read()
        Dim Numero As Integer = ObjDr(0)
        ObjCon.Close()
        Return Numero > 0
    End Function

    ''' <summary>
    ''' Despite the ISO wording, the value is tested against both CodigoPais and CodigoISO, so a
    ''' country code such as "01" also counts as existing.
    ''' </summary>
    Public Shared Function EXISTE_UM_PAIS_COM_ESTE_CODIGO_ISO(ByVal StCon50 As String, ByVal CodigoIso50 As String) As Boolean

        Dim st As String
        Dim ObjCon As New System.Data.OleDb.OleDbConnection
        Dim objCmd As New System.Data.OleDb.OleDbCommand
        Dim ObjDr As OleDb.OleDbDataReader

        ObjCon.ConnectionString = StCon50
        ObjCon.Open()

        Dim TextoProcurar As String = " WHERE CodigoPais = ? or CodigoISO = ?"

        st = "SELECT COUNT(CodigoISO) FROM Tb00Paises" & TextoProcurar & ""

        objCmd.CommandText = st
        objCmd.CommandType = CommandType.Text
        objCmd.Connection = ObjCon
        objCmd.Parameters.AddWithValue("?", CodigoIso50 & "")
        objCmd.Parameters.AddWithValue("?", CodigoIso50 & "")
        ObjDr = objCmd.ExecuteReader
        ObjDr.Read()
        Dim Numero As Integer = ObjDr(0)
        ObjCon.Close()
        Return Numero > 0
    End Function

    ''' <summary>
    ''' Returns the name of the first country whose code or ISO code equals the argument; no match
    ''' throws at ObjDr(0), with the connection closed by Finally.
    ''' </summary>
    Public Shared Function BUSCAR_DESIGNACAO_POR_CODIGO_OU_ISO(ByVal String_de_Conexao50 As String, ByVal IdPaisOuISO50 As String) As String

        Dim st As String
        Dim ObjCon As New OleDb.OleDbConnection
        Dim objCmd As New OleDb.OleDbCommand
        Dim ObjDr As OleDb.OleDbDataReader
        Dim Designacao As String

        ObjCon.ConnectionString = String_de_Conexao50
        ObjCon.Open()

        st = "SELECT Designacao FROM Tb00Paises WHERE CodigoPais = ? or CodigoISO = ?"

        objCmd.CommandText = st
        objCmd.CommandType = CommandType.Text
        objCmd.Connection = ObjCon
        objCmd.Parameters.AddWithValue("?", IdPaisOuISO50 & "")
        objCmd.Parameters.AddWithValue("?", IdPaisOuISO50 & "")
        Try
        ObjDr = objCmd.ExecuteReader()
        ObjDr.Read()
        Designacao = ObjDr(0)
        Finally
            ObjCon.Close()
        End Try
        Return Designacao
    End Function

    ''' <summary>
    ''' Returns ISO codes of non-excluded countries, ordered by name rather than by code, so the
    ''' list aligns with LISTAR_TODOS_NOMES(False).
    ''' </summary>
    Public Shared Function LISTAR_TODOS_CODIGOS_ISO(ByVal String_de_Conexao50 As String) As List(Of String)

        Dim objCon As New OleDb.OleDbConnection
        Dim objCmd As New OleDb.OleDbCommand
        Dim ObjDr As OleDb.OleDbDataReader
        Dim Designacao As String

        objCon.ConnectionString = String_de_Conexao50
        objCon.Open()

        objCmd.CommandText = "SELECT CodigoISO FROM Tb00Paises where Excluido = False ORDER BY Designacao"
        objCmd.CommandType = CommandType.Text
        objCmd.Connection = objCon
        ObjDr = objCmd.ExecuteReader()
        Dim Lista As New List(Of String)
        While ObjDr.Read
            ' GetString expects a text value in CodigoISO for every selected row.
            Lista.Add(ObjDr.GetString(0))
        End While
        objCon.Close()

        Return Lista
    End Function

    ''' <summary>
    ''' Refills the combo box with country names ordered by name, clearing the previous items first
    ''' so repeated calls do not duplicate entries.
    ''' </summary>
    Public Shared Sub LISTAR_NO_COMBO_BOX(ByVal String_de_Conexao50 As String, ByVal comboDesignacao50 As System.Windows.Forms.ComboBox, ByVal MostrarExcluidos50 As Boolean)

        Dim ObjCon As New OleDb.OleDbConnection
        Dim objCmd As New OleDb.OleDbCommand
        Dim ObjDr As OleDb.OleDbDataReader

        ObjCon.ConnectionString = String_de_Conexao50
        ObjCon.Open()

        Dim WHERE As String = " where Excluido = False"
        ' Showing excluded countries means dropping the filter entirely, so every row in
        ' Tb00Paises is listed.
        If MostrarExcluidos50 = True Then WHERE = ""

        Dim st As String
        st = "SELECT Designacao FROM Tb00Paises" & WHERE & " ORDER BY Designacao"

        objCmd.CommandText = st
        objCmd.CommandType = CommandType.Text
        objCmd.Connection = ObjCon
        ObjDr = objCmd.ExecuteReader()
        comboDesignacao50.Items.Clear()
        While ObjDr.Read()
            comboDesignacao50.Items.Add(ObjDr(0))
        End While
        ObjCon.Close()

    End Sub

    ''' <summary>
    ''' Same name query as LISTAR_NO_COMBO_BOX, returned as a list instead of filling a control.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_NOMES(ByVal String_de_Conexao50 As String, ByVal MostrarExcluidos50 As Boolean) As List(Of String)

        Dim objCon As New OleDb.OleDbConnection
        Dim objCmd As New OleDb.OleDbCommand
        Dim ObjDr As OleDb.OleDbDataReader
        Dim Designacao As String

        objCon.ConnectionString = String_de_Conexao50
        objCon.Open()

        Dim WHERE As String = " where Excluido = False"
        If MostrarExcluidos50 = True Then WHERE = ""

        objCmd.CommandText = "SELECT Designacao FROM Tb00Paises" & WHERE & " ORDER BY Designacao"
        objCmd.CommandType = CommandType.Text
        objCmd.Connection = objCon
        ObjDr = objCmd.ExecuteReader()
        Dim Lista As New List(Of String)
        While ObjDr.Read
            Lista.Add(ObjDr.GetString(0))
        End While
        objCon.Close()

        Return Lista
    End Function
End Class
