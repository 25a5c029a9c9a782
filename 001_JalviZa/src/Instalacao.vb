' Tests the Access database connection and creates a company's data area from a ZIP package that
' the user picks. CRIAR_SERVIDOR extracts the package to a temporary folder and builds the folder
' tree under C:\Wimdows\<name>. It then uses PROCURAR_FICHEIRO to locate the database and two
' images anywhere in the extracted tree and copies them over. The database must be in place before
' the default user is added through that company's connection string. The temporary folder is
' deleted last.
Imports System.Data.OleDb
Imports System.IO ' Pasta  - Inicio da aplicação
Imports System.Windows.Forms 'messageBox
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports Ionic.Zip
Public Class Instalacao




    ''' <summary>
    ''' Returns True only when the connection actually opens. Any exception, such as a bad string, a
    ''' missing file or an absent provider, becomes False.
    ''' </summary>
    Public Function TESTAR_CONEXAO_ACCESS() As Boolean

        Try
            'conectando com o progama ao banco de dados ficheiro Access 2007 
            Dim Caminho As String
            Caminho = Navegacao.BUSCAR_STRING_DE_CONEXAO()


            Dim conexao_String As String = Caminho



            Using bdd As New OleDb.OleDbConnection(conexao_String)
                bdd.Open()

                ' Open either succeeds or throws, so the Else branch runs only if the state is
                ' somehow not Open.
                If bdd.State = ConnectionState.Open Then
                    bdd.Close()


                    Return True

                Else
                    Return False

                End If


            End Using

        Catch ex As Exception
            Return False
        End Try


    End Function

    Public Shared Function EXISTE_PASTA_WIMDOWS() As Boolean
        Dim pasta As String
        Dim Bloco As Boolean
        Dim Wimdows As Boolean


        pasta = "C:\Wimdows"
        Dim Pasta_Backup As String
        Pasta_Backup = "C:\meuservidor"
        Bloco = Directory.Exists(pasta)
        Wimdows = Directory.Exists(Pasta_Backup)


        ' Or does not short-circuit, so both folders are always checked. Either one existing gives
        ' True.
        Return Bloco Or Wimdows


    End Function


    ''' <summary>
    ''' Searches all subfolders and returns the first match in GetFiles order, or "" when nothing
    ''' matches.
    ''' </summary>
    Private Shared Function PROCURAR_FICHEIRO(PastaBase80 As String, NomeFicheiro80 As String) As String
        Dim resultados() As String = Directory.GetFiles(PastaBase80, NomeFicheiro80, SearchOption.AllDirectories)
        If resultados.Length > 0 Then Return resultados(0) Else Return ""
    End Function

    Public Shared Function CRIAR_SERVIDOR(ByVal NifDaNovaEmpresa50 As String, ByVal EmMultiEmpresa50 As Boolean) As Boolean
        Dim zipSelecionado As String = ""
        Using ofd As New OpenFileDialog()
            ofd.Title = "Selecionar pacote JALNEVAN"
            ofd.Filter = "Ficheiros ZIP (*.zip)|*.zip"
            ofd.Multiselect = False
            ' Cancelling returns False before anything on disk is touched.
            If ofd.ShowDialog() = DialogResult.OK Then zipSelecionado = ofd.FileName Else Return False
        End Using

        If Not File.Exists(zipSelecionado) Then Return False

        Dim pastaTemp = "C:\Testes\_temp_jalnevan"
        ' Clearing any earlier extract stops stale files from another package from being found by
        ' PROCURAR_FICHEIRO.
        If Directory.Exists(pastaTemp) Then Directory.Delete(pastaTemp, True)
        Directory.CreateDirectory(pastaTemp)

        Using zip As ZipFile = ZipFile.Read(zipSelecionado)
            zip.ExtractAll(pastaTemp, ExtractExistingFileAction.OverwriteSilently)
        End Using

        Dim pastaNome As String = "System32"
        ' Example: NIF "5000123456" (10 characters), not "VAZIO", in multi-company mode gives the
        ' folder 5000123456. "VAZIO", a NIF of 7 characters or fewer, or single-company mode gives
        ' System32.
        If UCase(NifDaNovaEmpresa50) <> "VAZIO" And NifDaNovaEmpresa50.Length > 7 And EmMultiEmpresa50 Then pastaNome = NifDaNovaEmpresa50 Else pastaNome = "System32"

        Dim pastaBase = "C:\Wimdows\" & pastaNome & "\Dados"
        Dim pastaBancos = pastaBase & "\Bancos"
        Dim pastaFotos = pastaBase & "\Fotos"
        Dim pastaCopia = "C:\Wimdows\" & pastaNome & "\Copias"

        ' CreateDirectory also creates missing parents and does nothing for folders that already
        ' exist, so rerunning over an existing company keeps its data.
        Directory.CreateDirectory(pastaBancos)
        Directory.CreateDirectory(pastaFotos)
        Directory.CreateDirectory(pastaCopia)
        Directory.CreateDirectory(pastaFotos & "\Clientes")
        Directory.CreateDirectory(pastaFotos & "\Empresa")
        Directory.CreateDirectory(pastaFotos & "\Facturas")
        Directory.CreateDirectory(pastaFotos & "\Fornecedores")
        Directory.CreateDirectory(pastaFotos & "\Funcionarios")
        Directory.CreateDirectory(pastaFotos & "\Produtos")

        ' Joined with "/" as Navegacao builds the path it opens, so the copy lands there under Mono too.
        Dim dbDestino = pastaBancos & "/jalnevan.accdb"
        Dim dbOrigem = PROCURAR_FICHEIRO(pastaTemp, "jalnevan.accdb")
        ' An existing database is never overwritten. If the package lacks one, the method returns
        ' False before the default user is added.
        If Not File.Exists(dbDestino) Then
            If dbOrigem <> "" Then File.Copy(dbOrigem, dbDestino, False) Else Return False
        End If
        ' The company's first user: the default administrator, when it has none.
        Torvalor.JalviZa.Utilizador.ADICIONAR_USUARIO_PADRAO1(Torvalor.JalviZa.MultiEmpresa.BUSCAR_STRING_DE_CONEXAO_da_empresa_x(pastaNome))

        Dim logoDestino = pastaFotos & "\Empresa\100foto.png"
        Dim logoOrigem = PROCURAR_FICHEIRO(pastaTemp, "100foto.png")
        ' Images are copied only when absent at the destination. A package without them does not
        ' stop the setup.
        If Not File.Exists(logoDestino) AndAlso logoOrigem <> "" Then File.Copy(logoOrigem, logoDestino, False)

        Dim agtDestino = pastaFotos & "\Facturas\logoagt.png"
        Dim agtOrigem = PROCURAR_FICHEIRO(pastaTemp, "logoagt.png")
        If Not File.Exists(agtDestino) AndAlso agtOrigem <> "" Then File.Copy(agtOrigem, agtDestino, False)
        ' The extract is removed only after every copy has finished, because each copy reads from
        ' it.
        Directory.Delete(pastaTemp, True)
        Return True
    End Function
End Class
