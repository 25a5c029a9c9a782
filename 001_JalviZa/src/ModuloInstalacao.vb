''' <summary>
''' Calls three emptying routines in turn and returns True once all of them return.
''' </summary>
Module ModuloInstalacao
    Public Function ESVAZIAR_TODA_BD() As Object
        Dim gerais As Integer = EsvaziarTabelaNormal.LISTAR_TABELAS_GERAIS()
        Dim padroes As Integer = EsvaziarTabelasPadrao.ESVAZIAR_TODAS()
        Dim variaveis As Boolean = EsvaziarVariaveis.TODAS()
        Return True
    End Function
End Module
