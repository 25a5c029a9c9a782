''' <summary>
''' The suppliers list: FzMenuClientes on tb01Fornecedores.
''' </summary>
Public Class FzMenuFornecedores
    Inherits FzMenuClientes

    Protected Overrides ReadOnly Property EhFornecedor As Boolean
        Get
            Return True
        End Get
    End Property
End Class
