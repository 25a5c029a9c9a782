Imports System.Data.OleDb

Public Class Empresa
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
    Private Property String_de_conexao_local80 As String
    Public Sub New(ByVal String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
        Dim Conecxao_local50 As New OleDbConnection
        Dim Comando_local50 As New OleDbCommand
        Conecxao_local50.ConnectionString = String_de_conexao_local80
        Conecxao_local50.Open()
        Dim Reader_CRI_local50 As OleDbDataReader

        Dim CampoCodigo_local50 As String = "Designacao, Contribuinte, Sede, Tipo, Tamanho, Gerente, "
        Dim CampoDesignacao_local50 As String = "Endereco, Email, Site, Telefone1, Telefone2, CapitalSocial, Provincia, Actividade, ComentarioRodapeDaFactura, EnderecoDoFacebook, NumeroINSS"
        Dim CampoActividade_local50 As String = CampoCodigo_local50 & CampoDesignacao_local50
        Dim CriteriaSQL_local50 As String = "SELECT " & CampoActividade_local50 & " FROM tb00ParametrosEmpresa"
        Comando_local50.CommandText = CriteriaSQL_local50
        Comando_local50.CommandType = CommandType.Text
        Comando_local50.Connection = Conecxao_local50
        Reader_CRI_local50 = Comando_local50.ExecuteReader
        Reader_CRI_local50.Read()
        Designacao = Reader_CRI_local50.GetString(0)
        Contribuinte = Reader_CRI_local50.GetString(1)
        Sede = Reader_CRI_local50.GetString(2)
        Tipo = Reader_CRI_local50.GetString(3)
        Tamanho = Reader_CRI_local50.GetString(4)
        Gerente = Reader_CRI_local50.GetString(5)
        Endereco = Reader_CRI_local50.GetString(6)
        Email = Reader_CRI_local50.GetString(7)
        Site = Reader_CRI_local50.GetString(8)
        Telefone11 = Reader_CRI_local50.GetString(9)
        Telefone22 = Reader_CRI_local50.GetString(10)
        Capital_Social = Reader_CRI_local50.GetString(11)
        Provincia = Reader_CRI_local50.GetString(12)
        ActividadeDaEmpresa = Reader_CRI_local50.GetString(13) 'Pode ter varios Registos
        Dim asss As String = Reader_CRI_local50.GetString(14) 'Pode sair erro aqui caso o RodaPe esteja em branco
        EnderecoDoFacebook = Reader_CRI_local50.GetString(15)
        NumeroINSS = Reader_CRI_local50.GetString(16)
        Municipio = ""
        Bairro = ""
        POntoDeReferencia = ""
        Telefones = Telefone11
        If Telefone11.Length > 8 And Telefone22.Length > 8 Then Telefones = Telefone11 & "/" & Telefone22
        Conecxao_local50.Close()

    End Sub


    Public Function ACTUALIZAR_VARIAVEL_DO_SISTEMA(ByVal Designacao50 As String, ByVal Contribuinte50 As String, ByVal Sede50 As String, ByVal Tipo50 As String,
                                                   ByVal Tamanho50 As String, ByVal Gerente50 As String, ByVal Endereco50 As String, ByVal Email50 As String,
                                                   ByVal Site50 As String, ByVal Telefone1_50 As String, ByVal Telefone2_50 As String, ByVal CapitalSocial50 As String,
                                                   ByVal Provincia50 As String, ByVal Actividade50 As String, ByVal FB50 As String, ByVal Numero_INSS50 As String) As Boolean
        Dim Conecxao_local50 As New OleDbConnection
        Dim Comando_local50 As New OleDbCommand
        Conecxao_local50.ConnectionString = String_de_conexao_local80
        Conecxao_local50.Open()
        Dim Reader_CRI_local50 As OleDbDataReader

        Dim User_local_local50 As String = "Designacao = ?, Contribuinte = ?,"
        Dim Data_local_local50 As String = "Sede = ?, Tipo = ?, "
        Dim Maquina_local_local50 As String = "Tamanho = ?, Gerente = ?, "
        Dim Value_de_search50 As String = "Endereco = ?, Email = ?, "
        Dim Motivo_local_local50 As String = "Site = ?, Telefone1 = ?, "
        Dim Operacoesdb_local_local50 As String = "Telefone2 = ?, CapitalSocial = ?, "
        Dim Operacoesdb_local_local51 As String = "Provincia = ?, Actividade = ?, EnderecoDoFacebook = ?, NumeroINSS = ?"
        Dim Operacoesdb_local_local53 As String = User_local_local50 & Data_local_local50 & Maquina_local_local50 & Value_de_search50 & Motivo_local_local50 & Operacoesdb_local_local50 & Operacoesdb_local_local51
        Dim Criterio_local_local50 As String = "UPDATE tb00ParametrosEmpresa SET " & Operacoesdb_local_local53 & ""
        Comando_local50.CommandText = Criterio_local_local50
        Comando_local50.CommandType = CommandType.Text
        Comando_local50.Connection = Conecxao_local50
        Dim Valores_local50() As String = {Designacao50, Contribuinte50, Sede50, Tipo50, Tamanho50, Gerente50, Endereco50, Email50,
                                           Site50, Telefone1_50, Telefone2_50, CapitalSocial50, Provincia50, Actividade50, FB50, Numero_INSS50}
        For Each Valor_local50 As String In Valores_local50
            Comando_local50.Parameters.AddWithValue("?", If(Valor_local50, ""))
        Next
        Reader_CRI_local50 = Comando_local50.ExecuteReader
        Dim numero_local_local50 As Integer = Reader_CRI_local50.RecordsAffected
        Conecxao_local50.Close()
        If numero_local_local50 >= 1 Then 'Inserido com sucesso
            Return True 'Sucesso
        Else
            Return False 'insucceso
        End If

    End Function


    Public Function ZERRAR_VARIAVEIS() As Boolean
        Dim Empty As String = ""
        Dim Conecxao_local50 As New OleDbConnection
        Dim Comando_local50 As New OleDbCommand
        Conecxao_local50.ConnectionString = String_de_conexao_local80
        Conecxao_local50.Open()
        Dim Reader_CRI_local50 As OleDbDataReader


        Dim User_local_local50 As String = "Designacao = '" & Empty & "', Contribuinte = '" & Empty & "',"
        Dim Data_local_local50 As String = "Sede = '" & Empty & "', Tipo = '" & Empty & "', "
        Dim Maquina_local_local50 As String = "Tamanho = '" & Empty & "', Gerente = '" & Empty & "', "
        Dim Value_de_search50 As String = "Endereco = '" & Empty & "', Email = '" & Empty & "', "
        Dim Motivo_local_local50 As String = "Site = '" & Empty & "', Telefone1 = '" & Empty & "', "
        Dim Operacoesdb_local_local50 As String = "Telefone2 = '" & Empty & "', CapitalSocial = '" & Empty & "', "
        Dim Operacoesdb_local_local51 As String = "Provincia = '" & Empty & "', Actividade = '" & Empty & "', EnderecoDoFacebook = '" & Empty & "', NumeroINSS = '" & Empty & "'"
        Dim Operacoesdb_local_local53 As String = User_local_local50 & Data_local_local50 & Maquina_local_local50 & Value_de_search50 & Motivo_local_local50 & Operacoesdb_local_local50 & Operacoesdb_local_local51
        Dim Criterio_local_local50 As String = "UPDATE tb00ParametrosEmpresa SET " & Operacoesdb_local_local53 & ""
        Comando_local50.CommandText = Criterio_local_local50
        Comando_local50.CommandType = CommandType.Text
        Comando_local50.Connection = Conecxao_local50
        Reader_CRI_local50 = Comando_local50.ExecuteReader
        Dim numero_local_local50 As Integer = Reader_CRI_local50.RecordsAffected
        Conecxao_local50.Close()
        If numero_local_local50 >= 1 Then 'Inserido com sucesso
            Return True 'Sucesso
        Else
            Return False 'insucceso
        End If

    End Function

    Public Function ACTIVAR_A_SUBSTITUIÇÃO_DA_FOTO111() As Boolean
        Dim Conecxao_local50 As New OleDbConnection
        Dim Comando_local50 As New OleDbCommand
        Conecxao_local50.ConnectionString = String_de_conexao_local80
        Conecxao_local50.Open()
        Dim Reader_CRI_local50 As OleDbDataReader
        Dim CriteriaSQL_local50 As String = "UPDATE tb00ParametrosEmpresa SET LogotipoExclido = True"
        Comando_local50.CommandText = CriteriaSQL_local50
        Comando_local50.CommandType = CommandType.Text
        Comando_local50.Connection = Conecxao_local50
        Reader_CRI_local50 = Comando_local50.ExecuteReader
        Dim numero_local_local50 As Integer = Reader_CRI_local50.RecordsAffected
        Conecxao_local50.Close()
        If numero_local_local50 >= 1 Then 'Actulizou com sucesso
            Dim Mensagem11111 As String = "O LOGOTIPO FOI ALTERADO COM SUCESSO"
            Dim Mensagem22222 As String = "Alguns documentos podem não conseguir encontrá-lo!"
            Dim Mensagem33333 As String = "Aconselhamos a reiniciar a aplicação!"
            Dim Mensagemabsoluta As String = Mensagem11111 & vbNewLine & Mensagem22222 & vbNewLine & vbNewLine & Mensagem33333
            MessageBox.Show(Mensagemabsoluta, "ANGOGESTÃO/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return True
        Else 'insucceso
            MessageBox.Show("")
            Dim Mensagem11111 As String = "Não foi possível activar a substituiçã do logotipo!"
            Dim Mensagem22222 As String = ""
            Dim Mensagemabsoluta As String = Mensagem11111 & vbNewLine & Mensagem22222 & vbNewLine & vbNewLine
            MessageBox.Show(Mensagemabsoluta, "ANGOGESTÃO/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

    End Function

    Public Function Desactivar_Exclusao_da_foto_da_empresa111() As Boolean
        Dim Conecxao_local50 As New OleDbConnection
        Dim Comando_local50 As New OleDbCommand
        Conecxao_local50.ConnectionString = String_de_conexao_local80
        Conecxao_local50.Open()
        Dim Reader_CRI_local50 As OleDbDataReader
        Dim CriteriaSQL_local50 As String = "UPDATE tb00ParametrosEmpresa SET LogotipoExclido = False"
        Comando_local50.CommandText = CriteriaSQL_local50
        Comando_local50.CommandType = CommandType.Text
        Comando_local50.Connection = Conecxao_local50
        Reader_CRI_local50 = Comando_local50.ExecuteReader
        Dim numero_local_local50 As Integer = Reader_CRI_local50.RecordsAffected
        Conecxao_local50.Close()
        If numero_local_local50 >= 1 Then 'Actulizou com sucesso

            Return True
        Else 'insucceso

            Return False
        End If

    End Function

    Public Function A_FOTO_DO_LOGOTIPO_deve_ser_excluida111() As Boolean
        Dim Conecxao_local50 As New OleDbConnection
        Dim Comando_local50 As New OleDbCommand
        Conecxao_local50.ConnectionString = String_de_conexao_local80
        Conecxao_local50.Open()
        Dim Reader_CRI_local50 As OleDbDataReader
        Dim CriteriaSQL_local50 As String = "SELECT LogotipoExclido FROM tb00ParametrosEmpresa"
        Comando_local50.CommandText = CriteriaSQL_local50
        Comando_local50.CommandType = CommandType.Text
        Comando_local50.Connection = Conecxao_local50
        Reader_CRI_local50 = Comando_local50.ExecuteReader
        Reader_CRI_local50.Read()
        Dim Excluded50 As Boolean = Reader_CRI_local50.GetBoolean(0)
        Conecxao_local50.Close()
        Return Excluded50

    End Function
End Class
