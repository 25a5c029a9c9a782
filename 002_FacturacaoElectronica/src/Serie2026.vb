Imports System.Data.OleDb
Imports Torvalor

''' <summary>
''' The default series a company gets when it joins electronic invoicing (FrmAdrirFE): a new row of
''' tb100SerieDeDocumentos that becomes the only default.
''' </summary>
Public Class Serie2026

    ''' <summary>
    ''' Adds the series (code: the year, the new Numeracao in two digits and "FE", e.g. 202603FE),
    ''' makes it the only default and returns its code.
    ''' </summary>
    Public Shared Function CRIAR_SERIE_PARANADA_PADRAO(St50 As String) As String
        Dim Numeracao As Integer = Buscas.BUSCAR_NOVA_NUMERACAO(St50, "tb100SerieDeDocumentos", "Numeracao")
        Dim CodigoSerie As String = Now.Year & Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Numeracao, 2) & "FE"

        Dim Ligacao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Ligacao.ConnectionString = St50
        Ligacao.Open()
        Comando.Connection = Ligacao
        Comando.CommandType = CommandType.Text
        Comando.CommandText = "UPDATE tb100SerieDeDocumentos SET EhPadrao = False"
        Comando.ExecuteReader()

        Dim Comando2 As New OleDbCommand
        Comando2.Connection = Ligacao
        Comando2.CommandType = CommandType.Text
        Dim CAMPOS As String = "Numeracao, CodigoSerie, Designacao, Comentario, Excluido, Periodicidade, DataInicio, DataFim, ModoDeUso, EstaDepreciado, EhPadrao, OrigemDoDocumento"
        Comando2.CommandText = "INSERT INTO tb100SerieDeDocumentos (" & CAMPOS & ") VALUES (?, ?, ?, ?, False, ?, ?, ?, ?, False, True, ?)"
        Comando2.Parameters.AddWithValue("?", Numeracao)
        Comando2.Parameters.AddWithValue("?", CodigoSerie)
        Comando2.Parameters.AddWithValue("?", CodigoSerie)
        Comando2.Parameters.AddWithValue("?", "Série da Facturação Electrónica")
        Comando2.Parameters.AddWithValue("?", 12)
        Comando2.Parameters.Add("?", OleDbType.Date).Value = Now.Date
        Comando2.Parameters.Add("?", OleDbType.Date).Value = Now.Date.AddMonths(12)
        Comando2.Parameters.AddWithValue("?", "Normal")
        Comando2.Parameters.AddWithValue("?", "P")
        Comando2.ExecuteReader()
        Ligacao.Close()

        Return CodigoSerie
    End Function

End Class
