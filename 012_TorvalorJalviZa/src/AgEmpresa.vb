''' <summary>
''' Holds the issuing company's name, tax number, location and contact details as strings, all set
''' in one call by the shared CRIAR factory.
''' </summary>
Public Class AgEmpresa

    Public Property NomeEmpresa As String
    Public Property NifEmpresa As String
    Public Property ProvinciaEmpresa As String
    Public Property CidadeEmpresa As String
    Public Property PaisEmpresa As String
    Public Property EmailEmpresa As String
    Public Property TefoneEmpresa As String
    Public Property EnderecoEmpresa As String

    ''' <summary>
    ''' The parameter order differs from the assignment order: Endereco50 is the third argument but
    ''' is stored last, so callers must follow the signature.
    ''' </summary>
    Public Shared Function CRIAR(Nome50 As String, Nif50 As String, Endereco50 As String, Provincia50 As String, Pais50 As String, Cidade50 As String, Telefone50 As String, Email50 As String) As AgEmpresa
        Dim Obj As New AgEmpresa
        Obj.NomeEmpresa = Nome50
        Obj.NifEmpresa = Nif50
        Obj.ProvinciaEmpresa = Provincia50
        Obj.CidadeEmpresa = Cidade50
        Obj.PaisEmpresa = Pais50
        Obj.TefoneEmpresa = Telefone50
        Obj.EmailEmpresa = Email50
        Obj.EnderecoEmpresa = Endereco50
        Return Obj


    End Function


End Class
