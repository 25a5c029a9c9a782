''' <summary>
''' Reads and writes one date kept in tbConfVariveisDatas under the row whose Nome is
''' 'LastdateDoEmitedNata', using OLE DB. Each function opens its own connection from the string it
''' is given and closes it before returning. The read returns that stored value, and the update
''' overwrites it and reports whether a row was changed.
''' </summary>
Public Class ClasseGeralAGT


    Public Shared Function BUSCAR_DATA_DO_ULTIMO_DOCUMENTO(StringDeConexao50 As String) As Date
        Dim ConexaoLocal50 As New OleDb.OleDbConnection
        Dim Comando50 As New OleDb.OleDbCommand

        ConexaoLocal50.ConnectionString = StringDeConexao50
        ConexaoLocal50.Open()

        Dim DR As OleDb.OleDbDataReader


        Dim Condicao As String = " where Nome = 'LastdateDoEmitedNata'"
        Dim CMD As String = "SELECT Valor FROM tbConfVariveisDatas" & Condicao & ""
        Comando50.CommandText = CMD
        Comando50.CommandType = CommandType.Text
        Comando50.Connection = ConexaoLocal50
        DR = Comando50.ExecuteReader
        ' If no row matches, Read returns False and the DR(0) access below raises an exception
        ' instead of yielding a date; a null Valor also makes CDate fail.
        DR.Read()

        BUSCAR_DATA_DO_ULTIMO_DOCUMENTO = CDate(DR(0))
        ConexaoLocal50.Close()

    End Function
    Public Shared Function ACTUALIZAR_DATA_DO_ULTIMO_DOCUMENTO(StringDeConexao50 As String, DataHoraUltimoDocumento50 As Date) As Boolean
        ACTUALIZAR_DATA_DO_ULTIMO_DOCUMENTO = False
        Dim ConexaoLocal50 As New OleDb.OleDbConnection
        Dim Comando50 As New OleDb.OleDbCommand


        ConexaoLocal50.ConnectionString = StringDeConexao50
        ConexaoLocal50.Open()

        Dim DR As OleDb.OleDbDataReader
        Dim Linhas As Integer

        Dim Condicao As String = " where Nome = 'LastdateDoEmitedNata'"
        Dim CMD As String = "UPDATE tbConfVariveisDatas SET Valor = CDATE(?)" & Condicao & ""
        Comando50.CommandText = CMD
        Comando50.CommandType = CommandType.Text
        Comando50.Connection = ConexaoLocal50
        ' The date goes in as text formatted by the current culture and is turned back into a date
        ' by CDATE inside the SQL, so both sides must read the same date format.
        Comando50.Parameters.AddWithValue("?", CStr(DataHoraUltimoDocumento50))
        DR = Comando50.ExecuteReader
        Linhas = DR.RecordsAffected
        ConexaoLocal50.Close()

        ' RecordsAffected counts the updated rows, so the result is False when the named row does
        ' not exist.
        If Linhas >= 1 Then
            ACTUALIZAR_DATA_DO_ULTIMO_DOCUMENTO = True
        End If

    End Function


End Class
