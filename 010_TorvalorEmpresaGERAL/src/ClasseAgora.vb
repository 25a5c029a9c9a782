''' <summary>
''' Header and footer texts of the reports: the company header, the customer header and the
''' certification line. A module, so the reports also call its members unqualified.
''' </summary>
Public Module ClasseAgora

    Public Function CRIAR_CABECALHO_EMPRESA(Nif50 As String, Endereco50 As String, Telefones50 As String, Email50 As String) As String
        Return "NIF: " & Nif50 & vbCrLf & "ENDEREÇO: " & Endereco50 & vbCrLf & "TELEFONE: " & Telefones50 & vbCrLf & "EMAIL: " & Email50
    End Function

    Public Function CRIAR_CABECALHO_CLIENTE(Nome50 As String, Nif50 As String, Endereco50 As String, Telefone50 As String, Email50 As String, Provincia50 As String, Pais50 As String) As String
        Return Nome50 & vbCrLf & "NIF: " & Nif50 & vbCrLf & "ENDEREÇO: " & Endereco50 & vbCrLf & Provincia50 & " - " & Pais50 & vbCrLf & "TELEFONE: " & Telefone50 & vbCrLf & "EMAIL: " & Email50
    End Function

    Public Function PublicidadeJALNEVAN() As String
        Return "Processado por programa validado nº FE/96/AGT/2025 ANGOGESTÃO [Versão 8.5]"
    End Function

End Module
