' Looks up one signer row by code in the tbConfVariaveisAssinantes table over OLE DB and turns it
' into signature text through Textos.DEFINIR_TEXTO_DE_ASSINATURA. Both shared functions run the
' same parameterized query, read only the first matching row and pass name, title, gender and
' honorific to that formatter. The first returns the text with the name and title in a
' ChefeAssinateRESUMO, and the second returns the text alone. A code with no matching row gives
' Nothing from either.
Imports System
Imports System.Data
Imports System.Data.OleDb

''' <summary>
''' Holds what BUSCAR_UM_ASSINANTE returns: the formatted text in AssinaturaCompleta beside the raw
''' name and title read from the row.
''' </summary>
Public Class ChefeAssinateRESUMO

    Public Property NomeDoAssinante As String
    Public Property AssinaturaCompleta As String
    Public Property TituloDoAssinante As String

    'BUSCAR ASSINATURA COMPLETA
    Public Shared Function BUSCAR_UM_ASSINANTE(St50 As String, Codigo50 As String) As ChefeAssinateRESUMO
        ' St50 is the connection string and Codigo50 the code to match; the Using block disposes
        ' the connection even when Open or the query throws.
        Using Con As New OleDbConnection
        Dim Cmm As New OleDbCommand

        Con.ConnectionString = St50
        Con.Open()
        Dim St As String

        Dim Campos As String = "CodigoAssinante, Designacao, TituloDoAssinante, TituloHonorifico, NomeDoAssinante, Genero"
        Dim Condicao As String = " WHERE CodigoAssinante = ?"

        St = "SELECT " & Campos & " FROM tbConfVariaveisAssinantes" & Condicao & ""
        Cmm.CommandText = St
        Cmm.CommandType = System.Data.CommandType.Text
        ' OLE DB binds ? placeholders by position, so the "@CodigoAssinante" name only labels the
        ' value; a Nothing code is sent as an empty string and matches only rows whose code is
        ' empty.
        Cmm.Parameters.AddWithValue("@CodigoAssinante", If(Codigo50, String.Empty))
        Cmm.Connection = Con
        ' With no ORDER BY, if several rows share the code, the database decides which one Read
        ' returns first; the others are ignored.
        Dim RDR As OleDbDataReader = Cmm.ExecuteReader
        ' When no row matches the code, Nothing is returned.
        If Not RDR.Read() Then Return Nothing

        'Define Varieveis
        Dim CodigoAssinante, Designacao, TituloDoAssinante, TituloHonorifico, NomeDoAssinante, Genero As String

        ' Indexes follow the column order in Campos; a NULL field becomes an empty String.
        CodigoAssinante = Convert.ToString(RDR.Item(0))
        Designacao = Convert.ToString(RDR.Item(1))
        TituloDoAssinante = Convert.ToString(RDR.Item(2))
        TituloHonorifico = Convert.ToString(RDR.Item(3))
        NomeDoAssinante = Convert.ToString(RDR.Item(4))
        Genero = Convert.ToString(RDR.Item(5))

        Con.Close()

        'tratamento de texto
        Dim TextoDaAssinatura As String = Textos.DEFINIR_TEXTO_DE_ASSINATURA(NomeDoAssinante, TituloDoAssinante, Genero, TituloHonorifico)
        ' TituloHonorifico and Genero only shape the formatted text and are not kept on the
        ' returned object.
        Dim Assinante As New ChefeAssinateRESUMO

        Assinante.AssinaturaCompleta = TextoDaAssinatura
        Assinante.NomeDoAssinante = NomeDoAssinante
        Assinante.TituloDoAssinante = TituloDoAssinante

        Return Assinante
        End Using
    End Function

    ''' <summary>
    ''' Runs the same lookup as BUSCAR_UM_ASSINANTE but returns only the formatted text; callers get
    ''' Nothing, not an empty string, when the code matches no row.
    ''' </summary>
    Public Shared Function BUSCAR_UMA_ASSINATURA_COMPLETA(St50 As String, Codigo50 As String) As String
        Using Con As New OleDbConnection
        Dim Cmm As New OleDbCommand

        Con.ConnectionString = St50
        Con.Open()
        Dim St As String

        Dim Campos As String = "CodigoAssinante, Designacao, TituloDoAssinante, TituloHonorifico, NomeDoAssinante, Genero"
        Dim Condicao As String = " WHERE CodigoAssinante = ?"

        St = "SELECT " & Campos & " FROM tbConfVariaveisAssinantes" & Condicao & ""
        Cmm.CommandText = St
        Cmm.CommandType = System.Data.CommandType.Text
        Cmm.Parameters.AddWithValue("@CodigoAssinante", If(Codigo50, String.Empty))
        Cmm.Connection = Con
        Dim RDR As OleDbDataReader = Cmm.ExecuteReader
        If Not RDR.Read() Then Return Nothing

        'Define Varieveis
        Dim CodigoAssinante, Designacao, TituloDoAssinante, TituloHonorifico, NomeDoAssinante, Genero As String

        CodigoAssinante = Convert.ToString(RDR.Item(0))
        Designacao = Convert.ToString(RDR.Item(1))
        TituloDoAssinante = Convert.ToString(RDR.Item(2))
        TituloHonorifico = Convert.ToString(RDR.Item(3))
        NomeDoAssinante = Convert.ToString(RDR.Item(4))
        Genero = Convert.ToString(RDR.Item(5))

        Con.Close()

        'tratamento de texto
        Dim TextoDaAssinatura As String = Textos.DEFINIR_TEXTO_DE_ASSINATURA(NomeDoAssinante, TituloDoAssinante, Genero, TituloHonorifico)
        Return TextoDaAssinatura
        End Using
    End Function
End Class
