''' <summary>
''' Registers or edits a supplier (tb01Fornecedores): FrmCliente through FornecedorDaqui.
''' </summary>
Public Class FrmFornecedor
    Inherits FrmCliente

    Protected Overrides ReadOnly Property EhFornecedor As Boolean
        Get
            Return True
        End Get
    End Property
End Class
