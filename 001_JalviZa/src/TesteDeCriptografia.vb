''' <summary>
''' Windows form that connects five button clicks and its own Load event to handler methods through
''' Handles clauses, so the designer-created controls route their events here.
''' </summary>
Public Class TesteDeCriptografia

    ''' <summary>
    ''' Four connection settings share one line through the colon separator, and Dim at class level
    ''' makes each one a Private field of every form instance.
    ''' </summary>
    Dim Servido80 As String = "localhost" : Dim Banco80 As String = "u000000000_basedados" : Dim User80 As String = "root" : Dim Senha80 As String = ""

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' buscar a licenca
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' botao para actualizar

    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' botao para actualizar 2


    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' buscar licença

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

    End Sub

    Private Sub TesteDeCriptografia_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
