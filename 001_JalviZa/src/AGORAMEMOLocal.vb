' Holds application-wide defaults in one module: the path and connection string for the Access
' database beside the executable, a zip password read from settings, message captions, activity
' codes and usage-mode flags.
Imports Torvalor.RenletecRelatorios
Imports Torvalor.ACCESS
Imports Torvalor.EmpresaGERAL

Module AGORAMEMOLocal
    Public Extensao_do_ficheiro_de_Back_up As String = "torvalor"
    ''' <summary>
    ''' Declared before the connection string because module fields initialise in textual order; if
    ''' it were moved below, the string would embed an empty path.
    ''' </summary>
    Dim Caminho_do_Banco_Interno80 As String = Application.StartupPath & "/TorvalorSystem.accdb"
    Public String_de_Conexao80 As String = "Provider='Microsoft.ACE.OLEDB.12.0';Data Source='" & Caminho_do_Banco_Interno80 & "'"
    Public Property Imagem_actual As Drawing.Image


    ''' <summary>
    ''' Copied from My.Settings once, when the module first initialises; later changes to that
    ''' setting are not seen here.
    ''' </summary>
    Public Property SenhaZip As String = My.Settings.SenhaZip

    Public Property Sufixo_para_proforma As String = "ProF"

    Public Property Actualizacao As String = "Resposta"

    Public Property Insercao As String = "Notificação"

    Public Property Eleminacao As String = "Confirmação"

    Public Property Validacao_de_dados As String = "Validação"

    Public Property O_Recibo_Multicaixa_eh_dinhairo As Boolean = True
    Public Property Mode_de_uso As String = "Formação"
    Public Property Mensagem_de_Modo_de_uso As String = "Documento emitido para fins de formação"

    Public Property Codigo_da_Actividade_venda As String = "B"
    Public Property Codigo_da_Actividade_PS As String = "C"

    Public Property Documento_VD As Boolean = True


    Public Function CONTROLO_DA_COPIA_DE_SEGURANCA() As Boolean

    End Function


    Public Property Lancar_vendas_diarias_duma_vez_na_contabilidade As Boolean = False

    Public Property TEMPO_DO_TRIAL As Integer = 60
    Public Property Mostrar_Adjectivo_nas_SMS As Boolean = True
End Module
