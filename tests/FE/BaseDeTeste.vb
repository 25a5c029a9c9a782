Imports System.IO
Imports Org.BouncyCastle.Crypto
Imports Org.BouncyCastle.Crypto.Generators
Imports Org.BouncyCastle.OpenSsl
Imports Org.BouncyCastle.Security

' Helpers of the FE tests: a jalnevan database made from the shipped schema in a temporary folder,
' and RSA key pairs in PEM.
Public Module BaseDeTeste
    ''' <summary>
    ''' Runs the schema (jalnevan's, with the rows a company ships with, unless another is named) and
    ''' then Dados50 through sqlite3 and returns the OleDb connection string.
    ''' </summary>
    Public Function CRIAR_BASE_DE_DADOS(Dados50 As String, Optional Esquema50 As String = "jalnevan.sql") As String
        Dim Pasta = Path.Combine(Path.GetTempPath, Path.GetRandomFileName)
        Directory.CreateDirectory(Pasta)
        Dim Ficheiro = Path.Combine(Pasta, Path.ChangeExtension(Esquema50, "accdb"))
        Dim Fontes = Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location)
        Dim Esquema = File.ReadAllText(Path.Combine(Fontes, Esquema50))
        ' A company's database holds what the build and the new-company package ship beside the schema.
        If Esquema50 = "jalnevan.sql" Then Esquema &= vbLf & File.ReadAllText(Path.Combine(Fontes, "jalnevan-modelo.sql"))
        Dim Processo = Process.Start(New ProcessStartInfo("sqlite3", """" & Ficheiro & """") With {.UseShellExecute = False, .RedirectStandardInput = True})
        Processo.StandardInput.Write(Esquema & vbLf & Dados50)
        Processo.StandardInput.Close()
        Processo.WaitForExit()
        Return "Provider='Microsoft.ACE.OLEDB.12.0';Data Source='" & Ficheiro & "'"
    End Function

    Public Function NOVO_PAR_DE_CHAVES() As AsymmetricCipherKeyPair
        Dim Gerador As New RsaKeyPairGenerator
        Gerador.Init(New KeyGenerationParameters(New SecureRandom, 2048))
        Return Gerador.GenerateKeyPair
    End Function

    Public Function EM_PEM(Chave50 As Object) As String
        Using Escritor As New StringWriter
            Dim Pem As New PemWriter(Escritor)
            Pem.WriteObject(Chave50)
            Pem.Writer.Flush()
            Return Escritor.ToString
        End Using
    End Function

    ''' <summary>
    ''' True when the compact JWS header.payload.signature is an RS256 signature of that key.
    ''' </summary>
    Public Function JWS_VERIFICA(Jws50 As String, ChavePublica50 As AsymmetricKeyParameter) As Boolean
        Dim Partes = Jws50.Split("."c)
        Dim Verificador = SignerUtilities.GetSigner("SHA256withRSA")
        Verificador.Init(False, ChavePublica50)
        Dim Dados = Text.Encoding.ASCII.GetBytes(Partes(0) & "." & Partes(1))
        Verificador.BlockUpdate(Dados, 0, Dados.Length)
        Return Verificador.VerifySignature(DE_BASE64URL(Partes(2)))
    End Function

    Public Function DE_BASE64URL(Texto50 As String) As Byte()
        Dim B64 = Texto50.Replace("-"c, "+"c).Replace("_"c, "/"c)
        Return Convert.FromBase64String(B64.PadRight(B64.Length + (4 - B64.Length Mod 4) Mod 4, "="c))
    End Function
End Module
