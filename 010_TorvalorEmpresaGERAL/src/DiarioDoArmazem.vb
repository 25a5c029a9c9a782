''' <summary>
''' One day of a product's stock card: the batches that came in (letter E), the batches that
''' supplied the day's exits (letter S), and the batches still holding stock at the end of the day.
''' Only days with an entry or an exit are listed.
''' </summary>
Public Class DiarioDoArmazem
    Public Property LETRA As String
    Public Property HISTORIO As String
    Public Property LOTES_ENTRANTES As List(Of LoteEntrante)
    Public Property LOTES_CONTRIBUINTES As List(Of LoteSainte)
    Public Property LOTES_AINDA_CHEIOS As List(Of LoteNaoVazio)
    Public Property STOCK_TOTAL_ACTUAL As Double
    Private ReadOnly String_de_conexao_local80 As String

    Public Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub

    Public Function CRIAR_LISTA_DE_DIAS_DE_ESTOQUE(Data1 As Date, Data2 As Date, Codigo_Produto50 As String) As List(Of DiarioDoArmazem)
        Dim Lista As New List(Of DiarioDoArmazem)
        Dim Dia As Date = Data1.Date
        While Dia <= Data2.Date
            Dim UmDia As New DiarioDoArmazem(String_de_conexao_local80)
            UmDia.LOTES_ENTRANTES = New LoteEntrante(String_de_conexao_local80).LISTAR_TODOS_LOTES_ORIGINAIS_ENTRADOS_HOJE(Codigo_Produto50, Dia)
            UmDia.LOTES_CONTRIBUINTES = New LoteSainte(String_de_conexao_local80).LISTAR_LOTES_FORNECEDORES_DESTE_DIA(Dia, Codigo_Produto50)
            If UmDia.LOTES_ENTRANTES.Count + UmDia.LOTES_CONTRIBUINTES.Count > 0 Then
                UmDia.LETRA = If(UmDia.LOTES_ENTRANTES.Count > 0, "E", "") & If(UmDia.LOTES_CONTRIBUINTES.Count > 0, "S", "")
                UmDia.HISTORIO = Converter.FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(Dia)
                UmDia.LOTES_AINDA_CHEIOS = New LoteNaoVazio(String_de_conexao_local80).LISTAR_TODOS_LOTES_ORIGINAIS_NAO_VAZIOS_ATE_ESTA_DATA1(Dia, Codigo_Produto50)
                Lista.Add(UmDia)
            End If
            Dia = Dia.AddDays(1)
        End While
        STOCK_TOTAL_ACTUAL = New LoteNaoVazio(String_de_conexao_local80).LISTAR_TODOS_LOTES_ORIGINAIS_NAO_VAZIOS_AGORA(String_de_conexao_local80, Codigo_Produto50).Sum(Function(Lote) Lote.Existencia)
        Return Lista
    End Function
End Class
