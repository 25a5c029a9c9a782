''' <summary>
''' Keeps argument order and skips blanks. Example: ("923", "Vazio", " ") gives "923", and ("1",
''' "2", "3") gives "1 / 2 / 3".
''' </summary>
Public Class Formatar

    ''' <summary>
    ''' Monta o cabecalho com a informação de três telefoes
    ''' </summary>

    Public Shared Function TELEFONES_PARA_CABECALHO(ByVal Tel1 As String, ByVal Tel2 As String, ByVal Tel3 As String) As String
        ' 1. Cria uma lista para armazenar apenas os números válidos
        Dim listaTel As New List(Of String)

        ' 2. Adiciona apenas se não estiverem vazios e forem diferentes de "Vazio"
        If Not String.IsNullOrWhiteSpace(Tel1) AndAlso Tel1 <> "Vazio" Then listaTel.Add(Tel1)
        ' The "Vazio" test is exact: it is case-sensitive and the value is not trimmed first.
        If Not String.IsNullOrWhiteSpace(Tel2) AndAlso Tel2 <> "Vazio" Then listaTel.Add(Tel2)
        If Not String.IsNullOrWhiteSpace(Tel3) AndAlso Tel3 <> "Vazio" Then listaTel.Add(Tel3)

        ' 3. Junta os números encontrados com " / "
        ' Se todos forem "Vazio", o resultado será uma String vazia ""
        Return String.Join(" / ", listaTel)
    End Function
End Class
