Imports System.Data.OleDb

''' <summary>
''' Series kept in tb100SerieDeDocumentos, by connection string.
''' </summary>
Public Class SerieDeDocumentos19

    ''' <summary>
    ''' Retires every series but the default one (the series just created on joining electronic
    ''' invoicing) and returns the number of series retired.
    ''' </summary>
    Public Shared Function DEPRECIAR_TODAS_SERIES(St50 As String) As Integer
        Dim Ligacao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Ligacao.ConnectionString = St50
        Ligacao.Open()
        Dim Leitura As OleDbDataReader
        Comando.CommandText = "UPDATE tb100SerieDeDocumentos SET EstaDepreciado = True WHERE EhPadrao = False"
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Leitura = Comando.ExecuteReader
        Ligacao.Close()
        Return Leitura.RecordsAffected
    End Function

End Class
