' Reads the module licence rows of tb00Registos into a list of LicencaDoModulo objects. For each
' row it asks Torvalor.EmpresaGERAL.LicencaControladorACC for the licence of that row's module
' code, passing the caller's private key. It then copies the licence length, the remaining time
' and the expiry date onto the object. The row query and each lookup use the same connection
' string from BUSCAR_STRING_DE_CONEXAO.
Imports System.Data.OleDb
Imports Torvalor
Public Class LicencaDoModulo
    Property Serial As String
    Property DataInstalacao As Date
    Property DataUltimaActualizacao As Date
    Property DataRegisto As Date
    Property CodigoDoModulo As String
    Property NomeDoModulo As String
    Property NomeDoComputador As String
    Property EstadoDeActividade As Boolean
    Property NsabiVersion As Integer
    Property LastKeyTime As String
    Property ParceiroKey As String
    Property TempoDaLicenca As Integer
    Property TempoRestante As Integer
    Property DataExpiracao As Date

    ''' <summary>
    ''' Builds a new list on each call, which is empty when no row passes the filter. ChavePrivada50
    ''' is only passed through to the per-row licence lookup.
    ''' </summary>
    Public Shared Function LISTAR_MODULOS_ACTIVOS(ChavePrivada50 As String) As List(Of LicencaDoModulo)
        Dim ODBC_Connection As New OleDbConnection
        Dim ODBC_Command As New OleDbCommand
        ODBC_Connection.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        ODBC_Connection.Open()
        Dim Reader As OleDbDataReader
        ' Each piece but the last ends in a comma, so the joined string is a valid column list,
        ' and the empty Campos5 adds nothing to it.
        Dim Campos As String =
            "Serial, DataInstalacao, DataUltimaActualizacao,"
        Dim Campos2 As String =
            "DataRegisto, CodigoDoModulo, NomeDoModulo,"
        Dim Campos3 As String =
            "NomeDoComputador, EstadoDeActividade, NsabiVersion,"
        Dim Campos4 As String =
            "LastKeyTime, ParceiroKey"
        Dim Campos5 As String =
            ""
        Dim CamposX As String = Campos & Campos2 & Campos3 & Campos4 & Campos5
        ' Rows whose Serial is exactly 'Demo' are skipped, and under SQL null comparison so are
        ' rows with a null Serial.
        Dim Condicao As String = " WHERE Serial <> 'Demo'"
        Dim Consulta As String = "SELECT " & CamposX & " FROM tb00Registos" & Condicao
        Dim Contador As Double = 0
        Dim Lista As New List(Of LicencaDoModulo)
        Dim Item As New LicencaDoModulo
        ODBC_Command.CommandText = Consulta
        ODBC_Command.CommandType = CommandType.Text
        ODBC_Command.Connection = ODBC_Connection
        Reader = ODBC_Command.ExecuteReader()
        While Reader.Read = True
            ' A null column falls back to 0, which becomes "0" for string properties, False for
            ' the Boolean and 0 for the integer one.
            Item.Serial = If(IsDBNull(Reader("Serial")), 0, Reader("Serial").ToString)
            Item.DataInstalacao = If(IsDBNull(Reader("DataInstalacao")), 0, Reader("DataInstalacao").ToString)
            Item.DataUltimaActualizacao = If(IsDBNull(Reader("DataUltimaActualizacao")), 0, Reader("DataUltimaActualizacao").ToString)
            Item.DataRegisto = If(IsDBNull(Reader("DataRegisto")), 0, Reader("DataRegisto").ToString)
            Item.CodigoDoModulo = If(IsDBNull(Reader("CodigoDoModulo")), 0, Reader("CodigoDoModulo").ToString)
            Item.NomeDoModulo = If(IsDBNull(Reader("NomeDoModulo")), 0, Reader("NomeDoModulo").ToString)
            Item.NomeDoComputador = If(IsDBNull(Reader("NomeDoComputador")), 0, Reader("NomeDoComputador").ToString)
            Item.EstadoDeActividade = If(IsDBNull(Reader("EstadoDeActividade")), 0, Reader("EstadoDeActividade").ToString)
            Item.NsabiVersion = If(IsDBNull(Reader("NsabiVersion")), 0, Reader("NsabiVersion").ToString)
            Item.LastKeyTime = If(IsDBNull(Reader("LastKeyTime")), 0, Reader("LastKeyTime").ToString)
            Item.ParceiroKey = If(IsDBNull(Reader("ParceiroKey")), 0, Reader("ParceiroKey").ToString)
            Dim ObjetoDaLicencaNoModulo As New Torvalor.EmpresaGERAL.LicencaControladorACC
            ' Makes one lookup per row, keyed by the module code just read.
            ObjetoDaLicencaNoModulo = Torvalor.EmpresaGERAL.LicencaControladorACC.BUSCAR_POR_CODIGO_DO_MODULO(
             BUSCAR_STRING_DE_CONEXAO, Item.CodigoDoModulo, ChavePrivada50)
            Item.TempoDaLicenca = ObjetoDaLicencaNoModulo.TempoDachave
            Item.TempoRestante = ObjetoDaLicencaNoModulo.Tempo_Restante
            Item.DataExpiracao = ObjetoDaLicencaNoModulo.Data_Expiracao

            Lista.Add(Item)
            ' A fresh object is needed because the list holds references, so reusing Item would
            ' leave every entry showing the last row.
            Item = New LicencaDoModulo
        End While
        ' The close waits until the loop ends, because the reader needs the open connection while
        ' it reads rows.
        ODBC_Connection.Close()
        Return Lista

    End Function
End Class
