' Resets the database to a starting state in three steps run by ESVAZIAR_TODAS. The steps remove
' clients other than the default consumer, empty the journal table and rewrite the registration
' row. Each step opens its own connection from Navegacao.BUSCAR_STRING_DE_CONEXAO and runs its SQL
' through ExecuteReader. It reads RecordsAffected to decide success. An exception in one step
' stops the steps after it.
Imports System.Data.OleDb

Public Class EsvaziarTabelasPadrao
    Public Property Valor80 As Boolean


    Public Shared Function ESVAZIAR_TODAS() As Integer
        ESVAZIAR_CLIENTES1()
        ESVAZIAR_DIARIOS()
        ESVAZIAR_REGISTOS()

        Dim Quemtas = 2: Return Quemtas
    End Function

    Public Shared Function ESVAZIAR_CLIENTES1() As Boolean
        Dim MyConnection1 As OleDbConnection = New OleDbConnection
        Dim MyCommand1 As OleDbCommand = New OleDbCommand
        MyConnection1.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        MyConnection1.Open()
        Try

        Dim MyData1 As OleDbDataReader
        Dim Str1 As String
        ' A row is kept if its code is '0' or its name is 'Consumidor Final'. By SQL rules, a row
        ' with NULL in either column also survives, because the comparison is not true.
        Str1 = "DELETE FROM tb01Clientes WHERE CodigoCliente <> '0' AND Designacao <> 'Consumidor Final'"
        MyCommand1.CommandText = Str1
        MyCommand1.CommandType = CommandType.Text
        MyCommand1.Connection = MyConnection1
        MyData1 = MyCommand1.ExecuteReader
        Dim RecordAffected As Integer
        RecordAffected = MyData1.RecordsAffected
        ' A Return inside Try still runs the Finally, so the connection is closed before the
        ' caller gets the result.
        If RecordAffected >= 0 Then
            Return True
        Else
            Return False
        End If
        Finally
            MyConnection1.Close()
        End Try
    End Function

    Public Shared Function ESVAZIAR_DIARIOS() As Boolean
        Dim MyConnection1 As OleDbConnection = New OleDbConnection
        Dim MyCommand1 As OleDbCommand = New OleDbCommand
        MyConnection1.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        MyConnection1.Open()
        Try

        Dim MyData1 As OleDbDataReader
        Dim Str1 As String
        Str1 = "DELETE FROM tb05Diario"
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
            MyConnection1.Close()
        End Try
    End Function

    Public Shared Function ESVAZIAR_REGISTOS() As Boolean
        ' Only the date part of the current time is used, so all three date columns get today's
        ' date at midnight.
        Dim MinhaData As Date = Now.Date
        Dim MyConnection1 As OleDbConnection = New OleDbConnection
        Dim MyCommand1 As OleDbCommand = New OleDbCommand
        MyConnection1.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        MyConnection1.Open()

        Dim MyData1 As OleDbDataReader
        Dim Str1 As String
        ' The date is joined into the SQL as text in the current culture's date format, so the
        ' database must accept that format for these columns.
        Dim Requisicao As String = "Serial = 'Demo', DataInstalacao = '" & MinhaData & "', DataUltimaActualizacao = '" & MinhaData & "',"
        Dim Requsicao2 As String = "DataRegisto = '" & MinhaData & "', NomeDoComputador = 'PC', LastKeyTime = 'unIYd87dXCY=', ParceiroKey = 'Nenhuma'"
        Dim FimDaRequisicao As String = Requisicao & Requsicao2
        ' There is no WHERE clause, so every row in tb00Registos gets these values.
        Str1 = "UPDATE tb00Registos SET " & FimDaRequisicao & ""
        MyCommand1.CommandText = Str1
        MyCommand1.CommandType = CommandType.Text
        MyCommand1.Connection = MyConnection1
        MyData1 = MyCommand1.ExecuteReader
        Dim RecordAffected As Integer
        RecordAffected = MyData1.RecordsAffected
        MyConnection1.Close()
        If RecordAffected >= 0 Then
            Return True
        Else
            Return False
        End If
    End Function
End Class
