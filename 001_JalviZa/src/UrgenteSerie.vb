' Widens CodigoSerieAplicacao in tb100TiposDocAGT to TEXT(200) while keeping its foreign key to
' tb100SerieDeDocumentos.CodigoSerie. The key is dropped first, the column altered, then the key
' recreated, all on one connection in that order. The constraint may exist under either of two
' names, so the second name is tried when dropping the first fails. Returns True when the alter
' and re-add succeed; otherwise shows a notice and returns False.
Imports System.Data.OleDb

Public Class UrgenteSerie

    Public Shared Function ALTERAR_TAMANHO_SERIE_APLICACAO_PERSONALIZADO(ByVal St50 As String) As Boolean

        Try
            Using cn As OleDbConnection = New OleDbConnection(St50)
                cn.Open()

                Try
                    Dim st2 As String = "ALTER TABLE tb100TiposDocAGT DROP CONSTRAINT [tb100SerieDeDocumentostb100TiposDocAGT]"
                    Using cmm As OleDbCommand = New OleDbCommand(st2, cn)
                        cmm.ExecuteNonQuery()
                    End Using

                Catch ex As Exception
                    Try

                        Dim st2 As String = "ALTER TABLE tb100TiposDocAGT DROP CONSTRAINT [tb00SerieDeDocumentostb00TiposDocAGT]"
                        Using cmm As OleDbCommand = New OleDbCommand(st2, cn)
                            cmm.ExecuteNonQuery()
                        End Using

                    Catch ex2 As Exception
                        ' Even when both drops fail, execution still continues to the column
                        ' change below.
                        MessageBox.Show("FALHA AO DESFAZER A LIGAÇÃO DAS SÉRIES: " & vbNewLine & ex2.Message)
                    End Try

                End Try

                Dim st3 As String = "ALTER TABLE tb100TiposDocAGT ALTER COLUMN CodigoSerieAplicacao TEXT(200)"
                Using cmm As OleDbCommand = New OleDbCommand(st3, cn)
                    cmm.ExecuteNonQuery()
                End Using


                ' The key is always recreated under the tb100 name, so a later run succeeds with
                ' the first drop attempt.
                Dim st4 As String = "ALTER TABLE tb100TiposDocAGT ADD CONSTRAINT [tb100SerieDeDocumentostb100TiposDocAGT] FOREIGN KEY (CodigoSerieAplicacao) REFERENCES tb100SerieDeDocumentos(CodigoSerie)"
                Using cmm As OleDbCommand = New OleDbCommand(st4, cn)
                    cmm.ExecuteNonQuery()
                End Using

            End Using

            Return True

        Catch ex As Exception
            Dim text As String = "Não foi possível corrigir o problema das séries"
            MessageBox.Show(text, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try

    End Function


End Class
