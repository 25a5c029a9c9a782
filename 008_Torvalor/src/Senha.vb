' Scores a password in the constructor and exposes the outcome as public properties: an acceptance
' flag, a strength label, a colour and the figures behind the score. An empty string, or one
' rejected by Validar.Nao_existem_Caracteres_estranhos, gets zeroed figures and a fixed label.
' Otherwise each letter, digit, whitespace, '-' or '_' marks its class as present, and the
' weighted classes form a diversity value. Diversity times length gives the total, which a
' descending threshold ladder maps to a label.
Imports System.Drawing

Public Class Senha

    Public Property E_SENHA_ACCEITAVEL As Boolean
    Public Property tEXTO_SE_EH_FORTE_OU_NAO As String
    Public Property Comprimento As Integer
    Public Property Diversidade As Integer
    Public Property Totalidade As Integer
    Public Property Cor_da_Senha As Color


    ''' <summary>
    ''' Senha50 must not be Nothing, because its Length is read before any other check.
    ''' </summary>
    Public Sub New(ByVal Senha50 As String)

        'Se a Senha tiver mais de 0 caracteres
        If Senha50.Length > 0 Then

            'Se a senha não tiver caracteres estranhos
            If Validar.Nao_existem_Caracteres_estranhos(Senha50) = True Then

                'DECLARA E INICIALIZA AS VARIAVEIS NECESSÁRIAS
                Dim Diversidade_Senha, Comprimento_Senha, Totalidade_Senha As Integer
                Dim LETRAS, NUMEROS, ESPACOS, SIMBOLOS As Integer
                ' These are presence flags, not counts. Letters and digits weigh 1, while
                ' whitespace and '-' or '_' weigh 2, so diversity ranges from 0 to 6. The LETRAS
                ' to SIMBOLOS tallies do not enter the score.
                Dim Lt, Nm, Ps, Sb As Integer
                Lt = 0
                Nm = 0
                Ps = 0
                Sb = 0
                Diversidade_Senha = 0
                LETRAS = 0
                NUMEROS = 0
                ESPACOS = 0
                SIMBOLOS = 0

                'ANALISAR OS CARACTERES
                For Each Caracter As Char In Senha50

                    'SE EXISTIR LETRAS
                    If Char.IsLetter(Caracter) Then
                        LETRAS = LETRAS + 1
                        Lt = 1
                    ElseIf Char.IsNumber(Caracter) Then
                        NUMEROS = NUMEROS + 1
                        Nm = 1
                    ElseIf Char.IsWhiteSpace(Caracter) Then
                        ESPACOS = ESPACOS + 1
                        Ps = 2

                        'SE EXISTIR SÍMBOLOS
                    ElseIf Caracter = "-" Or Caracter = "_" Then
                        SIMBOLOS = SIMBOLOS + 1
                        Sb = 2

                    End If
                Next

                'CALCULAR A DIVERSIDADE DOS CARACTERES
                Diversidade_Senha = Lt + Nm + Ps + Sb

                'CALCULAR O COMPRIMENTO DA SENHA
                Comprimento_Senha = Senha50.Length

                'CALCULAR A TOTALIDADE
                Totalidade_Senha = Diversidade_Senha * Comprimento_Senha

                Diversidade = Diversidade_Senha
                Comprimento = Comprimento_Senha
                ' Cases below are tried top-down and the first match wins, so the thresholds must
                ' stay descending. For example, "abc12" gives diversity 2 and length 5, so the
                ' total is 10, which is above 9 and lands in "Média".
                Totalidade = Totalidade_Senha

                'DEFINE O TEXTO PARA O NIVEL DE SEGURANÇA DA SENHA

                'CASO CONDIÇÃO 
                Select Case Totalidade_Senha

                    'SENHA MUITO FORTE
                    Case Is > 20
                        E_SENHA_ACCEITAVEL = True
                        tEXTO_SE_EH_FORTE_OU_NAO = "Muito Forte"
                        Cor_da_Senha = Color.Red

                        ' SENHA FORTE
                    Case Is > 14
                        E_SENHA_ACCEITAVEL = True
                        tEXTO_SE_EH_FORTE_OU_NAO = "Forte"
                        Cor_da_Senha = Color.Red

                        ' SENHA MEDIA 
                    Case Is > 9
                        E_SENHA_ACCEITAVEL = True
                        tEXTO_SE_EH_FORTE_OU_NAO = "Média"
                        Cor_da_Senha = Color.Red

                        ' SENHA FRACA
                    Case Is > 5
                        E_SENHA_ACCEITAVEL = True
                        tEXTO_SE_EH_FORTE_OU_NAO = "Fraca"
                        Cor_da_Senha = Color.Red

                        ' SENHA MUITO FRACA
                    Case Is >= 1
                        ' Every band sets acceptance to True and the same colour, so only the
                        ' label tells the bands apart.
                        E_SENHA_ACCEITAVEL = True
                        tEXTO_SE_EH_FORTE_OU_NAO = "Muito Fraca"
                        Cor_da_Senha = Color.Red

                    ' Since the length is above zero here, this is reached only when no character
                    ' falls into the four classes, which makes diversity and the total 0.
                    Case Else
                        E_SENHA_ACCEITAVEL = True
                        tEXTO_SE_EH_FORTE_OU_NAO = "Vazio"
                        Cor_da_Senha = Color.Red

                End Select

            Else
                ' Reached when Validar rejects the string; "Inválida" with acceptance False marks
                ' this case.
                Diversidade = 0
                Comprimento = 0
                Totalidade = 0
                E_SENHA_ACCEITAVEL = False
                tEXTO_SE_EH_FORTE_OU_NAO = "Inválida"
                Cor_da_Senha = Color.Red

            End If

        Else
            ' The empty string shares the "Vazio" label with the zero-total case, but here
            ' acceptance is False.
            Diversidade = 0
            Comprimento = 0
            Totalidade = 0
            E_SENHA_ACCEITAVEL = False
            tEXTO_SE_EH_FORTE_OU_NAO = "Vazio"
            Cor_da_Senha = Color.Red

        End If

    End Sub

End Class
