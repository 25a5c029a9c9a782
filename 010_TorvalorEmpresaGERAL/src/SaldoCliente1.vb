' Loads one customer's most recent statement entry into balance properties. The constructor first
' asks MovimentoDoCliente whether the customer has any entry. If so, it reads the entry with the
' highest Numeracao from tb01MovimentosDoCliente; otherwise every figure is 0.
Imports System.Data.OleDb

Public Class SaldoCliente1

    Public Property ValorMovimento As Double
    Public Property SaldoInical As Double
    Public Property SaldoDoMovimento As Double
    Public Property SaldoFinal As Double
    Public Property DebitoDoMovimento As Double
    Public Property CreditoDoMovimento As Double
    Private Property String_de_conexao As String

#Region "ALGORITMO PARA MOSTRAR O SALDO DO MOVIMENTO"


    ''' <summary>
    ''' All work happens at construction, and String_de_conexao is set only when the customer has
    ''' entries.
    ''' </summary>
    Public Sub New(ByVal String_de_conexao50 As String, ByVal CodigoCliente50 As String)

        Dim MovimentoDoCliente As New MovimentoDoCliente(String_de_conexao50, "Cliente")
        Dim EXISTE_ALGUM_MOVIMENTO_DESTE_CLIENTE As Boolean = MovimentoDoCliente.EXISTE_ALGUM_MOVIMENTO_DESTE_CLIENTE(CodigoCliente50)

        If EXISTE_ALGUM_MOVIMENTO_DESTE_CLIENTE Then

            String_de_conexao = String_de_conexao50

            Using OleDbConnection As New OleDbConnection
            Dim OleDbCommand As New OleDbCommand
            OleDbConnection.ConnectionString = String_de_conexao
            OleDbConnection.Open()

            Dim OleDbDataReader As OleDbDataReader
            Dim Sql As String
            Dim ParteSQL_SELECT As String = "ValorMovimento, SaldoInicial, SaldoFinal, ValorDebito, ValorCredito, SaldoDoMovimento"
            ' Sorting by Numeracao descending and reading a single row picks the entry with the
            ' highest Numeracao.
            Dim ParteSQL_ORDER_BY As String = " ORDER BY Numeracao DESC"
            Dim ParteSQL_WHERE As String = " WHERE CodigoCliente = ?"
            Sql = "SELECT " & ParteSQL_SELECT & " FROM tb01MovimentosDoCliente" & ParteSQL_WHERE & ParteSQL_ORDER_BY & ""
            OleDbCommand.CommandText = Sql
            OleDbCommand.CommandType = CommandType.Text
            OleDbCommand.Parameters.AddWithValue("@CodigoCliente", If(CodigoCliente50, ""))
            OleDbCommand.Connection = OleDbConnection
            OleDbDataReader = OleDbCommand.ExecuteReader

            ' The result of Read is not checked; the existence check above is what guarantees a
            ' row.
            OleDbDataReader.Read()
            ' Columns are read by position in SELECT order, so index 2 is SaldoFinal and 5 is
            ' SaldoDoMovimento, and reordering the column list changes what each variable gets. A
            ' null in any of these columns cannot convert to Double.
            Dim Pv1 As Double = OleDbDataReader(0)
            Dim Pv2 As Double = OleDbDataReader(1)
            Dim Pv3 As Double = OleDbDataReader(2)
            Dim DebitoDoMovimento1 As Double = OleDbDataReader(3)
            Dim CreditoDoMovimento1 As Double = OleDbDataReader(4)
            Dim SaldoDoMovimento1 As Double = OleDbDataReader(5)
            OleDbConnection.Close()

            Me.ValorMovimento = Pv1
            Me.SaldoInical = Pv2
            Me.SaldoDoMovimento = SaldoDoMovimento1
            Me.SaldoFinal = Pv3
            Me.DebitoDoMovimento = DebitoDoMovimento1
            Me.CreditoDoMovimento = CreditoDoMovimento1
            End Using

        Else

            ' A customer with no entries gets 0 for every balance.
            Me.ValorMovimento = 0
            Me.SaldoInical = 0
            Me.SaldoDoMovimento = 0
            Me.SaldoFinal = 0
            Me.DebitoDoMovimento = 0
            Me.CreditoDoMovimento = 0

        End If

    End Sub
#End Region

End Class
