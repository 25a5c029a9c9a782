' Part of the stand-in for System.Data.OleDb (Access through the ACE OLEDB provider, see
' OleDbConnection.vb). It turns the Access SQL that the code sends into SQLite SQL (TOP n, #MM/dd/yyyy#
' dates, ALTER TABLE forms SQLite lacks), and stores the values that the code wrote as text with the
' current culture (decimal comma, dd/MM/yyyy dates, "True") as Access stored them in the column's type:
' numbers, 0/1, and dates as ISO text. The column is the one that a value is inserted into, assigned to,
' compared with or added to.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend NotInheritable Class SqlDoAccess
        Friend Const FormatoData As String = "yyyy-MM-dd HH:mm:ss"
        Private Shared ReadOnly FormatosIso As String() = {FormatoData, "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-ddTHH:mm:ss"}
        Private Const Literal As String = "'(?:[^']|'')*'"
        Private Shared ReadOnly ColunaAntes As New Regex("([A-Za-z_]\w*)\s*\)?\s*(?:=|<>|<=|>=|<|>|\+|-|\*|/|\bLIKE|\bBETWEEN|\bBETWEEN\s+(?:\?|" & Literal & ")\s+AND)\s*$", RegexOptions.IgnoreCase Or RegexOptions.RightToLeft)
        Private Shared ReadOnly Insercao As New Regex("^\s*INSERT\s+INTO\s+\S+\s*\(([^)]*)\)\s*VALUES\s*\(", RegexOptions.IgnoreCase)
        Private Shared ReadOnly Topo As New Regex("^(\s*SELECT\s+(?:DISTINCT\s+)?)TOP\s+(\d+)\s+", RegexOptions.IgnoreCase)
        Private Shared ReadOnly SemEquivalente As New Regex("^\s*ALTER\s+TABLE\s+\S+\s+(?:ALTER\s+COLUMN|DROP\s+CONSTRAINT|ADD\s+CONSTRAINT)\b", RegexOptions.IgnoreCase)

        Friend Shared Function EhConsulta(sql As String) As Boolean
            Return sql.TrimStart().StartsWith("SELECT", StringComparison.OrdinalIgnoreCase)
        End Function

        ''' <summary>
        ''' The SQLite text of an Access statement; valores gets the parameters' values in the order of the
        ''' "?" markers. SQLite can neither change a column's type nor add or drop a constraint of an
        ''' existing table, and its text columns take any length, so those ALTER TABLE statements do nothing.
        ''' </summary>
        Friend Shared Function Traduzir(sql As String, cn As SqliteConnection, parametros As OleDbParameterCollection, valores As List(Of Object)) As String
            If SemEquivalente.IsMatch(sql) Then Return "SELECT 0 WHERE 0"
            sql = Regex.Replace(sql, Literal & "|#([^#']+)#", Function(m) If(m.Groups(1).Success, "'" & DataAmericana(m.Groups(1).Value) & "'", m.Value))
            Dim t = Topo.Match(sql)
            If t.Success Then sql = t.Groups(1).Value & sql.Substring(t.Length).TrimEnd().TrimEnd(";"c) & " LIMIT " & t.Groups(2).Value
            Dim insercao = SqlDoAccess.Insercao.Match(sql)
            Dim colunasInseridas = insercao.Groups(1).Value.Split(","c)
            Dim tipos As Dictionary(Of String, String) = Nothing
            Dim n = 0
            Return Regex.Replace(sql, Literal & "|\?",
                Function(m)
                    If tipos Is Nothing Then tipos = TiposDasColunas(cn, sql)
                    Dim coluna As String = Nothing
                    If insercao.Success AndAlso m.Index >= insercao.Length Then
                        Dim i = ContarVirgulas(sql.Substring(insercao.Length, m.Index - insercao.Length))
                        If i < colunasInseridas.Length Then coluna = colunasInseridas(i).Trim().Trim("["c, "]"c)
                    Else
                        Dim antes = ColunaAntes.Match(sql.Substring(0, m.Index))
                        If antes.Success Then coluna = antes.Groups(1).Value
                    End If
                    Dim tipo As String = Nothing
                    If coluna IsNot Nothing Then tipos.TryGetValue(coluna, tipo)
                    If m.Value = "?" Then
                        If n < parametros.Count Then
                            Dim p = parametros(n)
                            valores.Add(Converter(p.Value, If(p.OleDbType = OleDbType.Date, "D"c, Familia(tipo))))
                        End If
                        n += 1
                        Return m.Value
                    End If
                    Dim texto = m.Value.Substring(1, m.Length - 2).Replace("''", "'")
                    Dim valor = Converter(texto, Familia(tipo))
                    If TypeOf valor Is String Then Return "'" & CStr(valor).Replace("'", "''") & "'"
                    Return Convert.ToString(valor, CultureInfo.InvariantCulture)
                End Function)
        End Function

        ''' <summary>D date, B yes/no, I whole number, N number, T text, and a blank for a column not found.</summary>
        Private Shared Function Familia(tipo As String) As Char
            If tipo Is Nothing Then Return " "c
            tipo = tipo.ToUpperInvariant()
            If tipo.Contains("DATE") OrElse tipo.Contains("TIME") Then Return "D"c
            If tipo.Contains("BIT") OrElse tipo.Contains("YESNO") OrElse tipo.Contains("BOOL") OrElse tipo.Contains("LOGICAL") Then Return "B"c
            If tipo.Contains("INT") OrElse tipo.Contains("COUNTER") OrElse tipo.Contains("LONG") OrElse tipo.Contains("SHORT") OrElse tipo.Contains("BYTE") Then Return "I"c
            If tipo.Contains("DOUB") OrElse tipo.Contains("REAL") OrElse tipo.Contains("FLOA") OrElse tipo.Contains("SINGLE") OrElse tipo.Contains("CURR") OrElse tipo.Contains("DEC") OrElse tipo.Contains("NUMERIC") OrElse tipo.Contains("MONEY") Then Return "N"c
            Return "T"c
        End Function

        Private Shared Function Converter(valor As Object, familia As Char) As Object
            Dim texto = TryCast(valor, String)
            Dim numero As Double
            Dim data As Date
            Dim logico As Boolean
            Select Case familia
                Case "D"c
                    If texto IsNot Nothing AndAlso LerData(texto, data) Then Return data.ToString(FormatoData, CultureInfo.InvariantCulture)
                Case "B"c
                    If texto IsNot Nothing AndAlso Boolean.TryParse(texto.Trim(), logico) Then Return If(logico, 1, 0)
                    If texto IsNot Nothing AndAlso Double.TryParse(texto, NumberStyles.Float, CultureInfo.CurrentCulture, numero) Then Return If(numero <> 0, 1, 0)
                Case "I"c, "N"c
                    If texto IsNot Nothing AndAlso Double.TryParse(texto, NumberStyles.Float, CultureInfo.CurrentCulture, numero) Then
                        If familia = "I"c AndAlso numero = Math.Truncate(numero) Then Return CLng(numero)
                        Return numero
                    End If
                Case "T"c
                    If TypeOf valor Is Boolean OrElse TypeOf valor Is Date OrElse TypeOf valor Is Double OrElse TypeOf valor Is Single OrElse TypeOf valor Is Decimal Then Return CStr(valor)
            End Select
            If TypeOf valor Is Boolean Then Return If(CBool(valor), 1, 0)
            If TypeOf valor Is Date Then Return CDate(valor).ToString(FormatoData, CultureInfo.InvariantCulture)
            If TypeOf valor Is Decimal Then Return CDbl(valor)
            Return valor
        End Function

        ''' <summary>A date as ISO text or as the current culture writes it.</summary>
        Friend Shared Function LerData(texto As String, ByRef data As Date) As Boolean
            Return Date.TryParseExact(texto.Trim(), FormatosIso, CultureInfo.InvariantCulture, DateTimeStyles.None, data) OrElse
                   Date.TryParse(texto, CultureInfo.CurrentCulture, DateTimeStyles.None, data)
        End Function

        ''' <summary>The inside of an Access #MM/dd/yyyy# date as ISO text.</summary>
        Private Shared Function DataAmericana(texto As String) As String
            Dim data As Date
            If Not Date.TryParse(texto, CultureInfo.InvariantCulture, DateTimeStyles.None, data) Then Return texto
            Return data.ToString(FormatoData, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>The commas outside quotes and brackets: the place of a value in a VALUES list.</summary>
        Private Shared Function ContarVirgulas(texto As String) As Integer
            Dim virgulas = 0, nivel = 0
            Dim aspas = False
            For Each c In texto
                If c = "'"c Then aspas = Not aspas
                If aspas Then Continue For
                If c = "("c Then nivel += 1
                If c = ")"c Then nivel -= 1
                If c = ","c AndAlso nivel = 0 Then virgulas += 1
            Next
            Return virgulas
        End Function

        ''' <summary>The declared type of each column of the tables that the statement names.</summary>
        Private Shared Function TiposDasColunas(cn As SqliteConnection, sql As String) As Dictionary(Of String, String)
            Dim tipos As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each tabela In Tabelas(cn)
                If Not Regex.IsMatch(sql, "\b" & Regex.Escape(tabela) & "\b", RegexOptions.IgnoreCase) Then Continue For
                For Each coluna In Colunas(cn, tabela)
                    If Not tipos.ContainsKey(coluna.Key) Then tipos.Add(coluna.Key, coluna.Value)
                Next
            Next
            Return tipos
        End Function

        Friend Shared Function Tabelas(cn As SqliteConnection) As List(Of String)
            Dim lista As New List(Of String)
            Using comando As New SqliteCommand("SELECT name FROM sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite%'", cn), leitor = comando.ExecuteReader()
                While leitor.Read()
                    lista.Add(leitor.GetString(0))
                End While
            End Using
            Return lista
        End Function

        ''' <summary>Each column's name and declared type, in the table's order.</summary>
        Friend Shared Function Colunas(cn As SqliteConnection, tabela As String) As Dictionary(Of String, String)
            Dim lista As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Using comando As New SqliteCommand("PRAGMA table_info(""" & tabela.Replace("""", """""") & """)", cn), leitor = comando.ExecuteReader()
                While leitor.Read()
                    lista(leitor.GetString(1)) = leitor.GetString(2)
                End While
            End Using
            Return lista
        End Function
    End Class
End Namespace
