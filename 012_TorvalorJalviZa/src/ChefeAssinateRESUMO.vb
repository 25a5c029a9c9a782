' Describes one signer by name, title and composed signature text, and builds that text from a row
' of tbConfVariaveisAssinantes found by CodigoAssinante. Both shared functions run the same query
' and pass name, title, gender and honorific to Textos.DEFINIR_TEXTO_DE_ASSINATURA.
' BUSCAR_UM_ASSINANTE returns the filled object, while BUSCAR_UMA_ASSINATURA_COMPLETA returns only
' the text.
Imports System.Data.OleDb
Public Class ChefeAssinateRESUMO
    Public Property NomeDoAssinante As String
    Public Property AssinaturaCompleta As String
    Public Property TituloDoAssinante As String

    Public Shared Function BUSCAR_UM_ASSINANTE(ByVal St50 As String, ByVal Codigo50 As String) As ChefeAssinateRESUMO
        Dim Cn As New OleDbConnection
        Dim MM As New OleDbCommand
        ' Starting RR as Nothing lets the Finally tell whether ExecuteReader ever produced a
        ' reader before it closes it.
        Dim RR As OleDbDataReader = Nothing

        Cn.ConnectionString = St50
        Cn.Open()
        Try

        Dim sql As String

        Dim Cmps = "CodigoAssinante, Designacao, TituloDoAssinante, TituloHonorifico, NomeDoAssinante, Genero"

        Dim Condi = " WHERE CodigoAssinante = ?"
        Dim str = "SELECT " & Cmps & " FROM tbConfVariaveisAssinantes" & Condi & ""

        sql = str

        MM.CommandText = sql
        MM.CommandType = CommandType.Text
        MM.Connection = Cn
        MM.Parameters.AddWithValue("?", Codigo50)

        RR = MM.ExecuteReader

        RR.Read()

        ' Columns are read by ordinal, so their order must match the Cmps list; an unknown code
        ' makes Read return False, and this first read then throws.
        Dim CodigoAssinante As String = RR(0)
        Dim Designacao As String = RR(1)
        Dim TituloDoAssinante As String = RR(2)
        Dim TituloHonorifico As String = RR(3)
        Dim NomeDoAssinante As String = RR(4)
        Dim Genero As String = RR(5)

        ' The connection is closed as soon as the row is read, before the text is composed; the
        ' Finally closes it again, which OleDbConnection allows on an already closed connection.
        Cn.Close()

        Dim texto = Textos.DEFINIR_TEXTO_DE_ASSINATURA(NomeDoAssinante, TituloDoAssinante, Genero, TituloHonorifico)

        Dim XXX As New ChefeAssinateRESUMO
        XXX.AssinaturaCompleta = texto
        XXX.NomeDoAssinante = NomeDoAssinante
        XXX.TituloDoAssinante = TituloDoAssinante
        Return XXX
        Finally
            If RR IsNot Nothing Then RR.Close()
            Cn.Close()
        End Try
    End Function

    Public Shared Function BUSCAR_UMA_ASSINATURA_COMPLETA(ByVal St50 As String, ByVal Codigo50 As String) As String
        Dim Cn As New OleDbConnection
        Dim MM As New OleDbCommand
        Dim RR As OleDbDataReader = Nothing

        Cn.ConnectionString = St50
        Cn.Open()
        Try

        Dim sql As String

        Dim Cmps = "CodigoAssinante, Designacao, TituloDoAssinante, TituloHonorifico, NomeDoAssinante, Genero"

        Dim Condi = " WHERE CodigoAssinante = ?"
        Dim str = "SELECT " & Cmps & " FROM tbConfVariaveisAssinantes" & Condi & ""

        sql = str

        MM.CommandText = sql
        MM.CommandType = CommandType.Text
        MM.Connection = Cn
        MM.Parameters.AddWithValue("?", Codigo50)

        RR = MM.ExecuteReader

        RR.Read()

        ' Uses the same ordinal reading as BUSCAR_UM_ASSINANTE, so the column list and these reads
        ' must stay in step.
        Dim CodigoAssinante As String = RR(0)
        Dim Designacao As String = RR(1)
        Dim TituloDoAssinante As String = RR(2)
        Dim TituloHonorifico As String = RR(3)
        Dim NomeDoAssinante As String = RR(4)
        Dim Genero As String = RR(5)

        Cn.Close()

        Dim texto As String = Textos.DEFINIR_TEXTO_DE_ASSINATURA(NomeDoAssinante, TituloDoAssinante, Genero, TituloHonorifico)

        Return texto
        Finally
            If RR IsNot Nothing Then RR.Close()
            Cn.Close()
        End Try
    End Function
End Class
