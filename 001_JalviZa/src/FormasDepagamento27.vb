' Reads payment methods from the tb100FormasDePgmto table over OLE DB and builds one JSON object
' of four string fields. Every lookup is a Shared function taking the connection string St50,
' opening its own connection before its Try and closing it in Finally, so nothing is kept between
' calls and a failed Open propagates with nothing to close. The single-row lookups read only the
' first row returned and fill a FormasDepagamento27 whose seven properties map by position to the
' selected columns; CRIAR_JSON_FORMA_PAGAMENTO and EscapeJsonString use no database.
Imports System.Data.OleDb
Imports System.Text

Public Class FormasDepagamento27
	Public Property CodigoForma As String
	Public Property Designacao As String
	Public Property EhPadrao As String
	Public Property Comentario As String
	Public Property VamosUsar As String
	Public Property Conta As String
	Public Property TaxaDesconto As String


	''' <summary>
	''' POR INSERIR ESTA FUNÇÃO UMA VEZ QUE POR ENQUANTO, PARA NÒS, EXISTE APENAS UMA FORMA DE PAGAMENTO: DINHEIRO
	''' </summary>
	Public Shared Function BUSCAR_UMA_FORMA_POR_CODIGO(St50 As String, Codigo50 As String) As FormasDepagamento27
		Dim CON As New OleDbConnection
		Dim CMD As New OleDbCommand
		Dim DR As OleDbDataReader

		CON.ConnectionString = St50
		CON.Open()

		' The two pieces join with no space after the comma, giving "EhPadrao,Comentario", which
		' is still valid SQL; the column order here fixes the indexes 0 to 6 read below.
		Dim CamposSelect1 As String = "CodigoForma, Designacao, EhPadrao,"
		Dim CamposSelect2 As String = "Comentario, VamosUsar, Conta, TaxaDesconto"
		Dim CampoSelect As String = CamposSelect1 & CamposSelect2


		Try
		Dim WHERE As String = " WHERE CodigoForma = ?"
		Dim SQL As String = "SELECT " & CampoSelect & " FROM tb100FormasDePgmto" & WHERE & ""
		CMD.CommandText = SQL
		CMD.CommandType = CommandType.Text
		' OLE DB binds "?" placeholders by position, so the parameter name is only a label; a
		' Nothing code is sent as an empty string instead.
		CMD.Parameters.AddWithValue("@CodigoForma", If(Codigo50, ""))
		CMD.Connection = CON
		DR = CMD.ExecuteReader()

		' The result of Read is ignored: when no row matches, the first DR.Item call throws
		' instead of the function returning Nothing, and with several matches only the first is
		' used.
		DR.Read()

		Dim novo As New FormasDepagamento27

		' Each column is assigned to a String property by implicit conversion, so reordering the
		' SELECT without these indexes would swap fields.
		novo.CodigoForma = DR.Item(0)
		novo.Designacao = DR.Item(1)
		novo.EhPadrao = DR.Item(2)
		novo.Comentario = DR.Item(3)
		novo.VamosUsar = DR.Item(4)
		novo.Conta = DR.Item(5)
		novo.TaxaDesconto = DR.Item(6)

		Return novo
		Finally
		CON.Close()
		End Try

	End Function

	Public Shared Function BUSCAR_UMA_FORMA_POR_NOME(St50 As String, NomeForma50 As String) As FormasDepagamento27
		Dim CON As New OleDbConnection
		Dim CMD As New OleDbCommand
		Dim DR As OleDbDataReader

		CON.ConnectionString = St50
		CON.Open()

		Dim CamposSelect1 As String = "CodigoForma, Designacao, EhPadrao,"
		Dim CamposSelect2 As String = "Comentario, VamosUsar, Conta, TaxaDesconto"
		Dim CampoSelect As String = CamposSelect1 & CamposSelect2


		Try
		Dim WHERE As String = " WHERE Designacao = ?"
		Dim SQL As String = "SELECT " & CampoSelect & " FROM tb100FormasDePgmto" & WHERE & ""
		CMD.CommandText = SQL
		CMD.CommandType = CommandType.Text
		CMD.Parameters.AddWithValue("@Designacao", If(NomeForma50, ""))
		CMD.Connection = CON
		DR = CMD.ExecuteReader()

		' As in the lookup by code, a name that matches no Designacao makes the next DR.Item
		' throw.
		DR.Read()

		Dim novo As New FormasDepagamento27

		novo.CodigoForma = DR.Item(0)
		novo.Designacao = DR.Item(1)
		novo.EhPadrao = DR.Item(2)
		novo.Comentario = DR.Item(3)
		novo.VamosUsar = DR.Item(4)
		novo.Conta = DR.Item(5)
		novo.TaxaDesconto = DR.Item(6)

		Return novo
		Finally
		CON.Close()
		End Try

	End Function

	''' <summary>
	''' FAZEMOS ISTO PORQUE SÓ EXISTE UMA UNICA FORMA DE PAGAMENTO
	''' </summary>
	Public Shared Function BUSCAR_FORMA_PADRAO(St50 As String) As FormasDepagamento27
		Dim CON As New OleDbConnection
		Dim CMD As New OleDbCommand
		Dim DR As OleDbDataReader

		CON.ConnectionString = St50
		CON.Open()

		Dim CamposSelect1 As String = "CodigoForma, Designacao, EhPadrao,"
		Dim CamposSelect2 As String = "Comentario, VamosUsar, Conta, TaxaDesconto"
		Dim CampoSelect As String = CamposSelect1 & CamposSelect2


		Try
		' The default is chosen by the EhPadrao flag, not by a parameter; with no ORDER BY, if
		' several rows are flagged the row used is whichever the provider returns first.
		Dim WHERE As String = " WHERE EhPadrao = True"
		Dim SQL As String = "SELECT " & CampoSelect & " FROM tb100FormasDePgmto" & WHERE & ""
		CMD.CommandText = SQL
		CMD.CommandType = CommandType.Text
		CMD.Connection = CON
		DR = CMD.ExecuteReader()

		DR.Read()

		Dim novo As New FormasDepagamento27

		novo.CodigoForma = DR.Item(0)
		novo.Designacao = DR.Item(1)
		novo.EhPadrao = DR.Item(2)
		novo.Comentario = DR.Item(3)
		novo.VamosUsar = DR.Item(4)
		novo.Conta = DR.Item(5)
		novo.TaxaDesconto = DR.Item(6)

		Return novo
		Finally
		CON.Close()
		End Try

	End Function

       Public Shared Function LISTAR_NOMES(St50 As String) As List(Of String)
           Dim CON As New OleDbConnection
           Dim CMD As New OleDbCommand
           Dim DR As OleDbDataReader

           CON.ConnectionString = St50
           CON.Open()

           Dim CamposSelect1 As String = "Designacao"
           Dim CamposSelect2 As String = ""
           Dim CampoSelect As String = CamposSelect1 & CamposSelect2

           Try
           ' Only methods flagged VamosUsar are listed, in provider order; no match gives an empty
           ' list.
           Dim WHERE As String = " WHERE VamosUsar = True"
           Dim SQL As String = "SELECT " & CampoSelect & " FROM tb100FormasDePgmto" & WHERE & ""
           CMD.CommandText = SQL
           CMD.CommandType = CommandType.Text
           CMD.Connection = CON
           DR = CMD.ExecuteReader()

           Dim novo As New List(Of String)

           Do While DR.Read()

               ' GetString needs a non-null text value, so a row with a null Designacao throws.
               novo.Add(DR.GetString(0))

           Loop

           Return novo
           Finally
           CON.Close()
           End Try

       End Function

       Public Shared Function BUSCAR_CODIGO_POR_NOME(St50 As String, Nome50 As String) As String
           Dim CON As New OleDbConnection
           Dim CMD As New OleDbCommand
           Dim DR As OleDbDataReader

           CON.ConnectionString = St50
           CON.Open()

           Try
           Dim WHERE As String = " WHERE Designacao = ?"
           Dim SQL As String = "SELECT CodigoForma FROM tb100FormasDePgmto" & WHERE & ""
           CMD.CommandText = SQL
           CMD.CommandType = CommandType.Text
           CMD.Parameters.AddWithValue("@Designacao", If(Nome50, ""))
           CMD.Connection = CON
           DR = CMD.ExecuteReader()

           DR.Read()

           ' The column value comes back as Object and is converted to String on return; a name
           ' with no row throws here.
           Return DR.Item(0)
           Finally
           CON.Close()
           End Try

       End Function

	Public Shared Function BUSCAR_CONTA_DE_DESTINO_POR_NOME(St50 As String, Nome50 As String) As String
		Dim CON As New OleDbConnection
		Dim CMD As New OleDbCommand
		Dim DR As OleDbDataReader

		CON.ConnectionString = St50
		CON.Open()

		Try
		Dim WHERE As String = " WHERE Designacao = ?"
		Dim SQL As String = "SELECT Conta FROM tb100FormasDePgmto" & WHERE & ""
		CMD.CommandText = SQL
		CMD.CommandType = CommandType.Text
		CMD.Parameters.AddWithValue("@Designacao", If(Nome50, ""))
		CMD.Connection = CON
		DR = CMD.ExecuteReader()

		DR.Read()

		' Follows the same pattern as BUSCAR_CODIGO_POR_NOME but returns the Conta column of the
		' first row whose Designacao matches.
		Return DR.Item(0)
		Finally
		CON.Close()
		End Try

	End Function


       ''' <summary>
       ''' MODELO DO QUE SERÁ GUARDADO NA TABELA vnd110ResumoDasFormasdePgmto, STR20
       ''' </summary>
       Public Shared Function CRIAR_JSON_FORMA_PAGAMENTO(
                                           IdForma50 As String,
                                           NomeForma50 As String,
                                           Valor50 As String,
                                           Desconto50 As String) As String

           ' Every value, including the amount and discount, is written as a JSON string; for "7",
           ' "Cash", "100" and "0" the result is
           ' {"CodigoForma":"7","NomeForma":"Cash","ValorForma":"100","DescontoForma":"0"}.
           Dim ResumoFormasPagamentoJ As New StringBuilder

           ResumoFormasPagamentoJ.Append("{")
           ResumoFormasPagamentoJ.Append($"""CodigoForma"":""{EscapeJsonString(IdForma50)}"",")
           ResumoFormasPagamentoJ.Append($"""NomeForma"":""{EscapeJsonString(NomeForma50)}"",")
           ResumoFormasPagamentoJ.Append($"""ValorForma"":""{EscapeJsonString(Valor50)}"",")
           ResumoFormasPagamentoJ.Append($"""DescontoForma"":""{EscapeJsonString(Desconto50)}""")
           ResumoFormasPagamentoJ.Append("}")

           Return ResumoFormasPagamentoJ.ToString()

       End Function

       Private Shared Function EscapeJsonString(ByVal value As String) As String
           If value Is Nothing Then Return ""
           ' Backslashes are doubled first so the escapes added afterwards are not doubled again,
           ' and CRLF is replaced before lone CR and LF so one line break becomes one \n rather
           ' than two.
           Return value.Replace("\", "\\").Replace("""", "\""").Replace(vbCrLf, "\n").Replace(vbCr, "\n").Replace(vbLf, "\n")

       End Function

   End Class
