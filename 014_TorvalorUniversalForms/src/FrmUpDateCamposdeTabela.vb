''' <summary>
''' Adds to the client database (rodapeStringDeConexao) each column of the local AtributosADD
''' catalogue that its table lacks, filled with the column's default value, and marks it as
''' existing.
''' </summary>
Public Class FrmUpDateCamposdeTabela
    Inherits FrmUpDateTabela

    Protected Overrides Sub ACTUALIZAR(ByVal StLocal50 As String, ByVal StRemota50 As String)
        For Each Coluna As ColunasUpDate In ColunasUpDate.LISTAR_VARIAVEIS_TODAS_VARIAVEIS(StLocal50)
            If Not BancoDeDados.ESTE_ATRIBUTO_EXISTE_NESTA_TABELA(StRemota50, Coluna.NomeColuna, Coluna.NomeTabela) Then
                Dim Criada As Boolean = TabelaDoBanco.ADICIONAR_UM_ATRIBUTO_NA_TABELA_E_PREENCHER(StRemota50, Coluna.NomeTabela, Coluna.NomeColuna, Coluna.TipoDeDados, Coluna.LetraTipoDeDados, Coluna.ValorPadrao)
                If Criada Then ColunasUpDate.ACTUALIZAR_EXISTENCIA1(StLocal50, Coluna.CodigoColuna, True)
                ListaDeResultados.Items.Add(Coluna.NomeTabela & "." & Coluna.NomeColuna & ": " & If(Criada, "actualizada", "falhou"))
            End If
        Next
    End Sub
End Class
