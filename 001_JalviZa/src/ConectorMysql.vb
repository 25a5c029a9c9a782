' Exposes one public procedure taking a Boolean flag; its body executes no statements.
Imports System.Data.OleDb

Module ConectorMysql
    Public Sub Inicializar_MYSQL(ByVal EstamosEmDebug50 As Boolean)
    End Sub

End Module
