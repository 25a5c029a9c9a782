''' <summary>
''' Holds one customer's identification, tax number, address and contact details as plain strings,
''' all filled in one call by the shared CRIAR factory.
''' </summary>
Public Class AgCliente
    Public Property CodigoCliente As String
    Public Property NomeCliente As String
    Public Property ApelidoCliente As String
    Public Property NifCliente As String
    Public Property EnderecoCliente As String
    Public Property NomeProvinciaCliente As String
    Public Property NomePaisCliente As String
    Public Property TelefoneCliente As String
    Public Property EmailCliente As String


    Public Shared Function CRIAR(IdCliente50 As String, Nome50 As String, Nif50 As String, Endereco50 As String, Provincia50 As String, Pais50 As String, Tel50 As String, Email50 As String) As AgCliente
        Dim Obj As New AgCliente
        Obj.CodigoCliente = IdCliente50
        Obj.NomeCliente = Nome50
        ' ApelidoCliente has no parameter of its own and gets the same value as NomeCliente, so
        ' the two start out identical after CRIAR.
        Obj.ApelidoCliente = Nome50
        Obj.NifCliente = Nif50
        Obj.EnderecoCliente = Endereco50

        Obj.NomeProvinciaCliente = Provincia50
        Obj.NomePaisCliente = Pais50
        Obj.TelefoneCliente = Tel50
        Obj.EmailCliente = Email50
        Return Obj
    End Function
End Class
