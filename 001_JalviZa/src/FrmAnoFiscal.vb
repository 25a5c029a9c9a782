''' <summary>
''' Edits one economic-year record. On load, it fills the year and designation boxes. When the
''' footer label reads "Novo", it proposes a new year number; otherwise it reads the stored
''' designation of the year already in the box. The save button requires a designation, then adds
''' and updates, or just updates, the year through AnoEconomico, and closes the form.
''' </summary>
Public Class FrmAnoFiscal
    Private Sub BUSCAR_UMA_CATEGORIA()
        If rodapeAccao.Text = "Novo" Then
            Dim NovaNumeracao As Integer = Torvalor.Buscas.BUSCAR_NOVA_NUMERACAO(BUSCAR_STRING_DE_CONEXAO, "tb00AnoEconomico", "AnoEconomico")
            Dim numeroFinal = NovaNumeracao
            ' Proposals up to 2022 become the current calendar year, so 2021 turns into Now.Year
            ' while 2025 is kept.
            If NovaNumeracao <= 2022 Then
                numeroFinal = Now.Year
            End If
            textoAno.Text = numeroFinal.ToString
            textoDesignacao.Text = numeroFinal.ToString

        Else
            Dim AclasseTemporal As New AnoEconomico
            ' Relies on textoAno already holding an existing year when the form loads.
            AclasseTemporal = AnoEconomico.BUSCAR_UM_ANO(textoAno.Text)
            textoDesignacao.Text = AclasseTemporal.Designacao
        End If
    End Sub
    ''' <summary>
    ''' Creates a "P" series valid twelve years from today, then assigns it to the document types.
    ''' It returns True only when both steps succeed, and shows a message on either failure.
    ''' </summary>
    Private Function CRIAR_NOVA_SERIE_DE_DOCUMENTOS(ByVal DimSerie80 As String) As Boolean

        Dim GObservacao As String = "Sem comentário"
        Dim GTipo As String = "P"
        Dim GFormato As String = "Profissional"
        Dim GValidade As Integer = 12
        Dim GDataDeCriacao As Date = Now.Date
        Dim GDataDeValidade As Date = GDataDeCriacao.AddYears(GValidade)

        Dim ASerieDeDocumento As New SerieDeDocumento(BUSCAR_STRING_DE_CONEXAO)

        Dim ASerieFoiCriada As Boolean = ASerieDeDocumento.ADICIONAR33(DimSerie80, GObservacao, GValidade, GDataDeCriacao, GDataDeValidade, GFormato, GTipo)

        'Entra no if apenas se a série foi criada 


        If ASerieFoiCriada Then
            'Agora chama a classe de tipos de documentos para gerir a inserção de séries em documentos
            Dim ATiposDeDocumento As New TiposDeDocumentos(BUSCAR_STRING_DE_CONEXAO)
            '   FUNCAO PARA ATRIBUIR Uma série a TODOS OS DOCUMENTOS
            Dim TODAS_SERIES_FORAM_ATRIBUIDAS = ATiposDeDocumento.ATRIBUIR_SERIE_A_TODOS_DOCUMENTOS_so_P(DimSerie80)
            If TODAS_SERIES_FORAM_ATRIBUIDAS Then
                Return True
            Else
                MessageBox.Show("Falha AO ATRIBUIR SÉRIE À TODOS DOCUMENTOS")
                Return False
            End If

        Else
            MessageBox.Show("Falha no cadastro das séries")
            Return False
        End If
    End Function
    Private Sub CRIAR_ANO_ECONOMICO()
        Dim GDesignacao As String
        Dim GObservacao As String = "Sem comentário"

        If textoDesignacao.Text <> "" Then
            GDesignacao = textoDesignacao.Text

            If rodapeAccao.Text = "Novo" Then
                ' Implicit conversion, so a non-numeric year text throws here.
                Dim codigo As Integer = textoAno.Text
                Dim VERIFICACAO_023 As Integer = AnoEconomico.ADICIONAR23(codigo)
                ' The year is inserted first, so the update has a row to write the designation
                ' into.
                AnoEconomico.ACTUALIZAR(codigo, GDesignacao)
            Else
                Dim AnoFoiActualizada As Boolean = AnoEconomico.ACTUALIZAR(CInt(textoAno.Text), GDesignacao)

            End If

            ' Reached after a save in either mode; an empty designation keeps the form open
            ' instead.
            Me.Close()
        Else
            MessageBox.Show("Por favor informe o tipo de Hóspede")
        End If
    End Sub


    Private Sub FrmAnoFiscal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BUSCAR_UMA_CATEGORIA()
    End Sub

    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        Me.Close()
    End Sub

    Private Sub botaoGerirBancos_Click(sender As Object, e As EventArgs) Handles botaoGerirBancos.Click
        CRIAR_ANO_ECONOMICO()
    End Sub
End Class

Public Class CriaJsonTESTES

End Class
