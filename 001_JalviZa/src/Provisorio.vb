' Passes the cancellation-state reconciliation on to VendasAGT and returns its result.
Imports System.Data.OleDb

Public Class Provisorio
    Public Shared Function ESTUALIZAR_ESTADO_DE_ANULACAO() As Boolean
        Return VendasAGT.CONCILIAR_ESTADO_DE_ANULAMENTO_COM_A_TABELA_VENDAS()
    End Function

End Class
