' Resets the application's stored settings to defaults. Boolean flags go to False, text and
' long-text preferences go to fixed values, and subscriber fields go to a default administrator.
' TODAS runs the five groups in sequence and reports success only when every group does. Each
' group fetches the connection string from Navegacao.BUSCAR_STRING_DE_CONEXAO itself. The
' preference groups write through ProcuradorDePreferencias, while the subscriber group issues its
' own UPDATE.
Imports System.Data.OleDb

Public Class EsvaziarVariaveis
    Public Shared Function TODAS() As Boolean
        ' Each group is called in its own statement, so all five run even when an earlier one
        ' reports failure. The And below only combines their results.
        Dim Valor1 = VARIAVEIS_BOOLEANAS()
        Dim Valor2 = VARIAVEIS_TEXTO()
        Dim Valor3 = VARIAVEIS_TEXTO_GRANDE()
        Dim Valor4 = VARIAVEIS_DE_DATA()
        Dim Valor5 = VARIAVEIS_ASSINANTES()


        Return Valor1 And Valor2 And Valor3 And Valor4 And Valor5
    End Function

    Public Shared Function VARIAVEIS_BOOLEANAS() As Boolean
        Dim Conn = Navegacao.BUSCAR_STRING_DE_CONEXAO()

        Dim Valor1 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_booleana(Conn, "EstamosEmContingencia", False)
        Dim Valor2 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_booleana(Conn, "EstamosEmManutencao", False)
        Dim Valor3 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_booleana(Conn, "AderiuNaFE", False)
        Dim Valor4 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_booleana(Conn, "GERAL_EmpresaJaFoiConfigurada", False)
        Dim Valor5 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_booleana(Conn, "WeAreSafting", False)
        Dim Valor6 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_booleana(Conn, "JALNEVAN_WeAreTesting", False)

        Dim FimValor = Valor1 And Valor2 And Valor3 And Valor4 And Valor5 And Valor6

        ' The seventh flag is kept apart from the first six but is still joined in, so a failure
        ' here also makes the function return False.
        Dim Valor7 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_booleana(Conn, "VENDA_PrevisualizarFactura", False)
        Dim Valor8 = Valor7


        Return FimValor And Valor8
    End Function

    Public Shared Function VARIAVEIS_TEXTO() As Boolean
        Dim Conn = Navegacao.BUSCAR_STRING_DE_CONEXAO()

        Dim Valor1 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(Conn, "NomePaisPadrao", "Angola")
        Dim Valor2 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(Conn, "EMPRESA_CodigoDoPais", "AO")
        Dim Valor3 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(Conn, "EMPRESA_CodigoDaMoeda", "AOA")
        Dim Valor4 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(Conn, "EMPRESA_ApelidoDaMoeda", "AOA")
        Dim Valor5 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(Conn, "MacEdress", "Vazio")
        Dim Valor6 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(Conn, "EMPRESA_IdentificacaoDoEstabelecimento", "Geral")

        ' After the six preferences, Parametros gets the same connection string, and its
        ' ZERRAR_VARIAVEIS result is joined with the others.
        Dim TemporarioP As New Parametros(Conn)
        Dim ZerarTodas As Boolean = TemporarioP.ZERRAR_VARIAVEIS()


        Return Valor1 And Valor2 And Valor3 And Valor4 And Valor5 And Valor6 And ZerarTodas
    End Function

    Public Shared Function VARIAVEIS_TEXTO_GRANDE() As Boolean
        Dim Conn = Navegacao.BUSCAR_STRING_DE_CONEXAO()

        ' Long texts go through ACTUALIZAR_PREFERENCIA_STRING_BIG rather than the plain string
        ' setter used in VARIAVEIS_TEXTO.
        Dim Valor1 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING_BIG(Conn, "GERAL_NotaDeRodapeNaFactura1", "Obrigado, Pela Preferência. Volte sempres")
        Dim Valor2 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING_BIG(Conn, "ClientePubFE", "Vazio")
        Dim Valor3 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING_BIG(Conn, "ClientePrivFE", "Vazio")
        Dim Valor4 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING_BIG(Conn, "MinhaFE", "Vazio")
        Dim Valor5 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING_BIG(Conn, "NossaFE", "Vazio")

        Return Valor1 And Valor2 And Valor3 And Valor4 And Valor5
    End Function

    Public Shared Function VARIAVEIS_DE_DATA() As Boolean
        ' Does no work and returns True, so it never causes TODAS to fail.
        Return True
    End Function

    Public Shared Function VARIAVEIS_ASSINANTES() As Boolean
        Dim MyConnection1 As OleDbConnection = New OleDbConnection
        Dim MyCommand1 As OleDbCommand = New OleDbCommand
        MyConnection1.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        MyConnection1.Open()

        ' Starting at Nothing lets the Finally tell whether ExecuteReader ever produced a reader
        ' before it tries to close one.
        Dim MyData1 As OleDbDataReader = Nothing
        Dim Str1 As String

        Try
            ' There is no WHERE clause, so every subscriber row is set to these values. Success
            ' means RecordsAffected is 0 or more.
            Str1 = "UPDATE tbConfVariaveisAssinantes SET NomeDoAssinante = 'Admin', Genero = 'M', TituloHonorifico = 'Sr'"
            MyCommand1.CommandText = Str1
            MyCommand1.CommandType = CommandType.Text
            MyCommand1.Connection = MyConnection1
            MyData1 = MyCommand1.ExecuteReader
            Dim RecordAffected As Integer
            RecordAffected = MyData1.RecordsAffected
            If RecordAffected >= 0 Then
                Return True
            Else
                Return False
            End If
        Finally
            ' Runs even after the Return inside Try, closing the reader, the command and the
            ' connection in that order.
            If MyData1 IsNot Nothing Then MyData1.Close()
            MyCommand1.Dispose()
            MyConnection1.Close()
        End Try
    End Function

End Class
