''' <summary>
''' Opens the batch of a stock entry: 010's CustosAdicionaisDoLote.
''' </summary>
Public Class CustosAdicionaisDoLote27
    Inherits Torvalor.EmpresaGERAL.CustosAdicionaisDoLote

    Public Sub New(String_de_conexao_local50 As String)
        MyBase.New(String_de_conexao_local50)
    End Sub
End Class
