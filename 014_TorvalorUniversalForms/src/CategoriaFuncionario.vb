' Stores and reads employee category rows in the tb02CategoriaFuncionario table through shared
' functions. Each function opens its own OleDbConnection from the connection string it is given,
' runs one command and closes the connection. The instance properties only hold data:
' BUSCAR_UMA_CATEGORIA fills them, and LISTAR_TUDO returns a list of such objects. Text values go
' through positional ? placeholders, which OLE DB binds by the order in which parameters are
' added, not by their names. The salary functions choose one of four hourly-rate columns by number
' and multiply it by hours per day and days per month.
Imports System.Data.OleDb

''' <summary>
''' Mirrors one row of tb02CategoriaFuncionario. It has no behaviour of its own; only the shared
''' functions below create and fill it.
''' </summary>
Public Class CategoriaFuncionario
#Region "Construtura"
    ''' <summary>
    ''' Leaves every property at its default, so strings are Nothing and numbers are 0 until a
    ''' caller or BUSCAR_UMA_CATEGORIA assigns them.
    ''' </summary>
    Public Sub New()
    End Sub
#End Region

#Region "Atributos"
    ''' <summary>
    ''' BUSCAR_UMA_CATEGORIA always sets this to 0 rather than reading the table's Numeracao column,
    ''' so it holds "0" after a lookup.
    ''' </summary>
    Public Property Numero() As String
    ''' <summary>
    ''' Holds codes built by ADICIONAR_TIPO_DE_CLIENTE as "CatF0" followed by the row's number.
    ''' </summary>
    Public Property Codigo_Categoria_Funcionario() As String
    Public Property Designacao() As String

    ''' <summary>
    ''' There are four hourly rates, one per step. The step number 1 to 4 passed to the salary
    ''' functions selects the column SalarioHoraEscalaoN that matches one of these.
    ''' </summary>
    Public Property SalarioHoraEscalao1() As Double
    Public Property SalarioHoraEscalao2() As Double
    Public Property SalarioHoraEscalao3() As Double
    Public Property SalarioHoraEscalao4() As Double

    ''' <summary>
    ''' Filled from the TaxaDaHoraExtra column.
    ''' </summary>
    Public Property Taxa_Da_Hora_extra() As Double

    ''' <summary>
    ''' These are declared Double, but the lookups read them with GetInt32 and the salary functions
    ''' multiply them as whole numbers.
    ''' </summary>
    Public Property HorasPorDia() As Double
    Public Property DiasPorMes() As Double

    ''' <summary>
    ''' Declared String, while the column is read with GetInt32 and written from an Integer
    ''' argument, so VB converts the value implicitly in both directions.
    ''' </summary>
    Public Property TempoExperienciaMinimo() As String
    Public Property Comentario() As String

    ''' <summary>
    ''' The age limits are filled from DR.Item, an Object, and converted to Integer at run time.
    ''' </summary>
    Public Property IdadeMinima() As Integer
    Public Property IdadeMaxima() As Integer
#End Region

#Region "SELECT"
    ''' <summary>
    ''' Inserts a new category and returns the code it built. The number comes from
    ''' Buscas.BUSCAR_NOVA_NUMERACAO over the Numeracao column. If it returns 7, the code is
    ''' "CatF07"; if it returns 12, the code is "CatF012", because the "0" is a fixed prefix and not
    ''' padding.
    ''' </summary>
    Public Shared Function ADICIONAR_TIPO_DE_CLIENTE(ByVal StConexao50 As String,
                                             ByVal Designacao50 As String,
                                             ByVal TempoMinimoExperiencia50 As Integer,
                                             ByVal SalarioHoraEscalao1_50 As Double,
                                             ByVal SalarioHoraEscalao2_50 As Double,
                                             ByVal SalarioHoraEscalao3_50 As Double,
                                             ByVal SalarioHoraEscalao4_50 As Double,
                                             ByVal HorasDeTrabalhoPorDia50 As Integer,
                                             ByVal DiasMensais50 As Integer,
                                             ByVal Comentario50 As String,
                                             ByVal Taxa_da_Hora_Extra50 As Double,
                                             ByVal IdadeMinima80 As Integer,
                                             ByVal IdadeMaxima80 As Integer) As String

        'DEFINIR A NUMERACAO
        Dim Numeracao As Integer = Buscas.BUSCAR_NOVA_NUMERACAO(StConexao50, "tb02CategoriaFuncionario", "Numeracao")
        ' The code is built before the insert so that the same value can be written to
        ' CodigoCategoriaFuncionario and returned to the caller.
        Dim Codigo_Categoria_Funcionario As String = "CatF0" & Numeracao

        ' In VB a Nothing string also compares equal to "", so both an empty comment and a missing
        ' one are stored as "Sem comentário".
        If Comentario50 = "" Then
            Comentario50 = "Sem comentário"
        End If

        Dim DB As New OleDbConnection
        Dim DM As New OleDbCommand
        Dim DR As OleDbDataReader

        DB.ConnectionString = StConexao50
        ' The connection must be open before the command runs. It is closed again right after
        ' execution.
        DB.Open()

        'COLUNAS
        Dim Colunas As String = "Numeracao, CodigoCategoriaFuncionario, Designacao,TempoMinimoExperiencia, SalarioHoraEscalao1, SalarioHoraEscalao2, SalarioHoraEscalao3, SalarioHoraEscalao4, HorasDeTrabalhoDia, DiasDeTrabalhoPorMes, Comentario, TaxaDaHoraExtra, IdadeMinima, IdadeMaxima"

        'VALORES
        Dim Valores1 As String = "" & Numeracao & ", '" & Codigo_Categoria_Funcionario & "', ?, " & TempoMinimoExperiencia50 & ", "
        ' The numeric values are concatenated into the statement text. Of the two ? placeholders
        ' in the statement, the first stands for Designacao and the second for Comentario.
        Dim Valores2 As String = "'" & SalarioHoraEscalao1_50 & "', '" & SalarioHoraEscalao2_50 & "', '" & SalarioHoraEscalao3_50 & "', '" & SalarioHoraEscalao4_50 & "', '" & HorasDeTrabalhoPorDia50 & "', '" & DiasMensais50 & "', ?, '" & Taxa_da_Hora_Extra50 & "', '" & IdadeMinima80 & "', '" & IdadeMaxima80 & "'"
        Dim Valores As String = Valores1 & Valores2

        ' The fourteen column names in Colunas must line up one to one with the fourteen values in
        ' Valores. Moving a column without moving its value writes data into the wrong field.
        Dim SQL As String = "INSERT INTO tb02CategoriaFuncionario (" & Colunas & ") VALUES (" & Valores & ")"
        DM.CommandText = SQL
        DM.CommandType = CommandType.Text
        DM.Connection = DB
        ' Designacao must be added before Comentario because OLE DB fills the ? marks in order.
        ' The "@" names are only labels.
        DM.Parameters.AddWithValue("@Designacao", Designacao50)
        DM.Parameters.AddWithValue("@Comentario", Comentario50)
        DR = DM.ExecuteReader
        ' If ExecuteReader throws, the exception propagates before Close and before the return.
        ' Otherwise the code built earlier is returned.
        DB.Close()

        Return Codigo_Categoria_Funcionario
    End Function

    ''' <summary>
    ''' Overwrites every editable column of the category whose code matches. It returns True only
    ''' when exactly one row was changed.
    ''' </summary>
    Public Shared Function ACTUALIZAR(ByVal StConexao50 As String,
                                          ByVal Codigo_Categoria_Funcionario50 As String,
                                          ByVal Designacao50 As String,
                                          ByVal TempoMinimoExperiencia50 As Integer,
                                          ByVal SalarioHoraEscalao1_50 As Double,
                                          ByVal SalarioHoraEscalao2_50 As Double,
                                          ByVal SalarioHoraEscalao3_50 As Double,
                                          ByVal SalarioHoraEscalao4_50 As Double,
                                          ByVal HorasDeTrabalhoPorDia50 As Integer,
                                          ByVal DiasMensais50 As Integer,
                                          ByVal Comentario50 As String,
                                          ByVal Taxa_Hora_Extra50 As Double,
                                          ByVal IdadeMinima80 As Integer,
                                          ByVal IdadeMaxima80 As Integer) As Boolean

        Dim DB As New OleDbConnection
        Dim DM As New OleDbCommand
        Dim DR As OleDbDataReader

        DB.ConnectionString = StConexao50
        DB.Open()

        'COLUNAS A ALTERAR
        Dim Colunas1 As String = "Designacao = ?, TempoMinimoExperiencia = '" & TempoMinimoExperiencia50 & "',"
        Dim Colunas2 As String = "SalarioHoraEscalao1 = '" & SalarioHoraEscalao1_50 & "', SalarioHoraEscalao2 = '" & SalarioHoraEscalao2_50 & "', SalarioHoraEscalao3 = '" & SalarioHoraEscalao3_50 & "', SalarioHoraEscalao4 = '" & SalarioHoraEscalao4_50 & "', "
        ' Hours and days are written without quotes, unlike the other numeric values in this SET
        ' list.
        Dim Colunas3 As String = "HorasDeTrabalhoDia = " & HorasDeTrabalhoPorDia50 & ", DiasDeTrabalhoPorMes = " & DiasMensais50 & ","
        Dim Colunas4 As String = "Comentario = ?, TaxaDaHoraExtra = '" & Taxa_Hora_Extra50 & "', IdadeMinima = '" & IdadeMinima80 & "', IdadeMaxima = '" & IdadeMaxima80 & "'"
        Dim Colunas As String = Colunas1 & Colunas2 & Colunas3 & Colunas4

        Dim SQL As String = "UPDATE tb02CategoriaFuncionario SET " & Colunas & " WHERE CodigoCategoriaFuncionario = ?"
        DM.CommandText = SQL
        DM.CommandType = CommandType.Text
        DM.Connection = DB
        DM.Parameters.AddWithValue("@Designacao", Designacao50)
        DM.Parameters.AddWithValue("@Comentario", Comentario50)
        DM.Parameters.AddWithValue("@Codigo", Codigo_Categoria_Funcionario50)
        DR = DM.ExecuteReader
        ' RecordsAffected gives the rows changed by the UPDATE. A code that matches nothing gives
        ' 0, so the function returns False. Two rows sharing a code give 2, which also returns
        ' False even though both rows were updated.
        Dim Feito As Integer = DR.RecordsAffected
        DB.Close()
        If Feito = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Marks a category as deleted by setting Excluido to True instead of removing the row. The
    ''' listing functions filter such rows out, but BUSCAR_UMA_CATEGORIA and the other lookups by
    ''' code still find it. It returns True only for exactly one affected row.
    ''' </summary>
    Public Shared Function EXCLUIR(ByVal StConexao50 As String,
                                   ByVal Codigo_Categoria_Funcionario50 As String) As Boolean

        Dim DB As New OleDbConnection
        Dim DM As New OleDbCommand
        Dim DR As OleDbDataReader
        Dim SQL As String

        DB.ConnectionString = StConexao50
        DB.Open()

        SQL = "UPDATE tb02CategoriaFuncionario SET Excluido = True WHERE CodigoCategoriaFuncionario = ?"
        DM.CommandText = SQL
        DM.CommandType = CommandType.Text
        DM.Connection = DB
        DM.Parameters.AddWithValue("@Codigo", Codigo_Categoria_Funcionario50)
        DR = DM.ExecuteReader
        Dim EstaFeito As Integer = DR.RecordsAffected
        DB.Close()
        If EstaFeito = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Reads one category by its code into a new CategoriaFuncionario. The order of names in
    ''' Colunas fixes the ordinals 0 to 12 used by the Get calls below, so both must change
    ''' together.
    ''' </summary>
    Public Shared Function BUSCAR_UMA_CATEGORIA(ByVal StConexao50 As String,
                                  ByVal Codigo_Categoria_Funcionario50 As String) As CategoriaFuncionario

        Dim DB As New OleDbConnection
        Dim DM As New OleDbCommand
        Dim DR As OleDbDataReader
        Dim SQL As String

        DB.ConnectionString = StConexao50
        DB.Open()

        'COLUNAS
        Dim Colunas1 As String = "CodigoCategoriaFuncionario, Designacao,TempoMinimoExperiencia, SalarioHoraEscalao1, SalarioHoraEscalao2, SalarioHoraEscalao3, SalarioHoraEscalao4, "
        Dim Colunas2 As String = "HorasDeTrabalhoDia, DiasDeTrabalhoPorMes, Comentario, TaxaDaHoraExtra, IdadeMinima, IdadeMaxima"
        Dim Colunas As String = Colunas1 & Colunas2

        SQL = "SELECT " & Colunas & " FROM tb02CategoriaFuncionario WHERE CodigoCategoriaFuncionario = ?"
        SQL = SQL
        DM.CommandText = SQL
        DM.CommandType = CommandType.Text
        DM.Connection = DB
        DM.Parameters.AddWithValue("@Codigo", Codigo_Categoria_Funcionario50)
        ' The object is created before the Try block. Finally closes the connection whether or not
        ' the reads succeed, and any exception still reaches the caller.
        Dim Categoria As New CategoriaFuncionario
        Try
        DR = DM.ExecuteReader
        ' The result of Read is not checked. When no row matches, the first GetString fails with
        ' an exception, and Finally still closes the connection.
        DR.Read()
        ' Assigning the Integer 0 to this String property stores "0".
        Categoria.Numero = 0
        Categoria.Codigo_Categoria_Funcionario = DR.GetString(0)
        Categoria.Designacao = DR.GetString(1)
        ' GetInt32 needs the column to hold a 32-bit integer. The value is then converted to
        ' String for this property.
        Categoria.TempoExperienciaMinimo = DR.GetInt32(2)
        Categoria.SalarioHoraEscalao1 = DR.GetDouble(3)
        Categoria.SalarioHoraEscalao2 = DR.GetDouble(4)
        Categoria.SalarioHoraEscalao3 = DR.GetDouble(5)
        Categoria.SalarioHoraEscalao4 = DR.GetDouble(6)
        ' The Int32 values are widened to Double to fit HorasPorDia and DiasPorMes.
        Categoria.HorasPorDia = DR.GetInt32(7)
        Categoria.DiasPorMes = DR.GetInt32(8)
        Categoria.Comentario = DR.GetString(9)
        Categoria.Taxa_Da_Hora_extra = DR.GetDouble(10)
        ' Item returns Object, so the conversion to Integer happens at run time and fails if the
        ' column is DBNull.
        Categoria.IdadeMinima = DR.Item(11)
        Categoria.IdadeMaxima = DR.Item(12)
        Finally
        DB.Close()
        End Try

        Return Categoria
    End Function

    ''' <summary>
    ''' First collects the codes of all rows that are not deleted and whose code is not '0'. It then
    ''' loads each category in full through BUSCAR_UMA_CATEGORIA. Every such call opens a second
    ''' connection while this reader is still open, so N categories open N + 1 connections. With no
    ''' ORDER BY, the list follows the order the database returns.
    ''' </summary>
    Public Shared Function LISTAR_TUDO(ByVal StConexao50 As String) As List(Of CategoriaFuncionario)

        Dim DB As New OleDbConnection
        Dim DM As New OleDbCommand
        Dim DR As OleDbDataReader
        Dim SQL As String

        DB.ConnectionString = StConexao50
        DB.Open()

        'COLUNAS
        Dim Colunas1 As String = "CodigoCategoriaFuncionario"
        Dim Colunas As String = Colunas1

        SQL = "SELECT " & Colunas & " FROM tb02CategoriaFuncionario WHERE CodigoCategoriaFuncionario <> '0' and Excluido = False"
        SQL = SQL
        DM.CommandText = SQL
        DM.CommandType = CommandType.Text
        DM.Connection = DB
        Dim Lista As New List(Of CategoriaFuncionario)
        Try
        DR = DM.ExecuteReader
        While DR.Read
            ' The empty object created here is replaced at once by the object BUSCAR_UMA_CATEGORIA
            ' returns.
            Dim Categoria As New CategoriaFuncionario

            Dim CodigoDaCategoria As String = DR.GetString(0)
            Categoria = BUSCAR_UMA_CATEGORIA(StConexao50, CodigoDaCategoria)

            Lista.Add(Categoria)
        End While
        Finally
        DB.Close()
        End Try

        Return Lista
    End Function

    ''' <summary>
    ''' Finds an employee's category through tb02Funcionarios and returns the monthly pay for the
    ''' given step. With step 2, rate 500, 8 hours and 22 days, the result is 500 × 8 × 22 = 88000.
    ''' The step must be 1 to 4, because any other number names a column that does not exist and the
    ''' query fails.
    ''' </summary>
    Public Shared Function BUSCAR_SALARIO_MENSAL_DE_UMA_CATEGORIA_POR_CODIGO_DO_FUNCIONARIO(ByVal StConexao50 As String,
                                                                       ByVal Codigo_Funcionario50 As String,
                                                                       ByVal EscalaoNumerico50 As Integer) As Double

        Dim DB As New OleDbConnection
        Dim DM As New OleDbCommand
        Dim DR As OleDbDataReader
        Dim SQL As String

        DB.ConnectionString = StConexao50
        DB.Open()

        'ESCALA
        Dim Escala As String = "C.SalarioHoraEscalao" & EscalaoNumerico50
        'JUNCA
        Dim Junca As String = "F.CodigoCategoriaFuncionario = C.CodigoCategoriaFuncionario"

        'COLUNAS
        Dim Colunas1 As String = "" & Escala & ", C.HorasDeTrabalhoDia, C.DiasDeTrabalhoPorMes, F.CodigoFuncionario"
        Dim Colunas2 As String = ""
        Dim Colunas As String = Colunas1 & Colunas2

        ' The two tables are joined through the WHERE condition in Junca. The single ? mark
        ' receives the employee code.
        SQL = "SELECT " & Colunas & " FROM tb02CategoriaFuncionario AS C, tb02Funcionarios as F WHERE " & Junca & " AND F.CodigoFuncionario = ?"
        SQL = SQL
        DM.CommandText = SQL
        DM.CommandType = CommandType.Text
        DM.Connection = DB
        DM.Parameters.AddWithValue("@CodigoFuncionario", Codigo_Funcionario50)
        DR = DM.ExecuteReader
        DR.Read()
        Dim Valor As Double = DR.GetDouble(0)
        Dim Horas As Integer = DR.GetInt32(1)
        Dim Dias As Integer = DR.GetInt32(2)
        ' Horas and Dias are Integers widened to Double, so the product keeps any fraction in
        ' Valor.
        Dim salario As Double = Valor * Horas * Dias
        DB.Close()

        Return salario
    End Function

    ''' <summary>
    ''' Runs the same query and the same product as
    ''' BUSCAR_SALARIO_MENSAL_DE_UMA_CATEGORIA_POR_CODIGO_DO_FUNCIONARIO. It therefore also returns
    ''' rate × hours per day × days per month for the employee's category and step.
    ''' </summary>
    Public Shared Function BUSCAR_SALARIO_DE_HORAS(ByVal StConexao50 As String,
                                                                       ByVal Codigo_Funcionario50 As String,
                                                                       ByVal EscalaoNumerico50 As Integer) As Double

        Dim DB As New OleDbConnection
        Dim DM As New OleDbCommand
        Dim DR As OleDbDataReader
        Dim SQL As String

        DB.ConnectionString = StConexao50
        DB.Open()

        'ESCALA
        Dim Escala As String = "C.SalarioHoraEscalao" & EscalaoNumerico50
        'JUNCA
        Dim Junca As String = "F.CodigoCategoriaFuncionario = C.CodigoCategoriaFuncionario"

        'COLUNAS
        Dim Colunas1 As String = "" & Escala & ", C.HorasDeTrabalhoDia, C.DiasDeTrabalhoPorMes, F.CodigoFuncionario"
        Dim Colunas2 As String = ""
        Dim Colunas As String = Colunas1 & Colunas2

        SQL = "SELECT " & Colunas & " FROM tb02CategoriaFuncionario AS C, tb02Funcionarios as F WHERE " & Junca & " AND F.CodigoFuncionario = ?"
        SQL = SQL
        DM.CommandText = SQL
        DM.CommandType = CommandType.Text
        DM.Connection = DB
        DM.Parameters.AddWithValue("@CodigoFuncionario", Codigo_Funcionario50)
        DR = DM.ExecuteReader
        DR.Read()
        Dim Valor As Double = DR.GetDouble(0)
        Dim Horas As Integer = DR.GetInt32(1)
        Dim Dias As Integer = DR.GetInt32(2)
        Dim salario As Double = Valor * Horas * Dias
        DB.Close()

        Return salario
    End Function

    ''' <summary>
    ''' Returns the overtime rate stored for a category code. If no row matches, GetDouble fails
    ''' with an exception.
    ''' </summary>
    Public Shared Function BUSCAR_taxa_da_HORA_EXTRA_DESTA_CATEGORIA(ByVal StConexao50 As String,
                               ByVal Codigo_Categoria_Funcionario50 As String) As Double

        Dim DB As New OleDbConnection
        Dim DM As New OleDbCommand
        Dim DR As OleDbDataReader
        Dim SQL As String

        DB.ConnectionString = StConexao50
        DB.Open()

        'COLUNAS
        Dim Colunas As String = "TaxaDaHoraExtra"


        SQL = "SELECT " & Colunas & " FROM tb02CategoriaFuncionario WHERE CodigoCategoriaFuncionario = ?"
        SQL = SQL
        DM.CommandText = SQL
        DM.CommandType = CommandType.Text
        DM.Connection = DB
        DM.Parameters.AddWithValue("@Codigo", Codigo_Categoria_Funcionario50)
        DR = DM.ExecuteReader
        DR.Read()
        ' The Double passes through a String variable and is converted back to Double by the
        ' function's return type.
        Dim taxa_de_horas_extra As String = DR.GetDouble(0)
        DB.Close()

        Return taxa_de_horas_extra
    End Function

    ''' <summary>
    ''' Same rate as the function above, but found from an employee code. The subquery must return
    ''' exactly one category code for the comparison to succeed.
    ''' </summary>
    Public Shared Function BUSCAR_taxa_da_HORA_EXTRA_DETE_CARA(ByVal StConexao50 As String,
                               ByVal Codigo_do_Cara50 As String) As Double

        Dim DB As New OleDbConnection
        Dim DM As New OleDbCommand
        Dim DR As OleDbDataReader
        Dim SQL As String

        DB.ConnectionString = StConexao50
        DB.Open()

        'COLUNAS
        Dim Colunas As String = "TaxaDaHoraExtra"


        ' The inner SELECT turns the employee code into that employee's category code. The outer
        ' SELECT then reads TaxaDaHoraExtra for that category.
        SQL = "SELECT " & Colunas & " FROM tb02CategoriaFuncionario WHERE CodigoCategoriaFuncionario = (Select CodigoCategoriaFuncionario from tb02Funcionarios where CodigoFuncionario = ?)"
        SQL = SQL
        DM.CommandText = SQL
        DM.CommandType = CommandType.Text
        DM.Connection = DB
        DM.Parameters.AddWithValue("@CodigoFuncionario", Codigo_do_Cara50)
        DR = DM.ExecuteReader
        DR.Read()
        Dim taxa_de_horas_extra As String = DR.GetDouble(0)
        DB.Close()

        Return taxa_de_horas_extra
    End Function

    ''' <summary>
    ''' Returns any column named by the caller for the category with the given name. Atributo50
    ''' "IdadeMinima" produces SELECT IdadeMinima ... WHERE Designacao = ?. If several rows share a
    ''' name, the first row read is used.
    ''' </summary>
    Public Shared Function BUSCAR_UM_ATRIBUTO_INTEIRO_POR_DESIGNACAO(ByVal StConexao50 As String,
                                 ByVal Atributo50 As String,
                                 ByVal NomeDaCategoria50 As String) As Integer

        Dim DB As New OleDbConnection
        Dim DM As New OleDbCommand
        Dim DR As OleDbDataReader
        Dim SQL As String

        DB.ConnectionString = StConexao50
        DB.Open()

        'COLUNAS
        Dim Colunas As String = "" & Atributo50 & ""

        SQL = "SELECT " & Colunas & " FROM tb02CategoriaFuncionario WHERE Designacao = ?"
        SQL = SQL
        DM.CommandText = SQL
        DM.CommandType = CommandType.Text
        DM.Connection = DB
        DM.Parameters.AddWithValue("@Designacao", NomeDaCategoria50)
        DR = DM.ExecuteReader
        DR.Read()
        ' The Object from Item is converted to String here and then to Integer on return, so the
        ' column must hold a value that parses as a whole number.
        Dim valor As String = DR.Item(0)
        DB.Close()

        Return valor
    End Function

    ''' <summary>
    ''' Returns the Designacao of a category code. An unknown code makes GetString fail because Read
    ''' found no row.
    ''' </summary>
    Public Shared Function BUSCAR_NOME_DE_UMA_CATEGORIA_POR_CODIGO(ByVal StConexao50 As String,
                                               ByVal Codigo_Categoria_Funcionario50 As String) As String

        Dim DB As New OleDbConnection
        Dim DM As New OleDbCommand
        Dim DR As OleDbDataReader
        Dim SQL As String

        DB.ConnectionString = StConexao50
        DB.Open()

        'COLUNAS
        Dim Colunas1 As String = "Designacao"
        Dim Colunas2 As String = ""
        Dim Colunas As String = Colunas1 & Colunas2

        SQL = "SELECT " & Colunas & " FROM tb02CategoriaFuncionario WHERE CodigoCategoriaFuncionario = ?"
        SQL = SQL
        DM.CommandText = SQL
        DM.CommandType = CommandType.Text
        DM.Connection = DB
        DM.Parameters.AddWithValue("@Codigo", Codigo_Categoria_Funcionario50)
        DR = DM.ExecuteReader
        DR.Read()
        Dim Nome As String = DR.GetString(0)
        DB.Close()

        Return Nome
    End Function

    ''' <summary>
    ''' Monthly pay for a category code and step: SalarioHoraEscalaoN × HorasDeTrabalhoDia ×
    ''' DiasDeTrabalhoPorMes. With step 4, rate 600, 7 hours and 20 days, the result is 84000.
    ''' </summary>
    Public Shared Function BUSCAR_SALARIO_MENSAL_DE_UMA_CATEGORIA_POR_CODIGO_CATEGORIA(ByVal StConexao50 As String,
                                                                       ByVal Codigo_Categoria50 As String,
                                                                       ByVal EscalaoNumerico50 As Integer) As Double

        Dim DB As New OleDbConnection
        Dim DM As New OleDbCommand
        Dim DR As OleDbDataReader
        Dim SQL As String

        DB.ConnectionString = StConexao50
        DB.Open()

        'COLUNAS
        Dim Colunas1 As String = "SalarioHoraEscalao" & EscalaoNumerico50
        Dim Colunas2 As String = ""
        ' Colunas2 is not part of this list. The rate column comes first so that GetDouble(0)
        ' reads it.
        Dim Colunas As String = Colunas1 & ", HorasDeTrabalhoDia, DiasDeTrabalhoPorMes"


        SQL = "SELECT " & Colunas & " FROM tb02CategoriaFuncionario WHERE CodigoCategoriaFuncionario = ?"
        SQL = SQL
        DM.CommandText = SQL
        DM.CommandType = CommandType.Text
        DM.Connection = DB
        DM.Parameters.AddWithValue("@Codigo", Codigo_Categoria50)
        DR = DM.ExecuteReader
        DR.Read()
        Dim Valor As Double = DR.GetDouble(0)
        Dim Horas As Integer = DR.GetInt32(1)
        Dim Dias As Integer = DR.GetInt32(2)
        Dim salario As Double = Valor * Horas * Dias
        DB.Close()

        Return salario
    End Function

    ''' <summary>
    ''' Returns only the hourly rate of the chosen step, with no multiplication. The step must be 1
    ''' to 4 to name an existing column.
    ''' </summary>
    Public Shared Function BUSCAR_SALARIO_HORA_DE_UMA_CATEGORIA_POR_CODIGO_CATEGORIA(ByVal StConexao50 As String,
                                                                       ByVal Codigo_Categoria50 As String,
                                                                       ByVal EscalaoNumerico50 As Integer) As Double

        Dim DB As New OleDbConnection
        Dim DM As New OleDbCommand
        Dim DR As OleDbDataReader
        Dim SQL As String

        DB.ConnectionString = StConexao50
        DB.Open()

        'COLUNAS
        Dim Colunas As String = "SalarioHoraEscalao" & EscalaoNumerico50

        SQL = "SELECT " & Colunas & " FROM tb02CategoriaFuncionario WHERE CodigoCategoriaFuncionario = ?"
        DM.CommandText = SQL
        DM.CommandType = CommandType.Text
        DM.Connection = DB
        DM.Parameters.AddWithValue("@Codigo", Codigo_Categoria50)
        DR = DM.ExecuteReader
        DR.Read()
        Dim Valor As Double = DR.GetDouble(0)
        DB.Close()

        Return Valor
    End Function

    ''' <summary>
    ''' Counts rows in tb02Funcionarios that point at the category. COUNT always yields one row, so
    ''' Read succeeds and an unused category gives 0. Employee rows are not filtered by any flag.
    ''' </summary>
    Public Shared Function QUANTOS_FUNCIONARIOS_ESTAO_NESTA_CATEGORIA(ByVal StConexao50 As String,
                                       ByVal Codigo_Categoria50 As String) As Integer

        Dim DB As New OleDbConnection
        Dim DM As New OleDbCommand
        Dim DR As OleDbDataReader
        Dim SQL As String

        DB.ConnectionString = StConexao50
        DB.Open()

        'COLUNAS
        Dim Colunas As String = "COUNT(CodigoCategoriaFuncionario)"

        SQL = "SELECT " & Colunas & " FROM tb02Funcionarios WHERE CodigoCategoriaFuncionario = ?"
        SQL = SQL
        DM.CommandText = SQL
        DM.CommandType = CommandType.Text
        DM.Connection = DB
        DM.Parameters.AddWithValue("@Codigo", Codigo_Categoria50)
        DR = DM.ExecuteReader
        DR.Read()
        ' COUNT comes back as an Object that is converted to Integer here.
        Dim valor As Integer = DR.Item(0)
        DB.Close()

        Return valor
    End Function

    ''' <summary>
    ''' Reverse of BUSCAR_NOME_DE_UMA_CATEGORIA_POR_CODIGO. If several rows share the name, the
    ''' first code read is returned.
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_DE_UMA_CATEGORIA_POR_NOME(ByVal StConexao50 As String,
                                                                       ByVal Nome_Categoria_Funcionario50 As String) As String

        Dim DB As New OleDbConnection
        Dim DM As New OleDbCommand
        Dim DR As OleDbDataReader
        Dim SQL As String

        DB.ConnectionString = StConexao50
        DB.Open()

        'COLUNAS
        Dim Colunas1 As String = "CodigoCategoriaFuncionario"
        Dim Colunas2 As String = ""
        Dim Colunas As String = Colunas1 & Colunas2

        SQL = "SELECT " & Colunas & " FROM tb02CategoriaFuncionario WHERE Designacao = ?"
        SQL = SQL
        DM.CommandText = SQL
        DM.CommandType = CommandType.Text
        DM.Connection = DB
        DM.Parameters.AddWithValue("@Designacao", Nome_Categoria_Funcionario50)
        DR = DM.ExecuteReader
        DR.Read()
        Dim Codigo As String = DR.GetString(0)
        DB.Close()

        Return Codigo
    End Function

    ''' <summary>
    ''' Returns the names of every category that is not deleted and whose code is not '0'. This is
    ''' the same filter LISTAR_TUDO uses.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_NOMES_DE_CATEGORIAS(ByVal StConexao50 As String) As List(Of String)

        Dim DB As New OleDbConnection
        Dim DM As New OleDbCommand
        Dim DR As OleDbDataReader
        Dim SQL As String

        DB.ConnectionString = StConexao50
        DB.Open()

        'COLUNAS
        Dim Colunas1 As String = "Designacao"
        Dim Colunas As String = Colunas1

        SQL = "SELECT " & Colunas & " FROM tb02CategoriaFuncionario WHERE CodigoCategoriaFuncionario <> '0' and Excluido = False"
        SQL = SQL
        DM.CommandText = SQL
        DM.CommandType = CommandType.Text
        DM.Connection = DB
        DR = DM.ExecuteReader
        Dim Lista As New List(Of String)
        While DR.Read
            Dim Categoria As String

            Categoria = DR.GetString(0)

            Lista.Add(Categoria)
        End While
        ' Unlike LISTAR_TUDO, this function has no Finally, so an exception inside the loop leaves
        ' the connection open.
        DB.Close()

        Return Lista
    End Function
#End Region


End Class
