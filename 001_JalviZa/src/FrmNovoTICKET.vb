Imports Torvalor.RenletecRelatorios
Imports System.IO
Imports System.IO.Compression
Imports System.Windows.Forms.DataVisualization
Imports System.Data.OleDb
Imports Torvalor.UniversalForms
Imports Torvalor

''' <summary>
''' Form where the user describes a problem; Finalizar packs the database and the text into a zip,
''' then opens the browser.
''' </summary>
Public Class FrmNovoTICKET
    Private Sub botaoCalcelar_Click(sender As Object, e As EventArgs) Handles botaoCalcelar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Order matters: the zip is built from the Tiket folder, so that folder is deleted only after
    ''' ZIPAR_PASTA returns.
    ''' </summary>
    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        ' Define a variável do texto a ser ZIPADO
        Dim Texto As String = textoConteudo.Text
        Dim Nif As String = Navegacao.NifDaEmpresa
        ' Caminho must be the folder holding jalnevan.accdb, because the Tiket staging folder is
        ' created inside it.
        Dim Caminho As String = Navegacao.CaminhoLocal80

        ' A variável resultadoZip guarda o Boolean que veio do ZIPAR_PASTA
        Dim resultadoZip As Boolean = Ticket.ZIPAR_PASTA(Caminho, Nif, Texto)

        ' Apaga a pasta Tiket
        Dim ERROS2 As Boolean = Ticket.APAGAR_PASTA_TIKET(Caminho)

        If resultadoZip = True Then
            ' arquivo ZIP CRIADO COM SUCESSO.
            agora.ABRIR_NAVEGADOR_PARA_NOVO_TICKET(Nif)

            Me.Close()
        End If

    End Sub

End Class


''' <summary>
''' Stages a copy of the database and the description under Tiket, zips that folder, and deletes
''' Tiket.
''' </summary>
Public Class Ticket

    ' Método de Zipamento de Arquivos
    Public Shared Function ZIPAR_PASTA(PastaDoBanco As String, Nif50 As String, Texto50 As String) As Boolean

        ' definção de DATA do ZIP
        Dim DIA As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Now.Day, 2)
        Dim mês As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Now.Month, 2)
        Dim Ano As String = CStr(Now.Year)
        Dim Hora As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Now.Hour, 2)
        Dim minutos As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Now.Minute, 2)
        Dim segundos As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Now.Second, 2)

        ' Order is day, month, year, T, hour, minute, second, so sorting the names alphabetically
        ' groups them by day, not by date.
        Dim DataDoZip As String = DIA & mês & Ano & "T" & Hora & minutos & segundos
        ' Two tickets made in the same second get the same name, and the earlier zip is deleted
        ' below.
        Dim NomeDoTickeit As String = "TICKET" & "-" & Nif50 & "-" & DataDoZip & ".zip"

        ' Joined with "/" as Navegacao builds the path it opens, so the copy finds it under Mono too,
        ' and Tiket is the folder that APAGAR_PASTA_TIKET deletes.
        '1. Caminho do Arquivo Fonte (Origem)
        Dim pastaOrigem As String = PastaDoBanco & "/" & "jalnevan.accdb"

        '2. Caminho da Pasta de Destino Local "TIKET"
        Dim pastaLocalDeDestino As String = PastaDoBanco & "/" & "Tiket"

        '3. Caminho da Pasta de do Mês de Destino Local "TIKET"
        Dim pastaLocalDeDestino2ndn As String = pastaLocalDeDestino & "/" & Nif50 & "2026"

        '4. Cria a pasta "TIKET" se ela não existir
        If Not Directory.Exists(pastaLocalDeDestino) Then
            Directory.CreateDirectory(pastaLocalDeDestino)
        End If

        '4. Apaga SE ja existir a pasta do mês "TIKET"
        If Directory.Exists(pastaLocalDeDestino2ndn) Then
            ' Clears what an earlier run left behind, so the zip holds only this ticket's two
            ' files.
            Directory.Delete(pastaLocalDeDestino2ndn, True) ' 'True' deleta arquivos e subpastas dentro dela
        End If

        ' 5. Cria a pasta Para o Mês
        Directory.CreateDirectory(pastaLocalDeDestino2ndn)

        ' 6. Copia o ARQUIVO do Banco de dados para a Pasta do Mês
        Dim pastaBANCO As String = Path.Combine(pastaLocalDeDestino2ndn, "jalnevan.accdb")
        ' Only this copy is zipped; the database at PastaDoBanco is not changed.
        File.Copy(pastaOrigem, pastaBANCO, True)

        ' ====================================================================
        ' 1. DEFINIÇÃO DO CAMINHO E CONTEÚDO DO ARQUIVO TXT
        ' ====================================================================
        ' O caminho completo para o novo arquivo .txt dentro da pastaDestino
        Dim filePath As String = Path.Combine(pastaLocalDeDestino2ndn, "Explicacao.txt")

        ' --- Escreve o conteúdo no arquivo ---
        ' Usamos o WriteAllText para escrever a string de texto, sobrescrevendo se já existir.
        File.WriteAllText(filePath, Texto50)

        ' -----------------------------------------------------------------------------------------------------
        ' 3. SELEÇÃO DA PASTA DE DESTINO
        ' -----------------------------------------------------------------------------------------------------
        Dim PASTA_Destino As New FolderBrowserDialog()

        ' Exibe a caixa de diálogo e verifica se o usuário clicou em "OK"
        If PASTA_Destino.ShowDialog() = DialogResult.OK Then
            Dim pastaDestino As String = PASTA_Destino.SelectedPath

            ' Caminho final do arquivo ZIP que será salvo pelo usuário
            Dim caminhoZipFinal As String = Path.Combine(pastaDestino, NomeDoTickeit)

            ' -----------------------------------------------------------------------------------------------------
            '4. INICIA O PROCESSO DE ZIPAGEM
            ' -----------------------------------------------------------------------------------------------------

            ' Se já existir um ZIP com esse nome, o deletamos
            If File.Exists(caminhoZipFinal) Then
                ' ZipFile.CreateFromDirectory throws if the target file already exists.
                File.Delete(caminhoZipFinal)
            End If

            ' 5. Cria o arquivo ZIP a partir da pasta do mês
            ZipFile.CreateFromDirectory(pastaLocalDeDestino2ndn, caminhoZipFinal)

            ' This message is shown only when a folder was picked.
            Dim Msg As String = "O TICKET FOI CRIADO, EM:" & vbCrLf & caminhoZipFinal
            MessageBox.Show(Msg, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Else
            Return False
        End If

        ' A failure above throws an exception; a cancelled folder choice returns False.
        Return True

    End Function

    ''' <summary>
    ''' Returns True only when Tiket existed and was deleted. Returns False when it is absent or
    ''' when deletion fails, and shows a warning on failure.
    ''' </summary>
    Public Shared Function APAGAR_PASTA_TIKET(PastaDoBanco As String) As Boolean
        ' Caminho completo para a pasta "Tiket" dentro do diretório do banco de dados
        Dim pastaParaApagar As String = Path.Combine(PastaDoBanco, "Tiket")

        Dim retorno As Boolean = False

        ' Verificação e exclusão Bloco TRY/CATCH para apagar a pasta "Tiket" e todas as suas subpastas e arquivos
        Try
            If Directory.Exists(pastaParaApagar) Then
                ' O segundo parâmetro 'True' é fundamental. Ele garante que todos os 
                ' arquivos e subpastas dentro de "Tiket" também sejam apagados.
                Directory.Delete(pastaParaApagar, True)
                retorno = True
            End If
        Catch ex As Exception
            ' Captura erros caso o arquivo esteja em uso ou não haja permissão
            MessageBox.Show("Não foi possível apagar a pasta Tiket: " & ex.Message, "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            retorno = False
        End Try

        Return retorno

    End Function

End Class
