' Partial form class that creates its data-access objects from the shared connection string when
' constructed, builds its controls in the constructor, and frees designer components before base
' disposal.
Partial Public Class FrmTelaDeNC
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer

    Private ffVD As New VendasDetalhes(Navegacao.BUSCAR_STRING_DE_CONEXAO())
    ''' <summary>
    ''' Field initializers run in declaration order, so this flag must stay above the two objects
    ''' that read it.
    ''' </summary>
    Private EhProforma80 As Boolean = False
    Private ddPS As New VendaServicoMecanico013REAL23(Navegacao.BUSCAR_STRING_DE_CONEXAO(), EhProforma80)
    Private ffPS As New ServicosRealizadosDeUmaPSREAL23(Navegacao.BUSCAR_STRING_DE_CONEXAO(), EhProforma80)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally, so the base form is still disposed if freeing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
