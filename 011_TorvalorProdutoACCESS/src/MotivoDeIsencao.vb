' Reads and updates exemption reasons stored in the tb100MotivosDeIsencao table of an OLE DB
' database, mapping each row onto a MotivoDeIsencao object. An instance keeps the connection
' string given to its constructor, and every object it builds receives the same string, so a
' returned record can itself run the other instance queries. Each method opens its own connection,
' runs one command with positional "?" parameters, copies the columns by ordinal and closes the
' connection. The shared methods take the connection string as an argument instead, and one of
' them writes its result straight into a status-bar label.
Imports System.Data
Imports System.Data.OleDb
Imports System.Windows.Forms
Public Class MotivoDeIsencao
    Public Property NumeroGrupo As Integer
    Public Property CodigoCategoriaImposto As String
    Public Property Codigo_motivo As String
    Public Property Designacao1 As String
    Public Property DescricaoCompleta As String
    Public Property Nome_da_Categoria As String
    Public Property LeiConcernente As String
    Public Property RegimeDoIva As String
    Public Property NomeSigenatico As String
    Public Property Excluido As Boolean
    Public Property Estado1 As String
    Public Property Esta_Activo As Boolean
    ''' <summary>
    ''' The connection string is the only state the data-access methods use; the public properties
    ''' are just the fields of one record.
    ''' </summary>
    Public Sub New(String_de_conexao_local50 As String)
        Me.String_de_conexao_local = String_de_conexao_local50
    End Sub
    Private Property String_de_conexao_local As String
    ''' <summary>
    ''' Rows flagged EhParanada = True are left out here; those are the rows
    ''' BUSCAR_MOTIVO_PADRAO_DA_CATEGORIA reads.
    ''' </summary>
    Public Function LISTAR_TODOS() As List(Of MotivoDeIsencao)
        Dim Conexao As New OleDbConnection
        Dim comando As New OleDbCommand
        ' The connection opens before the Try, so a failed Open throws without reaching Finally.
        ' Once it is open, Finally closes it on return or on error.
        Conexao.ConnectionString = String_de_conexao_local
        Conexao.Open()
        Try
        Dim reader As OleDbDataReader
        ' Campos1 ends with a comma, so plain concatenation yields a valid list. The reads below
        ' depend on this column order: ordinal 5 is RegimeDoIVA, 6 is DescricaoSigenatica and 7 is
        ' Lei.
        Dim Campos1 = "NumeracaoDoGrupo, CodigoCategoriaImposto, CodigoMotivo, Designacao, DescricaoAGT, RegimeDoIVA,"
        Dim Campos2 = "DescricaoSigenatica, Lei, Excluido, Activo"
        Dim todos_os_campos As String
        todos_os_campos = Campos1 + Campos2
        Dim condicao = " where EhParanada = False"
        Dim sql As String = "SELECT " & todos_os_campos & " FROM tb100MotivosDeIsencao" & condicao & " ORDER BY Numeracao"
        comando.CommandText = sql
        comando.CommandType = CommandType.Text
        comando.Connection = Conexao
        reader = comando.ExecuteReader()
        Dim objecto = New List(Of MotivoDeIsencao)
        While reader.Read
            Dim Motivo = New MotivoDeIsencao(String_de_conexao_local)
            ' Each reader value is converted implicitly to the property type, so each column read
            ' here must hold a non-null value of a convertible type.
            Motivo.NumeroGrupo = reader(0)
            Motivo.CodigoCategoriaImposto = reader(1)
            Motivo.Codigo_motivo = reader(2)
            Motivo.Designacao1 = reader(3)
            Motivo.DescricaoCompleta = reader(4)
            Motivo.RegimeDoIva = reader(5)
            Motivo.NomeSigenatico = reader(6)
            Motivo.LeiConcernente = reader(7)
            Motivo.Excluido = reader(8)
            Motivo.Esta_Activo = reader(9)
            ' Estado1 is derived text for display. For example, Activo = True gives "Activado",
            ' and anything else gives "Desactivado".
            If Motivo.Esta_Activo = True Then
                Motivo.Estado1 = "Activado"
            Else
                Motivo.Estado1 = "Desactivado"
            End If
            objecto.Add(Motivo)
        End While
        Return objecto
        Finally
            Conexao.Close()
        End Try
    End Function

    ''' <summary>
    ''' The join is written as a WHERE condition, so a reason whose category code has no row in
    ''' tb100CategoriaImpostos is not found. Ordinal 6 is the category's Designacao, which fills
    ''' Nome_da_Categoria.
    ''' </summary>
    Shared Function BUSCAR_UM_MOTIVO_POR_CODIGO(St50 As String, Codigo_do_Motivo50 As String) As MotivoDeIsencao
        Dim Conexao As New OleDbConnection
        Dim comando As New OleDbCommand
        Conexao.ConnectionString = St50
        Conexao.Open()
        Try
        Dim reader As OleDbDataReader
        Dim Campos1 = "M.CodigoCategoriaImposto, M.CodigoMotivo,"
        Dim Campos2 = "M.Designacao, M.DescricaoAGT, M.Lei, M.Activo,"
        Dim Campos3 = "C.Designacao"
        Dim todos_os_campos As String
        todos_os_campos = Campos1 + Campos2 + Campos3
        Dim tabelas = "tb100MotivosDeIsencao as M, tb100CategoriaImpostos as C"
        Dim condicao1 = " where M.CodigoCategoriaImposto = C.CodigoCategoriaImposto"
        Dim condicao2 = " And M.CodigoMotivo = ?"
        Dim condicao3 = ""
        Dim todas_condicoes = condicao1 + condicao2 + condicao3
        Dim sql As String = "SELECT " & todos_os_campos & " FROM " & tabelas & todas_condicoes & ""
        comando.CommandText = sql
        ' If() turns a Nothing code into an empty string, so the query runs and simply matches no
        ' row instead of receiving a null parameter.
        comando.Parameters.AddWithValue("?", If(Codigo_do_Motivo50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = Conexao
        reader = comando.ExecuteReader()
        ' With no matching row, Nothing is returned.
        If Not reader.Read() Then Return Nothing
        Dim Actividade As New MotivoDeIsencao(St50)
        Actividade.CodigoCategoriaImposto = reader(0)
        Actividade.Codigo_motivo = reader(1)
        Actividade.Designacao1 = reader(2)
        Actividade.DescricaoCompleta = reader(3)
        Actividade.LeiConcernente = reader(4)
        Actividade.Esta_Activo = reader(5)
        Actividade.Nome_da_Categoria = reader(6)
        Return Actividade
        Finally
            Conexao.Close()
        End Try
    End Function
    ''' <summary>
    ''' Only shows a message box and returns the text "Vazio"; the database is not touched and the
    ''' arguments are ignored.
    ''' </summary>
    Shared Function ADICIONAR(Designacao50 As String, Descricao50 As String, CodigoMotivo50 As String) As String
        MessageBox.Show("Nesta versão não é possível adicionar novo")
        Return "Vazio"
    End Function
    ''' <summary>
    ''' OLE DB parameters bind by position, not by name. The four AddWithValue calls must therefore
    ''' follow the order of the "?" marks: Designacao, DescricaoAGT and Activo in SET, then
    ''' CodigoMotivo in WHERE.
    ''' </summary>
    Public Function Actualiar(CodigoMotivo50 As String, Designacao50 As String, Descricao50 As String, Activo50 As Boolean) As Boolean
        Dim Conexao As New OleDbConnection
        Dim comando As New OleDbCommand
        Conexao.ConnectionString = String_de_conexao_local
        Conexao.Open()
        Dim reader As OleDbDataReader
        Dim Set1 = "Designacao = ?, DescricaoAGT = ?, Activo = ?"
        Dim Condicao = ""
        Dim Sql3 As String
        ' Condicao is empty, so Sql3 is exactly Set1.
        Sql3 = Set1 + Condicao
        Dim sql As String = "UPDATE tb100MotivosDeIsencao SET " & Sql3 & " WHERE CodigoMotivo = ?"
        comando.CommandText = sql
        comando.Parameters.AddWithValue("?", If(Designacao50, ""))
        comando.Parameters.AddWithValue("?", If(Descricao50, ""))
        comando.Parameters.AddWithValue("?", Activo50)
        comando.Parameters.AddWithValue("?", If(CodigoMotivo50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = Conexao
        ' The UPDATE runs through ExecuteReader, and RecordsAffected then gives the number of rows
        ' changed.
        reader = comando.ExecuteReader()
        Dim Linhas_afectadas As Integer
        Linhas_afectadas = reader.RecordsAffected
        Conexao.Close()
        ' Only exactly one changed row counts as success. No matching code gives 0 and returns
        ' False, and a code shared by two rows gives 2 and also returns False, although both rows
        ' were updated.
        If Linhas_afectadas = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Changes only the Activo flag. For example, passing False makes LISTAR_TODOS show the row as
    ''' "Desactivado" and drops it from LISTAR_DESCRICOES_COMPLETAS_DOS_MOTIVOS_DE_ISENCAO. The
    ''' return value follows the same exactly-one-row rule as Actualiar.
    ''' </summary>
    Function ACTUALIZAR_OU_DESACTIVAR(CodigoMotivo50 As String, Activo50 As Boolean) As Boolean
        Dim Conexao As New OleDbConnection
        Dim comando As New OleDbCommand
        Conexao.ConnectionString = String_de_conexao_local
        Conexao.Open()
        Dim reader As OleDbDataReader
        Dim Sql3 = "Activo = ?"
        Dim sql As String = "UPDATE tb100MotivosDeIsencao SET " & Sql3 & " WHERE CodigoMotivo = ?"
        comando.CommandText = sql
        comando.Parameters.AddWithValue("?", Activo50)
        comando.Parameters.AddWithValue("?", If(CodigoMotivo50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = Conexao
        reader = comando.ExecuteReader()
        Dim Linhas_afectadas As Integer
        Linhas_afectadas = reader.RecordsAffected
        Conexao.Close()
        If Linhas_afectadas = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    Function BUSCAR_CODIGO_POR_NOME(Nome_do_motivo50 As String) As String
        Dim Conexao As New OleDbConnection
        Dim comando As New OleDbCommand
        Conexao.ConnectionString = String_de_conexao_local
        Conexao.Open()
        Try
        Dim reader As OleDbDataReader
        ' Matches on the short Designacao. BUSCAR_UM_MOTIVO_POR_NOME and
        ' BUSCAR_E_ESCREVER_CODIGO_MOTIVO match on DescricaoAGT instead. If several rows share the
        ' name, only the first one read is used.
        Dim sql As String = "SELECT CodigoMotivo FROM tb100MotivosDeIsencao WHERE Designacao = ?"
        comando.CommandText = sql
        comando.Parameters.AddWithValue("?", If(Nome_do_motivo50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = Conexao
        reader = comando.ExecuteReader()
        reader.Read()
        Dim Codigo_motivo As String
        Codigo_motivo = reader.GetString(0)
        Return Codigo_motivo
        Finally
            Conexao.Close()
        End Try
    End Function

    Function BUSCAR_NOME_POR_CODIGO(Id_mOTIVO50 As String) As String
        Dim Conexao As New OleDbConnection
        Dim comando As New OleDbCommand
        Conexao.ConnectionString = String_de_conexao_local
        Conexao.Open()
        Try
        Dim reader As OleDbDataReader
        Dim sql As String = "SELECT Designacao FROM tb100MotivosDeIsencao WHERE CodigoMotivo = ?"
        comando.CommandText = sql
        comando.Parameters.AddWithValue("?", If(Id_mOTIVO50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = Conexao
        reader = comando.ExecuteReader()
        ' Unlike the lookup by name, a missing code returns Nothing here rather than reading a
        ' row.
        If Not reader.Read() Then Return Nothing
        Dim nome_do_motivo As String
        nome_do_motivo = reader.GetString(0)
        Return nome_do_motivo
        Finally
            Conexao.Close()
        End Try
    End Function

    Function BUSCAR_MOTIVO_PADRAO_DA_CATEGORIA(Id_Categoria50 As String) As String
        Dim Conexao As New OleDbConnection
        Dim comando As New OleDbCommand
        Conexao.ConnectionString = String_de_conexao_local
        Conexao.Open()
        Try
        Dim reader As OleDbDataReader
        ' EhParanada = True marks the rows returned here as the category's default, and these are
        ' the rows LISTAR_TODOS hides. Only the first matching row's Designacao is returned.
        Dim condicao2 = " WHERE CodigoCategoriaImposto = ? and EhParanada = True"
        Dim sql As String = "SELECT Designacao FROM tb100MotivosDeIsencao" & condicao2
        comando.CommandText = sql
        comando.Parameters.AddWithValue("?", If(Id_Categoria50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = Conexao
        reader = comando.ExecuteReader()
        reader.Read()
        Dim nome_do_motivo As String
        nome_do_motivo = reader.GetString(0)
        Return nome_do_motivo
        Finally
            Conexao.Close()
        End Try
    End Function
    Function BUSCAR_MOTIVO_PADRAO_do_iva() As MotivoDeIsencao
        Dim Conexao As New OleDbConnection
        Dim comando As New OleDbCommand
        Conexao.ConnectionString = String_de_conexao_local
        Conexao.Open()
        Try
        Dim reader As OleDbDataReader
        Dim todos_os_campos = "M.CodigoCategoriaImposto, M.CodigoMotivo, M.Designacao, M.DescricaoAGT, M.Lei, C.Designacao"
        ' The code 'IVA' is a literal in the SQL, so no parameter is needed. Activo is not
        ' selected, so Esta_Activo keeps its default of False and Estado1 stays Nothing on the
        ' returned object.
        Dim sql As String = "SELECT " & todos_os_campos & " FROM tb100MotivosDeIsencao as M, tb100CategoriaImpostos as C where M.CodigoCategoriaImposto = C.CodigoCategoriaImposto And M.CodigoMotivo = 'IVA'"
        comando.CommandText = sql
        comando.CommandType = CommandType.Text
        comando.Connection = Conexao
        reader = comando.ExecuteReader()
        reader.Read()
        Dim Actividade As New MotivoDeIsencao(String_de_conexao_local)
        Actividade.CodigoCategoriaImposto = reader(0)
        Actividade.Codigo_motivo = reader(1)
        Actividade.Designacao1 = reader(2)
        Actividade.DescricaoCompleta = reader(3)
        Actividade.LeiConcernente = reader(4)
        Actividade.Nome_da_Categoria = reader(5)
        Return Actividade
        Finally
            Conexao.Close()
        End Try
    End Function
    Function BUSCAR_UM_MOTIVO_POR_NOME(Nome_do_motivo50 As String) As MotivoDeIsencao
        Dim Conexao As New OleDbConnection
        Dim comando As New OleDbCommand
        Conexao.ConnectionString = String_de_conexao_local
        Conexao.Open()
        Try
        Dim reader As OleDbDataReader
        Dim Campos1 = "CodigoCategoriaImposto, CodigoMotivo,"
        Dim Campos2 = "Designacao, DescricaoAGT, Lei,"
        Dim Campos3 = "DescricaoSigenatica"
        Dim todos_os_campos As String
        todos_os_campos = Campos1 + Campos2 + Campos3
        ' The "name" compared here is the full DescricaoAGT text, the same strings
        ' LISTAR_DESCRICOES_COMPLETAS_DOS_MOTIVOS_DE_ISENCAO returns. Nome_da_Categoria is not
        ' read and stays Nothing.
        Dim sql As String = "SELECT " & todos_os_campos & " FROM tb100MotivosDeIsencao where DescricaoAGT = ?"
        comando.CommandText = sql
        comando.Parameters.AddWithValue("?", If(Nome_do_motivo50, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = Conexao
        reader = comando.ExecuteReader()
        reader.Read()
        Dim Actividade As New MotivoDeIsencao(String_de_conexao_local)
        Actividade.CodigoCategoriaImposto = reader(0)
        Actividade.Codigo_motivo = reader(1)
        Actividade.Designacao1 = reader(2)
        Actividade.DescricaoCompleta = reader(3)
        Actividade.LeiConcernente = reader(4)
        Actividade.NomeSigenatico = reader(5)
        Return Actividade
        Finally
            Conexao.Close()
        End Try
    End Function
    Public Function LISTAR_TODOS_CODIGOS_AGT() As List(Of String)
        Dim Conexao As New OleDbConnection
        Dim comando As New OleDbCommand
        Conexao.ConnectionString = String_de_conexao_local
        Conexao.Open()
        Dim reader As OleDbDataReader
        ' No filter and no ORDER BY, so excluded, inactive and default rows are all included, in
        ' whatever order the provider returns them.
        Dim sql As String = "SELECT CodigoMotivo FROM tb100MotivosDeIsencao"
        comando.CommandText = sql
        comando.CommandType = CommandType.Text
        comando.Connection = Conexao
        reader = comando.ExecuteReader()
        Dim objecto = New List(Of String)
        While reader.Read
            Dim Codigo_do_Motivo As String
            Codigo_do_Motivo = reader.GetString(0)
            objecto.Add(Codigo_do_Motivo)
        End While
        Conexao.Close()
        Return objecto
    End Function
    Function LISTAR_DESCRICOES_COMPLETAS_DOS_MOTIVOS_DE_ISENCAO() As List(Of String)
        Dim Conexao As New OleDbConnection
        Dim comando As New OleDbCommand
        Conexao.ConnectionString = String_de_conexao_local
        Conexao.Open()
        Dim reader As OleDbDataReader
        ' Keeps only rows that are not excluded and are active, and always leaves out code 'M02'.
        ' The results are ordered by Numeracao, like LISTAR_TODOS.
        Dim condicao = " where Excluido = False AND Activo = True and CodigoMotivo <> 'M02'"
        Dim sql As String = "SELECT DescricaoAGT FROM tb100MotivosDeIsencao" & condicao & " ORDER BY Numeracao"
        comando.CommandText = sql
        comando.CommandType = CommandType.Text
        comando.Connection = Conexao
        reader = comando.ExecuteReader()
        Dim objecto = New List(Of String)
        While reader.Read
            Dim Motivo As String
            Motivo = reader.GetString(0)
            objecto.Add(Motivo)
        End While
        Conexao.Close()
        Return objecto
    End Function

    ''' <summary>
    ''' Looks up the code whose DescricaoAGT equals the ComboBox text and writes it into the status
    ''' label. The label is the method's only output.
    ''' </summary>
    Shared Sub BUSCAR_E_ESCREVER_CODIGO_MOTIVO(St50 As String, ByVal ComboMotivo50 As ComboBox, Rodape50 As ToolStripStatusLabel)
        Dim Conexao As New OleDbConnection
        Dim comando As New OleDbCommand
        Conexao.ConnectionString = St50
        Conexao.Open()
        Try
        Dim reader As OleDbDataReader
        Dim sql As String = "SELECT CodigoMotivo FROM tb100MotivosDeIsencao WHERE DescricaoAGT = ?"
        comando.CommandText = sql
        comando.Parameters.AddWithValue("?", If(ComboMotivo50.Text, ""))
        comando.CommandType = CommandType.Text
        comando.Connection = Conexao
        reader = comando.ExecuteReader()
        reader.Read()
        Dim Codigo_motivo As String
        Codigo_motivo = reader.GetString(0)
        ' The code is already in a local variable, so closing before setting the label loses
        ' nothing. The second Close in Finally is harmless, because closing an already closed
        ' OleDbConnection does nothing.
        Conexao.Close()
        Rodape50.Text = Codigo_motivo
        Finally
            Conexao.Close()
        End Try
    End Sub


End Class
