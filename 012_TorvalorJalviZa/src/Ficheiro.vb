Public Class Ficheiro

    ''' <summary>
    ''' Cria um ficheiro em banco de dados.
    ''' </summary>
    Public Shared Function CRIAR_BANCO_DE_DADOS_CONFIG(ByVal CaminhoCompleto50 As String) As Boolean
        ' Any failure in creating the folder, deleting or creating the database is shown in a
        ' message box and returns False. True means Create returned without throwing.
        Try
            ' 1. Garante que o diretório existe (senão o sistema dá erro de caminho não encontrado)
            Dim Pasta As String = System.IO.Path.GetDirectoryName(CaminhoCompleto50)
            If Not System.IO.Directory.Exists(Pasta) Then
                System.IO.Directory.CreateDirectory(Pasta)
            End If

            ' 2. Se o ficheiro já existir, apaga-o
            If System.IO.File.Exists(CaminhoCompleto50) Then
                ' An existing database at this path is removed and replaced by an empty one. None
                ' of its data is kept.
                System.IO.File.Delete(CaminhoCompleto50)
            End If

            ' 3. Criação do ficheiro físico .accdb usando ADOX
            Dim cat As ADOX.Catalog
            ' O uso da Guid para ACE evita problemas de compatibilidade no .NET
            Dim connClass As Type = Runtime.InteropServices.Marshal.GetTypeFromCLSID(New Guid("00000602-0000-0010-8000-00AA006D2EA4"))
            Dim cnstring As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & CaminhoCompleto50 & ";Jet OLEDB:Engine Type=5;"

            ' CreateInstance returns Object, so this assignment needs Option Strict Off.
            cat = Activator.CreateInstance(connClass)
            cat.Create(cnstring)
            cat.ActiveConnection.Close()
            Runtime.InteropServices.Marshal.ReleaseComObject(cat)
            cat = Nothing

            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Lê o conteúdo de um ficheiro de texto e retorna como uma string.
    ''' </summary>
    Public Shared Function LER_CONTEUDO_TXT(ByVal CaminhoFicheiro50 As String) As String
        ' Returns "" for a missing file, an empty file and any read error alike, so callers cannot
        ' tell them apart. Trim also drops the final line break.
        Try
            If System.IO.File.Exists(CaminhoFicheiro50) Then
                Dim conteudo = System.IO.File.ReadAllText(CaminhoFicheiro50).Trim
                Return conteudo
            Else
                Return "" ' Retorna vazio se o ficheiro não existir
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Same as LER_CONTEUDO_TXT, but without Trim. The text is returned as read and is not parsed.
    ''' </summary>
    Public Shared Function LER_JSON_E_RETORNAR_TEXTO(ByVal CaminhoCompleto50 As String) As String
        Try
            If System.IO.File.Exists(CaminhoCompleto50) Then
                Dim conteudo = System.IO.File.ReadAllText(CaminhoCompleto50)
                Return conteudo
            Else
                Return ""
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Verifica se existe um ficheiro on determinado caminho.
    ''' </summary>
    Public Shared Function VERIFICAR_SE_UM_FICHEIRO_EXISTE(ByVal CaminhoCompleto50 As String) As Boolean
        ' File.Exists also returns False for Nothing, empty or invalid paths and for files the
        ' process may not read.
        If System.IO.File.Exists(CaminhoCompleto50) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Exclui um ficheiro no caminho especificado.
    ''' </summary>
    Public Shared Function EXCLUIR_UM_FICHEIRO(ByVal CaminhoCompleto50 As String) As Boolean
        ' True only when the file existed and was deleted. A missing file and any exception both
        ' give False.
        Try
            ' Verifica se o ficheiro existe antes de tentar apagar
            If System.IO.File.Exists(CaminhoCompleto50) Then
                ' O método File.Delete remove o ficheiro permanentemente
                System.IO.File.Delete(CaminhoCompleto50)
                Return True
            Else
                ' Se o ficheiro já não estiver lá, consideramos como não excluído
                Return False
            End If
        Catch ex As Exception
            ' Em caso de erro (ex: ficheiro aberto por outro programa), retorna False
            Return False
        End Try
    End Function

End Class
