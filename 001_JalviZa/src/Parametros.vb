''' <summary>
''' Loads the company's settings into public properties by combining values from
''' ConstantesDaEmpresaParte2 with one row of tb00ParametrosEmpresa, and it can also write that
''' table back. The constructor must run first, because it stores the connection string that every
''' other method uses to open and close its own OleDb connection. ACTUALIZAR_VARIAVEL_DO_SISTEMA and
''' ZERRAR_VARIAVEIS overwrite the sixteen text columns, and three other methods set, clear and read
''' the LogotipoExclido flag. No UPDATE here has a WHERE clause, so each one touches all rows of the
''' table and counts success as at least one affected row. The properties are filled only at
''' construction, and later writes do not refresh them.
''' </summary>
Public Class Parametros
    Public Property Designacao As String
    Public Property Contribuinte As String
    Public Property NumeroINSS As String
    Public Property Sede As String
    Public Property Tipo As String
    Public Property Tamanho As String
    Public Property Gerente As String
    Public Property Endereco As String
    Public Property Email As String
    Public Property Site As String
    Public Property Telefone11 As String
    Public Property Telefone22 As String
    Public Property Telefones As String
    Public Property Capital_Social As String
    Public Property Provincia As String
    Public Property ActividadeDaEmpresa As String
    Public Property InformacaoBancaria As String
    Public Property EnderecoDoFacebook As String
    Public Property CompanyID As String
    Public Property BusinessName As String
    Public Property CodigoDaMoeda As String
    Public Property City As String
    Public Property Municipio As String
    Public Property POntoDeReferencia As String
    Public Property Bairro As String
    Public Property Country_Code As String
    Public Property Country_Name As String
    Public Property TaxEntity As String
    Public Property Numero_Fax As String
    Public Property NumeroDaPorta As String
    Public Property NomeDaRua As String
    Public Property EnderecoDetalhado As String
    Public Property EnderecoXML As Object
    Public Property CodigoPostal As String
    Public Property Sistema_contabilistico As String
    Public Property EstaBemPreenchido As Boolean
    ''' <summary>
    ''' Set once by the constructor and read by every method. The class keeps only this string and
    ''' never holds an open connection between calls.
    ''' </summary>
    Private Property String_de_conexao_local80 As String



    '------AQUI COMEÇAM OS MÉTODOS DE INSTANCIA-----


    Public Sub New(ByVal String_de_conexao_local50 As String)

        Me.String_de_conexao_local80 = String_de_conexao_local50


        ' BUSCAR_TODAS_CONSTANTES returns a filled instance, and that result replaces
        ' MinhasConstantes125. Its fields supply the identification and address properties below
        ' and also the third phone number used for Telefones.
        Dim MinhasConstantes12 As New ConstantesDaEmpresaParte2(Me.String_de_conexao_local80)
        Dim MinhasConstantes125 As New ConstantesDaEmpresaParte2(Me.String_de_conexao_local80)
        MinhasConstantes125 = MinhasConstantes12.BUSCAR_TODAS_CONSTANTES
        Me.CompanyID = MinhasConstantes125.Registo_comercial
        Me.BusinessName = MinhasConstantes125.Designacao_comercial
        Me.CodigoDaMoeda = MinhasConstantes125.Codigo_da_moeda
        Me.City = MinhasConstantes125.NomeDaCidade
        Me.Country_Code = MinhasConstantes125.CodigoDoPais
        ' Country_Name is not read from storage. It is derived from the country code, so it always
        ' matches Country_Code.
        Me.Country_Name = Torvalor.Converter.BUSCAR_NOME_DO_PAIS_PELO_CODIGO_ISO(MinhasConstantes125.CodigoDoPais)
        Me.TaxEntity = MinhasConstantes125.IdentificacaoDoEstabelecimento
        Me.Numero_Fax = MinhasConstantes125.NumeroFax
        Me.NumeroDaPorta = MinhasConstantes125.NumeroDaPorta
        Me.NomeDaRua = MinhasConstantes125.NomeDaRua
        Me.EnderecoDetalhado = MinhasConstantes125.Endereco_detalhado
        Me.CodigoPostal = MinhasConstantes125.CodigoPostal
        Me.Sistema_contabilistico = MinhasConstantes125.Sistema_contabilistico


        Dim OleDbConnection124 As New System.Data.OleDb.OleDbConnection()
        Dim contacto1 As New System.Data.OleDb.OleDbCommand()
        OleDbConnection124.ConnectionString = String_de_conexao_local80
        ' Open runs before the Try, so if Open fails the exception propagates without reaching the
        ' Finally. Once the connection is open, the Finally closes it even if a read below throws.
        OleDbConnection124.Open()
        Try
        Dim Reader12 As System.Data.OleDb.OleDbDataReader
        ' The order of this column list fixes the ordinals used by the GetString calls below.
        ' Position 0 is Designacao, 14 is ComentarioRodapeDaFactura and 16 is NumeroINSS, so
        ' inserting or reordering a column means shifting every later index.
        Dim A1 As String = "Designacao, Contribuinte, Sede, Tipo, Tamanho, Gerente, "
        Dim A2 As String = "Endereco, Email, Site, Telefone1, Telefone2, CapitalSocial, Provincia, Actividade, ComentarioRodapeDaFactura, EnderecoDoFacebook, NumeroINSS"
        Dim A3 As String = A1 & A2
        Dim espaco As String = " "
        Dim A4 As String = "SELECT " & A3 & espaco
        Dim A5 As String = A4 + "FROM tb00ParametrosEmpresa"

        contacto1.CommandText = A5
        contacto1.CommandType = CommandType.Text
        contacto1.Connection = OleDbConnection124
        Reader12 = contacto1.ExecuteReader()

        ' Only the first row is used. The table must hold a row, and every selected column must be
        ' non-null text, because GetString throws on an empty reader or on DBNull.
        Reader12.Read()
        Designacao = Reader12.GetString(0)
        Contribuinte = Reader12.GetString(1)
        Sede = Reader12.GetString(2)
        Tipo = Reader12.GetString(3)
        Tamanho = Reader12.GetString(4)
        Gerente = Reader12.GetString(5)
        Endereco = Reader12.GetString(6)
        Email = Reader12.GetString(7)
        Site = Reader12.GetString(8)
        Telefone11 = Reader12.GetString(9)
        Telefone22 = Reader12.GetString(10)
        Capital_Social = Reader12.GetString(11)
        Provincia = Reader12.GetString(12)
        ActividadeDaEmpresa = Reader12.GetString(13)
        Dim ComentarioRodape14 As String = Reader12.GetString(14)
        EnderecoDoFacebook = Reader12.GetString(15)
        NumeroINSS = Reader12.GetString(16)

        ' No source shown here fills these three address parts, so they are set to empty strings
        ' before being passed to the XML builder.
        Me.Municipio = ""
        Me.Bairro = ""
        Me.POntoDeReferencia = ""


        ' Telefones defaults to the first phone. It is joined with "/" only when both stored
        ' phones are longer than 8 characters. For example, "111111111" and "222222222" give
        ' "111111111/222222222", and a third number "333333333" from the constants appends
        ' "/333333333". If the second phone has 8 characters or fewer, the result is the first
        ' phone alone and the third number is ignored.
        Me.Telefones = Me.Telefone11
        Dim TelefoneString13 As String = ""
        If MinhasConstantes125.TelefoneDaEmpresa3.Length > 8 Then TelefoneString13 = "/" & MinhasConstantes125.TelefoneDaEmpresa3
        If Me.Telefone11.Length > 8 And Me.Telefone22.Length > 8 Then Me.Telefones = Me.Telefone11 & "/" & Me.Telefone22 & TelefoneString13

        ' Built last because it needs the address fields taken from the constants and Provincia
        ' taken from the table row, so both must already be assigned.
        Me.EnderecoXML = Torvalor.EnderecoAGT.CRIAR_ENDERECO_XML_A_PARTIR_DOS_ATRIBUTOS(Me.NumeroDaPorta, Me.NomeDaRua, Me.City, Me.CodigoPostal, Me.Municipio, Me.Provincia, Me.Country_Name, Me.Bairro, Me.POntoDeReferencia)

        Finally
        OleDbConnection124.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes all sixteen editable columns in one UPDATE. It returns True when at least one row
    ''' changed and False when the table is empty. This instance keeps its old property values, so a
    ''' new Parametros must be constructed to read the change.
    ''' </summary>
    Public Function ACTUALIZAR_VARIAVEL_DO_SISTEMA(ByVal Designacao50 As String,
                                                   ByVal Contribuinte50 As String,
                                                   ByVal Sede50 As String,
                                                   ByVal Tipo50 As String,
                                                   ByVal Tamanho50 As String,
                                                   ByVal Gerente50 As String,
                                                   ByVal Endereco50 As String,
                                                   ByVal Email50 As String,
                                                   ByVal Site50 As String,
                                                   ByVal Telefone1_50 As String,
                                                   ByVal Telefone2_50 As String,
                                                   ByVal CapitalSocial50 As String,
                                                   ByVal Provincia50 As String,
                                                   ByVal Actividade50 As String,
                                                   ByVal FB50 As String,
                                                   ByVal Numero_INSS50 As String) As Boolean

        Dim OleDbConnection12 As New System.Data.OleDb.OleDbConnection()
        Dim contacto1 As New System.Data.OleDb.OleDbCommand()
        OleDbConnection12.ConnectionString = String_de_conexao_local80
        OleDbConnection12.Open()
        Dim Reader12 As System.Data.OleDb.OleDbDataReader
        ' Declared outside the Try so it can be tested after the Finally. If ExecuteReader throws,
        ' the exception leaves the method after the connection has been closed.
        Dim RecordsAffected25 As Integer
        Try
        Dim K1 As String = "Designacao = ?, Contribuinte = ?,"
        Dim K2 As String = "Sede = ?, Tipo = ?, "
        Dim K3 As String = "Tamanho = ?, Gerente = ?, "
        Dim K4 As String = "Endereco = ?, Email = ?, "
        Dim K5 As String = "Site = ?, Telefone1 = ?, "
        Dim K6 As String = "Telefone2 = ?, CapitalSocial = ?, "
        Dim K7 As String = "Provincia = ?, Actividade = ?, EnderecoDoFacebook = ?, NumeroINSS = ?"
        Dim K8 As String = K1 & K2 & K3 & K4 & K5 & K6 & K7
        Dim K9 As String = "UPDATE tb00ParametrosEmpresa SET " & K8 & ""

        ' OleDb binds the ? markers by position, not by the @ names. The AddWithValue calls below
        ' must therefore stay in exactly the same order as the columns listed in K1 to K7.
        contacto1.CommandText = K9
        contacto1.CommandType = CommandType.Text
        contacto1.Connection = OleDbConnection12
        ' If(x, "") turns a Nothing argument into an empty string. A missing value therefore
        ' clears the column instead of being sent as a Nothing parameter value.
        contacto1.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        contacto1.Parameters.AddWithValue("@Contribuinte", If(Contribuinte50, ""))
        contacto1.Parameters.AddWithValue("@Sede", If(Sede50, ""))
        contacto1.Parameters.AddWithValue("@Tipo", If(Tipo50, ""))
        contacto1.Parameters.AddWithValue("@Tamanho", If(Tamanho50, ""))
        contacto1.Parameters.AddWithValue("@Gerente", If(Gerente50, ""))
        contacto1.Parameters.AddWithValue("@Endereco", If(Endereco50, ""))
        contacto1.Parameters.AddWithValue("@Email", If(Email50, ""))
        contacto1.Parameters.AddWithValue("@Site", If(Site50, ""))
        contacto1.Parameters.AddWithValue("@Telefone1", If(Telefone1_50, ""))
        contacto1.Parameters.AddWithValue("@Telefone2", If(Telefone2_50, ""))
        contacto1.Parameters.AddWithValue("@CapitalSocial", If(CapitalSocial50, ""))
        contacto1.Parameters.AddWithValue("@Provincia", If(Provincia50, ""))
        contacto1.Parameters.AddWithValue("@Actividade", If(Actividade50, ""))
        contacto1.Parameters.AddWithValue("@EnderecoDoFacebook", If(FB50, ""))
        contacto1.Parameters.AddWithValue("@NumeroINSS", If(Numero_INSS50, ""))
        Reader12 = contacto1.ExecuteReader()
        ' For this UPDATE, RecordsAffected is the number of rows changed. With no WHERE clause,
        ' that equals the number of rows in the table.
        RecordsAffected25 = Reader12.RecordsAffected
        Finally
        OleDbConnection12.Close()
        End Try
        If RecordsAffected25 >= 1 Then
            Return True
        Else
            Return False
        End If


    End Function
    ''' <summary>
    ''' Blanks the same sixteen columns that ACTUALIZAR_VARIAVEL_DO_SISTEMA writes, leaving
    ''' LogotipoExclido untouched. It returns True if any row was updated.
    ''' </summary>
    Public Function ZERRAR_VARIAVEIS() As Boolean
        Dim Espaco As String = ""
        Dim OleDbConnection12 As New System.Data.OleDb.OleDbConnection()
        Dim contacto1 As New System.Data.OleDb.OleDbCommand()
        OleDbConnection12.ConnectionString = String_de_conexao_local80
        OleDbConnection12.Open()
        Dim Reader12 As System.Data.OleDb.OleDbDataReader
        ' Espaco is empty, so each pair becomes, for example, Designacao = '', Contribuinte = ''.
        ' The value is placed directly in the SQL text, so no parameters are added to the command.
        Dim K1 As String = "Designacao = '" & Espaco & "', Contribuinte = '" & Espaco & "',"
        Dim K2 As String = "Sede = '" & Espaco & "', Tipo = '" & Espaco & "', "
        Dim K3 As String = "Tamanho = '" & Espaco & "', Gerente = '" & Espaco & "', "
        Dim K4 As String = "Endereco = '" & Espaco & "', Email = '" & Espaco & "', "
        Dim K5 As String = "Site = '" & Espaco & "', Telefone1 = '" & Espaco & "', "
        Dim K6 As String = "Telefone2 = '" & Espaco & "', CapitalSocial = '" & Espaco & "', "
        Dim K7 As String = "Provincia = '" & Espaco & "', Actividade = '" & Espaco & "', EnderecoDoFacebook = '" & Espaco & "', NumeroINSS = '" & Espaco & "'"
        Dim K8 As String = K1 & K2 & K3 & K4 & K5 & K6 & K7
        Dim K9 As String = "UPDATE tb00ParametrosEmpresa SET " & K8 & ""

        contacto1.CommandText = K9
        contacto1.CommandType = CommandType.Text
        contacto1.Connection = OleDbConnection12
        Reader12 = contacto1.ExecuteReader()
        Dim RecordsAffected25 As Integer = Reader12.RecordsAffected


        OleDbConnection12.Close()
        If RecordsAffected25 >= 1 Then
            Return True
        Else
            Return False
        End If


    End Function
    ''' <summary>
    ''' Sets LogotipoExclido to True on every row, which A_FOTO_DO_LOGOTIPO_deve_ser_excluida111
    ''' then reports. The user is told the result in a message box: an information notice
    ''' recommending a restart on success, or an error notice when no row was updated. The Boolean
    ''' return carries the same outcome.
    ''' </summary>
    Public Function ACTIVAR_A_SUBSTITUIÇÃO_DA_FOTO111() As Boolean

        Dim OleDbConnection12 As New System.Data.OleDb.OleDbConnection()
        Dim contacto1 As New System.Data.OleDb.OleDbCommand()
        OleDbConnection12.ConnectionString = String_de_conexao_local80
        OleDbConnection12.Open()
        Dim Reader12 As System.Data.OleDb.OleDbDataReader
        Dim K9 As String = "UPDATE tb00ParametrosEmpresa SET LogotipoExclido = True"

        contacto1.CommandText = K9
        contacto1.CommandType = CommandType.Text
        contacto1.Connection = OleDbConnection12
        Reader12 = contacto1.ExecuteReader()
        Dim RecordsAffected25 As Integer = Reader12.RecordsAffected


        OleDbConnection12.Close()
        ' The message boxes are shown only after the connection has been closed, so the modal
        ' dialog never keeps the database connection open.
        If RecordsAffected25 >= 1 Then


            Dim A4 As String = "O LOGOTIPO FOI ALTERADO COM SUCESSO"
            Dim A5 As String = "Alguns documentos podem não conseguir encontrá-lo!"
            Dim A6 As String = "Aconselhamos a reiniciar a aplicação!"

            Dim A10 As String = A4 & vbNewLine & A5 & vbNewLine & vbNewLine & A6
            MessageBox.Show(A10, "ANGOGESTÃO/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Return True
        Else

            Dim A1 As String = "Não foi possível activar a substituiçã do logotipo!"
            Dim A2 As String = ""
            Dim A3 As String = A1 & vbNewLine & A2 & vbNewLine & vbNewLine
            MessageBox.Show(A3, "ANGOGESTÃO/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If


    End Function

    ''' <summary>
    ''' Clears the flag that ACTIVAR_A_SUBSTITUIÇÃO_DA_FOTO111 sets, without showing any message. It
    ''' returns True when at least one row was updated and False on an empty table.
    ''' </summary>
    Public Function Desactivar_Exclusao_da_foto_da_empresa111() As Boolean

        Dim OleDbConnection12 As New System.Data.OleDb.OleDbConnection()
        Dim contacto1 As New System.Data.OleDb.OleDbCommand()
        OleDbConnection12.ConnectionString = String_de_conexao_local80
        OleDbConnection12.Open()
        Dim Reader12 As System.Data.OleDb.OleDbDataReader
        Dim K9 As String = "UPDATE tb00ParametrosEmpresa SET LogotipoExclido = False"

        contacto1.CommandText = K9
        contacto1.CommandType = CommandType.Text
        contacto1.Connection = OleDbConnection12
        Reader12 = contacto1.ExecuteReader()
        Dim RecordsAffected25 As Integer = Reader12.RecordsAffected


        OleDbConnection12.Close()
        If RecordsAffected25 >= 1 Then
            Return True
        Else
            Return False
        End If


    End Function
    ''' <summary>
    ''' Reads LogotipoExclido from the first row only. A False result can mean the stored value is
    ''' False or that the table has no rows.
    ''' </summary>
    Public Function A_FOTO_DO_LOGOTIPO_deve_ser_excluida111() As Boolean

        Dim OleDbConnection12 As New System.Data.OleDb.OleDbConnection()
        Dim contacto1 As New System.Data.OleDb.OleDbCommand()
        OleDbConnection12.ConnectionString = String_de_conexao_local80
        OleDbConnection12.Open()
        Dim Reader12 As System.Data.OleDb.OleDbDataReader
        ' Holds the flag despite its name. It is assigned only inside the Try, so the Finally can
        ' close the connection before the value is returned.
        Dim RecordsAffected25 As Boolean = False
        Try
        Dim K9 As String = "SELECT LogotipoExclido FROM tb00ParametrosEmpresa"

        contacto1.CommandText = K9
        contacto1.CommandType = CommandType.Text
        contacto1.Connection = OleDbConnection12
        Reader12 = contacto1.ExecuteReader()
        ' If the table has no rows the flag is False. If LogotipoExclido is NULL, GetBoolean throws.
        If Reader12.Read() Then RecordsAffected25 = Reader12.GetBoolean(0)
        Finally
        OleDbConnection12.Close()
        End Try
        Return RecordsAffected25

    End Function
End Class
