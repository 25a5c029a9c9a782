' Partial Windows form that creates four objects from the same connection string as fields and
' builds its controls in the constructor.
Partial Public Class F00Empresa1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These field initializers run when the form is created, before the constructor body, so each
    ''' object exists before InitializeComponent runs.
    ''' </summary>
    Dim ff As New ConstantesDaEmpresaParte2(Navegacao.BUSCAR_STRING_DE_CONEXAO)
    Dim pp As New Parametros(Navegacao.BUSCAR_STRING_DE_CONEXAO)
    Dim dd As New ContaBancaria(Navegacao.BUSCAR_STRING_DE_CONEXAO)
    Dim cc As New Banco(Navegacao.BUSCAR_STRING_DE_CONEXAO)
    Dim CancelamentoManual80 As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Disposing is False when called from the finalizer, so managed components are skipped
            ' then.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally block makes base disposal run even if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer

End Class
