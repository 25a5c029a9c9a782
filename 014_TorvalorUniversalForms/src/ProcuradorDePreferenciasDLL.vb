''' <summary>
''' The company constants' view of 012's ProcuradorDePreferencias: one connection string held by
''' the instance, handed on to its shared string readers and writers.
''' </summary>
Public Class ProcuradorDePreferenciasDLL
    Private ReadOnly String_de_conexao_local80 As String

    Public Sub New(ByVal String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub

    Public Function BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING(ByVal Nome_da_Preferencia50 As String) As String
        Return ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(String_de_conexao_local80, Nome_da_Preferencia50)
    End Function

    Public Function ACTUALIZAR_PREFERENCIA_STRING(ByVal Nome_da_Constante50 As String, ByVal Novo_Valor50 As String) As Boolean
        Return ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(String_de_conexao_local80, Nome_da_Constante50, Novo_Valor50)
    End Function
End Class
