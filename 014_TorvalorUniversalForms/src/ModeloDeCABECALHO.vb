''' <summary>
''' Builds a multi-line company header from the fields of a Parametros1 object created from St50,
''' with the layout picked by a model letter. Both functions follow the same steps and currently
''' give the same text for A, B or C. Any other letter shows a warning and returns a row of dashes
''' instead.
''' </summary>
Public Class ModeloDeCABECALHO
    Public Shared Function CRIAR_CABECALHO_A4(ByVal St50 As String, ByVal Modelo50 As String) As String
        Dim St5 As String = "" 'Retorna o Cabeçalho 


        ' Parametros1 is built from St50 on every call, before the model letter is checked, so it
        ' is built even when the letter is invalid.
        Dim parameter1 As Parametros1 = New Parametros1(St50)

        Dim linha1 As String = ""
        Dim linha2 As String = ""
        Dim linha3 As String = ""

        Dim Cabecalho As String = ""

        ' UCase makes the match case-insensitive, so "a" takes the same branch as "A".
        If UCase(Modelo50) = "A" Then
            ' Pieces are joined with vbCrLf into five lines (NIF, ENDEREÇO, EMAIL, TELEFONE, then
            ' "Provincia - Country_Name"), with no line break after the last line.
            linha1 = "NIF: " & parameter1.Contribuinte & vbCrLf & "ENDEREÇO: " & parameter1.Endereco & vbCrLf
            linha2 = "EMAIL: " & parameter1.Email & vbCrLf & "TELEFONE: " & parameter1.Telefones & vbCrLf
            linha3 = parameter1.Provincia & " - " & parameter1.Country_Name
            Cabecalho = linha1 + linha2 + linha3

        ElseIf UCase(Modelo50) = "B" Then
            linha1 = "NIF: " & parameter1.Contribuinte & vbCrLf & "ENDEREÇO: " & parameter1.Endereco & vbCrLf
            linha2 = "EMAIL: " & parameter1.Email & vbCrLf & "TELEFONE: " & parameter1.Telefones & vbCrLf
            linha3 = parameter1.Provincia & " - " & parameter1.Country_Name

            Cabecalho = linha1 + linha2 + linha3

        ElseIf UCase(Modelo50) = "C" Then
            linha1 = "NIF: " & parameter1.Contribuinte & vbCrLf & "ENDEREÇO: " & parameter1.Endereco & vbCrLf
            linha2 = "EMAIL: " & parameter1.Email & vbCrLf & "TELEFONE: " & parameter1.Telefones & vbCrLf
            linha3 = parameter1.Provincia & " - " & parameter1.Country_Name
            Cabecalho = linha1 + linha2 + linha3

        Else
            ' The message box is modal and blocks the caller until the user closes it. The
            ' function then returns the dashes rather than throwing, so callers always get a
            ' string back.
            MessageBox.Show("O modelo de cabeçalho escolhido é inválido!")
            Cabecalho = "---------"
        End If

        St5 = Cabecalho

        Return St5



    End Function
    Public Shared Function CRIAR_CABECALHO_PEQUENO(ByVal St50 As String, ByVal Modelo50 As String) As String
        Dim St5 As String = "" 'Retorna o Cabeçalho 


        Dim parameter1 As Parametros1 = New Parametros1(St50)

        Dim linha1 As String = ""
        Dim linha2 As String = ""
        Dim linha3 As String = ""

        Dim Cabecalho As String = ""

        ' Accepts the same letters as CRIAR_CABECALHO_A4, and each branch builds the same five
        ' lines.
        If UCase(Modelo50) = "A" Then
            linha1 = "NIF: " & parameter1.Contribuinte & vbCrLf & "ENDEREÇO: " & parameter1.Endereco & vbCrLf
            linha2 = "EMAIL: " & parameter1.Email & vbCrLf & "TELEFONE: " & parameter1.Telefones & vbCrLf
            linha3 = parameter1.Provincia & " - " & parameter1.Country_Name
            Cabecalho = linha1 + linha2 + linha3

        ElseIf UCase(Modelo50) = "B" Then
            linha1 = "NIF: " & parameter1.Contribuinte & vbCrLf & "ENDEREÇO: " & parameter1.Endereco & vbCrLf
            linha2 = "EMAIL: " & parameter1.Email & vbCrLf & "TELEFONE: " & parameter1.Telefones & vbCrLf
            linha3 = parameter1.Provincia & " - " & parameter1.Country_Name

            Cabecalho = linha1 + linha2 + linha3

        ElseIf UCase(Modelo50) = "C" Then
            linha1 = "NIF: " & parameter1.Contribuinte & vbCrLf & "ENDEREÇO: " & parameter1.Endereco & vbCrLf
            linha2 = "EMAIL: " & parameter1.Email & vbCrLf & "TELEFONE: " & parameter1.Telefones & vbCrLf
            linha3 = parameter1.Provincia & " - " & parameter1.Country_Name
            Cabecalho = linha1 + linha2 + linha3

        Else
            ' An unknown letter gives the same warning and the same "---------" result as in
            ' CRIAR_CABECALHO_A4.
            MessageBox.Show("O modelo de cabeçalho escolhido é inválido!")
            Cabecalho = "---------"
        End If

        St5 = Cabecalho

        Return St5



    End Function
End Class
