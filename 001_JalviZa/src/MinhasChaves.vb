Imports Torvalor.JalviZa

''' <summary>
''' The e-invoicing PEM keys, read from the company's database where the program keeps them: the
''' producer's pair under MinhaFE/NossaFE (FrmConfigChavePRODUTOR) and the company's pair under
''' ClientePrivFE/ClientePubFE (FrmAdrirFE), both in tbConfVariaveisStringRich.
''' </summary>
Public Class MinhasChaves

    Private Shared Function BUSCAR_CHAVE(Nome50 As String) As String
        Return CStr(ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_OBJECTO(Navegacao.BUSCAR_STRING_DE_CONEXAO, Nome50))
    End Function

    Public Shared Function BUSCALR_CHAVE_PRIVADA_PEM_DO_PROGRAMADOR_FE() As String
        Return BUSCAR_CHAVE("MinhaFE")
    End Function

    Public Shared Function BUSCALR_CHAVE_PUBLICA_PEM_DO_PROGRAMADOR_FE() As String
        Return BUSCAR_CHAVE("NossaFE")
    End Function

    Public Shared Function BUSCALR_CHAVE_PRIVADA_PEM_DO_CLIENTE_FE() As String
        Return BUSCAR_CHAVE("ClientePrivFE")
    End Function

    Public Shared Function BUSCALR_CHAVE_PUBLICA_PEM_DO_CLIENTE_FE() As String
        Return BUSCAR_CHAVE("ClientePubFE")
    End Function

End Class
