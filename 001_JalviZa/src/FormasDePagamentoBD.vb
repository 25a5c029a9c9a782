' Reads and updates payment-method rows in the Access-style table tb100FormasDePgmto through OLE
' DB, and doubles as the record type those rows are loaded into. Each instance keeps a connection
' string, and every method opens its own OleDbConnection from it and closes it before returning,
' so no connection is shared between calls. Query methods map columns by position into new
' instances that carry the same connection string, and add Sim/Não text for the two boolean flags.
' Single-row lookups read only the first returned row. Update methods report success by comparing
' the reader's RecordsAffected with an expected count.
Imports System.Data.OleDb

Public Class FormasDePagamentoBD
    Public Property Designacao As String
    Public Property CodigoAGT As String
    ''' <summary>
    ''' Loaded from the EhPadrao column; EhPadraoPortugues holds its Sim/Não text.
    ''' </summary>
    Public Property EhPadrao As Boolean
    ''' <summary>
    ''' Set only by the query methods, as "Sim" when EhPadrao is True and "Não" otherwise.
    ''' </summary>
    Public Property EhPadraoPortugues As String
    Public Property Comentario As String
    Public Property Numeracao As Integer
    ''' <summary>
    ''' Loaded from the VamosUsar column, which LISTAR_TODAS_FORMAS and UNIFORMA_DE_PAGAMENTO also
    ''' filter on.
    ''' </summary>
    Public Property EmUso As Boolean
    Public Property TaxaDesconto As Double
    Public Property EmUsoPortugues As String
    Public Property ContaRelacionada As String
    ''' <summary>
    ''' Every method builds its connection from this value and passes it to each instance it creates
    ''' from a row.
    ''' </summary>
    Private Property String_de_conexao_local80 As String
    Public Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub
    ''' <summary>
    ''' Returns every row except the one with code 'MF'; when So_os_activos50 is True the filter
    ''' also needs VamosUsar, e.g. True gives " WHERE CodigoForma &lt;&gt; 'MF' AND VamosUsar =
    ''' True" and False gives only the first condition.
    ''' </summary>
    Public Function LISTAR_TODAS_FORMAS(So_os_activos50 As Boolean) As List(Of FormasDePagamentoBD)
        Dim local50 As New OleDbConnection
        Dim local51 As New OleDbCommand
        local50.ConnectionString = String_de_conexao_local80
        local50.Open()
        Dim ComandoOleDB As OleDbDataReader
        ' The trailing comma joins this half to the next one. The column order fixes reader
        ' indexes 0 to 7, so any change here must be matched in the mapping below.
        Dim CamposSelect As String = "Numeracao, CodigoForma, Designacao, EhPadrao,"
        Dim CamposSelectOCWhere As String = "Comentario, VamosUsar, Conta, TaxaDesconto"
        Dim TodosCampos As String = CamposSelect + CamposSelectOCWhere
        Dim OperadoresBooleanosAND As String = " WHERE CodigoForma <> 'MF'"
        Dim SoAsRegrasActivas As String = If(So_os_activos50, " AND VamosUsar = True", "")
        Dim Condicoes As String = OperadoresBooleanosAND + SoAsRegrasActivas
        Dim instrucao As String = "SELECT " + TodosCampos + " FROM tb100FormasDePgmto" + Condicoes
        local51.CommandText = instrucao
        local51.CommandType = CommandType.Text
        local51.Connection = local50
        ComandoOleDB = local51.ExecuteReader()

        Dim resultadoList As New List(Of FormasDePagamentoBD)

        Dim LinhaActuals As Integer = 0
        While ComandoOleDB.Read
            LinhaActuals += 1

            Dim local52 As New FormasDePagamentoBD(String_de_conexao_local80)
            local52.Numeracao = ComandoOleDB(0)
            local52.CodigoAGT = ComandoOleDB(1)
            local52.Designacao = ComandoOleDB(2)
            local52.EhPadrao = ComandoOleDB(3)
            ' Only Comentario (4) and Conta (6) are checked for DBNull and become Nothing. The
            ' other columns are converted straight into their property types.
            local52.Comentario = If(ComandoOleDB.IsDBNull(4), Nothing, CStr(ComandoOleDB(4)))
            local52.EmUso = ComandoOleDB(5)
            local52.ContaRelacionada = If(ComandoOleDB.IsDBNull(6), Nothing, CStr(ComandoOleDB(6)))
            local52.TaxaDesconto = ComandoOleDB(7)
            ' The Sim/Não strings mirror the two booleans, so they stay correct only while they
            ' are set after EmUso and EhPadrao.
            If local52.EmUso Then
                local52.EmUsoPortugues = "Sim"
            Else
                local52.EmUsoPortugues = "Não"
            End If
            If local52.EhPadrao Then
                local52.EhPadraoPortugues = "Sim"
            Else
                local52.EhPadraoPortugues = "Não"
            End If

            resultadoList.Add(local52)

        End While

        ' Closed only after the loop has read every row, because the reader needs the open
        ' connection.
        local50.Close()
        Return resultadoList
    End Function
    ''' <summary>
    ''' Returns every Designacao with no filter, so unlike LISTAR_TODAS_FORMAS it includes the 'MF'
    ''' row and inactive rows. GetString needs a non-null text value in each row.
    ''' </summary>
    Public Function LISTAR_NOMES() As List(Of String)
        Dim local50 As New OleDbConnection
        Dim local51 As New OleDbCommand
        local50.ConnectionString = String_de_conexao_local80
        local50.Open()
        Dim ComandoOleDB As OleDbDataReader
        Dim CamposSelect As String = "Designacao"
        Dim CamposSelectOCWhere As String = ""
        Dim TodosCampos As String = CamposSelect + CamposSelectOCWhere
        Dim OperadoresBooleanosAND As String = ""
        Dim Condicoes As String = OperadoresBooleanosAND
        Dim instrucao As String = "SELECT " + TodosCampos + " FROM tb100FormasDePgmto" + Condicoes
        local51.CommandText = instrucao
        local51.CommandType = CommandType.Text
        local51.Connection = local50
        ComandoOleDB = local51.ExecuteReader()

        Dim resultadoList As New List(Of String)

        While ComandoOleDB.Read
            resultadoList.Add(ComandoOleDB.GetString(0))
        End While

        local50.Close()
        Return resultadoList
    End Function
    ''' <summary>
    ''' Looks up one row by exact designation with the same columns and mapping as
    ''' LISTAR_TODAS_FORMAS. A Nothing argument is sent as "".
    ''' </summary>
    Public Function BUSCAR_TIPO_DE_PAGAMENTO_EM_STRING_POR_DESIGNACAO(DESIGNACAO50 As String) As FormasDePagamentoBD
        Dim local50 As New OleDbConnection
        Dim local51 As New OleDbCommand
        local50.ConnectionString = String_de_conexao_local80
        local50.Open()
        Dim ComandoOleDB As OleDbDataReader
        Dim CamposSelect As String = "Numeracao, CodigoForma, Designacao, EhPadrao,"
        Dim CamposSelectOCWhere As String = "Comentario, VamosUsar, Conta, TaxaDesconto"
        Dim TodosCampos As String = CamposSelect + CamposSelectOCWhere
        Dim OperadoresBooleanosAND As String = " WHERE Designacao = ?"
        Dim Condicoes As String = OperadoresBooleanosAND
        Dim instrucao As String = "SELECT " + TodosCampos + " FROM tb100FormasDePgmto" + Condicoes
        local51.CommandText = instrucao
        local51.CommandType = CommandType.Text
        local51.Connection = local50
        ' OLE DB binds parameters by position, so this value fills the single "?" in the WHERE
        ' clause and its name has no effect.
        local51.Parameters.AddWithValue("?", If(DESIGNACAO50, ""))
        ComandoOleDB = local51.ExecuteReader()

        Try
        ' The result of Read is not checked. With no matching row, reading a column throws, and
        ' the Finally block still closes the connection. With several matches, only the first is
        ' used.
        ComandoOleDB.Read()

        Dim resultadoList As New FormasDePagamentoBD(String_de_conexao_local80)
        resultadoList.Numeracao = ComandoOleDB(0)
        resultadoList.CodigoAGT = ComandoOleDB(1)
        resultadoList.Designacao = ComandoOleDB(2)
        resultadoList.EhPadrao = ComandoOleDB(3)
        ' Unlike the list method, these columns are not checked for DBNull.
        resultadoList.Comentario = ComandoOleDB(4)
        resultadoList.EmUso = ComandoOleDB(5)
        resultadoList.ContaRelacionada = ComandoOleDB(6)
        resultadoList.TaxaDesconto = ComandoOleDB(7)

        If resultadoList.EmUso Then
            resultadoList.EmUsoPortugues = "Sim"
        Else
            resultadoList.EmUsoPortugues = "Não"
        End If
        If resultadoList.EhPadrao Then
            resultadoList.EhPadraoPortugues = "Sim"
        Else
            resultadoList.EhPadraoPortugues = "Não"
        End If

        Return resultadoList
        Finally
            local50.Close()
        End Try
    End Function
    ''' <summary>
    ''' Runs the same query and mapping as BUSCAR_TIPO_DE_PAGAMENTO_EM_STRING_POR_DESIGNACAO. It
    ''' differs only in having no Try/Finally, so the Close near the end is reached only when every
    ''' step succeeds.
    ''' </summary>
    Public Function BUSCAR_UMA_FORMA(DESIGNACAO50 As String) As FormasDePagamentoBD
        Dim local50 As New OleDbConnection
        Dim local51 As New OleDbCommand
        local50.ConnectionString = String_de_conexao_local80
        local50.Open()
        Dim ComandoOleDB As OleDbDataReader
        Dim CamposSelect As String = "Numeracao, CodigoForma, Designacao, EhPadrao,"
        Dim CamposSelectOCWhere As String = "Comentario, VamosUsar, Conta, TaxaDesconto"
        Dim TodosCampos As String = CamposSelect + CamposSelectOCWhere
        Dim OperadoresBooleanosAND As String = " WHERE Designacao = ?"
        Dim Condicoes As String = OperadoresBooleanosAND
        Dim instrucao As String = "SELECT " + TodosCampos + " FROM tb100FormasDePgmto" + Condicoes
        local51.CommandText = instrucao
        local51.CommandType = CommandType.Text
        local51.Connection = local50
        local51.Parameters.AddWithValue("?", If(DESIGNACAO50, ""))
        ComandoOleDB = local51.ExecuteReader()

        ComandoOleDB.Read()

        Dim resultadoList As New FormasDePagamentoBD(String_de_conexao_local80)
        resultadoList.Numeracao = ComandoOleDB(0)
        resultadoList.CodigoAGT = ComandoOleDB(1)
        resultadoList.Designacao = ComandoOleDB(2)
        resultadoList.EhPadrao = ComandoOleDB(3)
        resultadoList.Comentario = ComandoOleDB(4)
        resultadoList.EmUso = ComandoOleDB(5)
        resultadoList.ContaRelacionada = ComandoOleDB(6)
        resultadoList.TaxaDesconto = ComandoOleDB(7)

        If resultadoList.EmUso Then
            resultadoList.EmUsoPortugues = "Sim"
        Else
            resultadoList.EmUsoPortugues = "Não"
        End If
        If resultadoList.EhPadrao Then
            resultadoList.EhPadraoPortugues = "Sim"
        Else
            resultadoList.EhPadraoPortugues = "Não"
        End If

        local50.Close()
        Return resultadoList
    End Function
    ''' <summary>
    ''' Returns the CodigoForma of the first row whose Designacao matches. BUSCAR_NOME_POR_CODIGO
    ''' does the reverse lookup.
    ''' </summary>
    Public Function BUSCAR_CODIGO_POR_NOME(Nome50 As String) As String
        Dim local50 As New OleDbConnection
        Dim local51 As New OleDbCommand
        local50.ConnectionString = String_de_conexao_local80
        local50.Open()
        Dim ComandoOleDB As OleDbDataReader
        Dim CamposSelect As String = "CodigoForma"
        Dim CamposSelectOCWhere As String = ""
        Dim TodosCampos As String = CamposSelect + CamposSelectOCWhere
        Dim OperadoresBooleanosAND As String = " WHERE Designacao = ?"
        Dim Condicoes As String = OperadoresBooleanosAND
        Dim instrucao As String = "SELECT " + TodosCampos + " FROM tb100FormasDePgmto" + Condicoes
        local51.CommandText = instrucao
        local51.CommandType = CommandType.Text
        local51.Connection = local50
        local51.Parameters.AddWithValue("?", If(Nome50, ""))
        ComandoOleDB = local51.ExecuteReader()

        Try
            ComandoOleDB.Read()

            ' The Object column value is converted to String implicitly on return. The Finally
            ' block runs after the value is taken.
            Return ComandoOleDB(0)
        Finally
            local50.Close()
        End Try
    End Function
    ''' <summary>
    ''' Counts rows with VamosUsar True and reports True only when exactly one is active. For
    ''' example, 0 gives False, 1 gives True and 3 gives False.
    ''' </summary>
    Public Function UNIFORMA_DE_PAGAMENTO() As Boolean
        Dim local50 As New OleDbConnection
        Dim local51 As New OleDbCommand
        local50.ConnectionString = String_de_conexao_local80
        local50.Open()
        Dim ComandoOleDB As OleDbDataReader
        Dim CamposSelect As String = "COUNT(CodigoForma)"
        Dim CamposSelectOCWhere As String = ""
        Dim TodosCampos As String = CamposSelect + CamposSelectOCWhere
        Dim OperadoresBooleanosAND As String = " WHERE VamosUsar = True"
        Dim Condicoes As String = OperadoresBooleanosAND
        Dim instrucao As String = "SELECT " + TodosCampos + " FROM tb100FormasDePgmto" + Condicoes
        local51.CommandText = instrucao
        local51.CommandType = CommandType.Text
        local51.Connection = local50
        ComandoOleDB = local51.ExecuteReader()

        ' COUNT always yields one row, even for an empty table, so this Read always finds a value.
        ComandoOleDB.Read()

        Dim resultado As Integer = ComandoOleDB(0)

        local50.Close()

        If resultado = 1 Then Return True
        Return False


    End Function
    ''' <summary>
    ''' Returns the Designacao of the first row with the given code. If no row has that code,
    ''' reading column 0 throws, and the Finally block still closes the connection.
    ''' </summary>
    Public Function BUSCAR_NOME_POR_CODIGO(Codigo50 As String) As String
        Dim local50 As New OleDbConnection
        Dim local51 As New OleDbCommand
        local50.ConnectionString = String_de_conexao_local80
        local50.Open()
        Dim ComandoOleDB As OleDbDataReader
        Dim CamposSelect As String = "Designacao"
        Dim CamposSelectOCWhere As String = ""
        Dim TodosCampos As String = CamposSelect + CamposSelectOCWhere
        Dim OperadoresBooleanosAND As String = " WHERE CodigoForma = ?"
        Dim Condicoes As String = OperadoresBooleanosAND
        Dim instrucao As String = "SELECT " + TodosCampos + " FROM tb100FormasDePgmto" + Condicoes
        local51.CommandText = instrucao
        local51.CommandType = CommandType.Text
        local51.Connection = local50
        local51.Parameters.AddWithValue("?", If(Codigo50, ""))
        ComandoOleDB = local51.ExecuteReader()

        Try
            ComandoOleDB.Read()

            Return ComandoOleDB(0)
        Finally
            local50.Close()
        End Try
    End Function
    ''' <summary>
    ''' Returns the designation of the first row flagged EhPadrao. If several rows are flagged, the
    ''' provider's row order decides which one is returned. If none is flagged, the read fails as in
    ''' the other lookups.
    ''' </summary>
    Public Function BUSCAR_NOME_DA_FORMA_PADRAO() As String
        Dim local50 As New OleDbConnection
        Dim local51 As New OleDbCommand
        local50.ConnectionString = String_de_conexao_local80
        local50.Open()
        Dim ComandoOleDB As OleDbDataReader
        Dim CamposSelect As String = "Designacao"
        Dim CamposSelectOCWhere As String = ""
        Dim TodosCampos As String = CamposSelect + CamposSelectOCWhere
        Dim OperadoresBooleanosAND As String = " WHERE EhPadrao = True"
        Dim Condicoes As String = OperadoresBooleanosAND
        Dim instrucao As String = "SELECT " + TodosCampos + " FROM tb100FormasDePgmto" + Condicoes
        local51.CommandText = instrucao
        local51.CommandType = CommandType.Text
        local51.Connection = local50
        ComandoOleDB = local51.ExecuteReader()

        Try
            ComandoOleDB.Read()

            Return ComandoOleDB(0)
        Finally
            local50.Close()
        End Try
    End Function
    ''' <summary>
    ''' Clears EhPadrao on every row, because there is no WHERE clause. Returns True when at least
    ''' one row was touched, so an empty table gives False.
    ''' </summary>
    Public Function DESPADRONIZAR_TUDO() As Boolean
        Dim local50 As New OleDbConnection
        Dim local51 As New OleDbCommand
        local50.ConnectionString = String_de_conexao_local80
        local50.Open()
        Dim ComandoOleDB As OleDbDataReader
        Dim CamposString As String = "EhPadrao = False"
        Dim Condicoes As String = ""
        Dim instrucao As String = "UPDATE tb100FormasDePgmto SET " + CamposString + Condicoes
        local51.CommandText = instrucao
        local51.CommandType = CommandType.Text
        local51.Connection = local50
        ' The UPDATE runs through ExecuteReader, and RecordsAffected then holds the number of rows
        ' it changed.
        ComandoOleDB = local51.ExecuteReader()
        Dim resultado As Integer = ComandoOleDB.RecordsAffected

        local50.Close()
        If resultado > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Sets TaxaDesconto for one code and returns True only when exactly one row changed. A missing
    ''' code gives 0 and False. Duplicate codes are all updated but still return False.
    ''' </summary>
    Public Function ACTUALIZAR_TAXA_DE_DESCONTO(Codigo_Forma50 As String, Valor50 As Double) As Boolean
        Dim local50 As New OleDbConnection
        Dim local51 As New OleDbCommand
        local50.ConnectionString = String_de_conexao_local80
        local50.Open()
        Dim ComandoOleDB As OleDbDataReader
        ' The rate is written into the SQL text as a quoted literal, and only the code is passed
        ' as a parameter.
        Dim CamposString As String = "TaxaDesconto = '" & Valor50 & "'"
        Dim Condicoes As String = " WHERE CodigoForma = ?"
        Dim instrucao As String = "UPDATE tb100FormasDePgmto SET " + CamposString + Condicoes
        local51.CommandText = instrucao
        local51.CommandType = CommandType.Text
        local51.Connection = local50
        local51.Parameters.AddWithValue("?", If(Codigo_Forma50, ""))
        ComandoOleDB = local51.ExecuteReader()
        Dim resultado As Integer = ComandoOleDB.RecordsAffected

        local50.Close()
        If resultado = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Sets VamosUsar for one code, with the same exactly-one-row success rule as
    ''' ACTUALIZAR_TAXA_DE_DESCONTO.
    ''' </summary>
    Public Function USAR_ESTA_FORMA(Codigo_Forma50 As String, uSA50 As Boolean) As Boolean
        Dim local50 As New OleDbConnection
        Dim local51 As New OleDbCommand
        local50.ConnectionString = String_de_conexao_local80
        local50.Open()
        Dim ComandoOleDB As OleDbDataReader
        ' VB turns a Boolean into "True" or "False" when concatenating, giving for example
        ' "VamosUsar = True".
        Dim CamposString As String = "VamosUsar = " & uSA50
        Dim Condicoes As String = " WHERE CodigoForma = ?"
        Dim instrucao As String = "UPDATE tb100FormasDePgmto SET " + CamposString + Condicoes
        local51.CommandText = instrucao
        local51.CommandType = CommandType.Text
        local51.Connection = local50
        local51.Parameters.AddWithValue("?", If(Codigo_Forma50, ""))
        ComandoOleDB = local51.ExecuteReader()
        Dim resultado As Integer = ComandoOleDB.RecordsAffected

        local50.Close()
        If resultado = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function PADRONIZAR_ESTA_FORMA(Codigo_Forma50 As String) As Boolean
    End Function
End Class
