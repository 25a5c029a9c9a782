Imports System.Data.OleDb

''' <summary>
''' Edits the two comments that the invoice prints (Observaca1 / Observaca2 of the sale in
''' rodapeCodigoVendaJalnevan); an empty comment is stored as "Vazio", which the print leaves out.
''' </summary>
Public Class FrmFacturaComentario

    Private Sub FrmFacturaComentario_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Conexao As New OleDbConnection(Navegacao.BUSCAR_STRING_DE_CONEXAO())
        Dim Comando As New OleDbCommand("SELECT Observaca1, Observaca2 FROM tb03VendasMercadoria WHERE CodigoVenda = ?", Conexao)
        Comando.Parameters.AddWithValue("?", rodapeCodigoVendaJalnevan.Text)
        Conexao.Open()
        Dim Leitor As OleDbDataReader = Comando.ExecuteReader()
        If Leitor.Read() Then
            textoObservacao1.Text = If(IsDBNull(Leitor(0)) OrElse Leitor(0).ToString = "Vazio", "", Leitor(0).ToString)
            textoObservacao2.Text = If(IsDBNull(Leitor(1)) OrElse Leitor(1).ToString = "Vazio", "", Leitor(1).ToString)
        End If
        Conexao.Close()
    End Sub

    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        Dim Conexao As New OleDbConnection(Navegacao.BUSCAR_STRING_DE_CONEXAO())
        Dim Comando As New OleDbCommand("UPDATE tb03VendasMercadoria SET Observaca1 = ?, Observaca2 = ? WHERE CodigoVenda = ?", Conexao)
        Comando.Parameters.AddWithValue("?", If(Trim(textoObservacao1.Text) = "", "Vazio", textoObservacao1.Text))
        Comando.Parameters.AddWithValue("?", If(Trim(textoObservacao2.Text) = "", "Vazio", textoObservacao2.Text))
        Comando.Parameters.AddWithValue("?", rodapeCodigoVendaJalnevan.Text)
        Conexao.Open()
        Comando.ExecuteReader()
        Conexao.Close()
        Me.Close()
    End Sub

    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        Me.Close()
    End Sub
End Class
