' Loads payment receipts from tb100RecibosDePagamento whose DataRegistoDiario day falls between
' two dates and turns each row into a ReciboParaMenu. LISTAR_VENDAS opens its own connection from
' the given string and maps the selected columns, all but the last by position. It fills a text
' form of the amount through COLOCAR_NO_FORMATO_CLIENTE and a text form of the date, then closes
' the connection before returning the list.
Imports System.Data.OleDb
Imports Torvalor.JalviZa.Converter

Public Class ReciboParaMenu

    ''' <summary>
    ''' Most fields are Strings even for amounts, and each receives the column value through
    ''' implicit conversion from Object.
    ''' </summary>
    Property CodigoCliente As String
    Property CodigoRecibo As String
    Property CodigoTipoDocumento As String
    Property ValorRecibo As String
    Property ValorReciboTexto As String
    Property ValorCaixa As String
    Property ValorBanco As String
    Property ValorCliente As String
    Property DescontoComercial As String
    Property DescontoFinanceiro As String
    Property DataRegistoDiario As Date
    Property DataRegistoDiarioTexto As String
    Property Username As String
    Property EstadoDoDocumento As String
    Property EmitidoMesmo As String
    Property CodigoDocAGT As String
    Property CodigoVendaOuPs As String
    Property NomeDoCliente As String
    Property ListaDeprodutosXML As String
    Property NifDoCliente As String
    Property TelefoneCliente As String
    Property DataHoraEstadoDoc As String
    Property Requisicao As String

    ''' <summary>
    ''' Receipts registered between the two dates, both included.
    ''' </summary>
    Public Shared Function LISTAR_VENDAS(St50 As String, De50 As Date, Ate50 As Date, Optional CodigoCliente50 As String = "Todos") As List(Of ReciboParaMenu)

        Dim fILTRO As String = ""
        If UCase(CodigoCliente50) <> "TODOS" Then fILTRO = " AND CodigoCliente '" & CodigoCliente50 & "'"


        Dim Dias As String = 50

        Dim STRING_DE_CONEXAO_local50 As String = St50

        Dim conexao As New OleDbConnection
        Dim comando As New OleDbCommand

        conexao.ConnectionString = STRING_DE_CONEXAO_local50
        conexao.Open()

        Dim VIEW_DATA As OleDbDataReader

        ' Each piece ends with a comma except linha7, so the joined list stays valid. The order
        ' sets the Item indexes used below: 0 for CodigoCliente through 17 for TelefoneCliente,
        ' with DataHoraEstadoDoc last.
        Dim linha1 As String = "CodigoCliente,"
        Dim linha2 As String = "CodigoRecibo, CodigoTipoDocumento, ValorRecibo,"
        Dim linha3 As String = "ValorCaixa, ValorBanco, ValorCliente,"
        Dim linha4 As String = "DescontoComercial, DescontoFinanceiro, DataRegistoDiario,"
        Dim linha5 As String = "Username, EstadoDoDocumento, EmitidoMesmo,"
        Dim linha6 As String = "CodigoDocAGT, CodigoVendaOuPs, NomeDoCliente,"
        Dim linha7 As String = "NifDoCliente, TelefoneCliente, DataHoraEstadoDoc"
        Dim linha8 As String = ""

        Dim campos As String = linha1 & linha2 & linha3 & linha4 & linha5 & linha6 & linha7 & linha8

        Dim Dia_De_50 As String
        Dim Dia_Ate_50 As String

        Dim tabela As String = ""
        Dim condição As String = ""

        ' The days, without the time of day that date pickers carry (DataRegistoDiario is stored at
        ' midnight), become text in the current culture's format and are parsed back by CDATE
        ' inside the query.
        Dia_De_50 = De50.Date
        Dia_Ate_50 = Ate50.Date

        Dim FiiiTRO As String = ""
        ' BETWEEN includes both ends. Example: De50 of 1 March at 15:30 and Ate50 of 3 March at
        ' 09:00 select every receipt registered on 1, 2 and 3 March.
        condição = " where (CDATE(DataRegistoDiario) BETWEEN CDATE('" & Dia_De_50 & "') AND CDATE('" & Dia_Ate_50 & "'))" & FiiiTRO


        tabela = "tb100RecibosDePagamento"

        Dim SQL_COMMAND_TEXT As String = "SELECT " & campos & " FROM " & tabela & condição & ""

        With comando
            .CommandText = SQL_COMMAND_TEXT
            .CommandType = CommandType.Text
            .Connection = conexao
        End With

        VIEW_DATA = comando.ExecuteReader
        Dim totals = 0.0

        Dim LISTA_119 As New List(Of ReciboParaMenu)

        Dim y As Integer = 0
        ' One object is filled per row and replaced after each Add at the end of the loop. That
        ' keeps the list entries distinct; without the replacement every entry would be the same
        ' object holding the last row.
        Dim Novalinha As New ReciboParaMenu

        While VIEW_DATA.Read

            y = y + 1

            Novalinha.CodigoCliente = VIEW_DATA.Item(0)
            Novalinha.CodigoRecibo = VIEW_DATA.Item(1)
            Novalinha.CodigoTipoDocumento = VIEW_DATA.Item(2)
            Novalinha.ValorRecibo = VIEW_DATA.Item(3)
            Novalinha.ValorCaixa = VIEW_DATA.Item(4)
            Novalinha.ValorBanco = VIEW_DATA.Item(5)
            Novalinha.ValorCliente = VIEW_DATA.Item(6)

            Novalinha.DescontoComercial = VIEW_DATA.Item(7)
            Novalinha.DescontoFinanceiro = VIEW_DATA.Item(8)
            Novalinha.DataRegistoDiario = VIEW_DATA.Item(9)
            Novalinha.Username = VIEW_DATA.Item(10)
            Novalinha.EstadoDoDocumento = VIEW_DATA.Item(11)
            Novalinha.EmitidoMesmo = VIEW_DATA.Item(12)

            Novalinha.CodigoDocAGT = VIEW_DATA.Item(13)
            Novalinha.CodigoVendaOuPs = VIEW_DATA.Item(14)
            Novalinha.NomeDoCliente = VIEW_DATA.Item(15)
            Novalinha.NifDoCliente = VIEW_DATA.Item(16)
            Novalinha.TelefoneCliente = VIEW_DATA.Item(17)
            ' Read by name and passed through ToString, so a DBNull value becomes an empty string
            ' instead of failing the conversion.
            Novalinha.DataHoraEstadoDoc = VIEW_DATA.Item("DataHoraEstadoDoc").ToString


            ' Requisicao is not read from the table; every row gets the same dashes.
            Novalinha.Requisicao = "-----"

            ' The raw ValorRecibo text is kept, and the converted form is stored separately in
            ' ValorReciboTexto.
            Novalinha.ValorReciboTexto = COLOCAR_NO_FORMATO_CLIENTE(Novalinha.ValorRecibo, False, "AOA", 4)

            ' The Date turns into text through implicit conversion using the current culture's
            ' format.
            Novalinha.DataRegistoDiarioTexto = Novalinha.DataRegistoDiario

            LISTA_119.Add(Novalinha)
            Novalinha = New ReciboParaMenu
        End While

        conexao.Close()

        Return LISTA_119

    End Function
End Class
