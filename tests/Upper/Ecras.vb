Imports System.Reflection
Imports System.Windows.Forms

' Helpers of the screen tests: a screen driven as a user drives it, and reads of the test database.
Public Module Ecras
    ''' <summary>
    ''' Clicks the named control of the screen; the message boxes that the click opens are closed
    ''' as soon as they show, so that their modal loops return.
    ''' </summary>
    Public Sub CLICAR(Ecra As Form, NomeDoControlo As String)
        Dim Controlo = Ecra.Controls.Find(NomeDoControlo, True).Single()
        FECHAR_DIALOGOS(Sub() GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Controlo, {EventArgs.Empty}))
    End Sub

    ''' <summary>
    ''' Runs Accao50; the screens and message boxes that open meanwhile are closed as soon as they
    ''' show, so that their modal loops return. Tratar50, when given, sees each of them first, and
    ''' one that it answers True for is left open (it drives that screen itself).
    ''' </summary>
    Public Sub FECHAR_DIALOGOS(Accao50 As Action, Optional Tratar50 As Func(Of Form, Boolean) = Nothing)
        Dim Abertas As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form))
        Using Vigia As New Timer With {.Interval = 100}
            AddHandler Vigia.Tick, Sub()
                                       For Each Dialogo In Application.OpenForms.Cast(Of Form).Where(Function(f) Not Abertas.Contains(f)).ToList()
                                           If Tratar50 Is Nothing OrElse Not Tratar50(Dialogo) Then Dialogo.Close()
                                       Next
                                   End Sub
            Vigia.Start()
            Accao50()
        End Using
    End Sub

    ''' <summary>
    ''' What sqlite3 prints for the query on the test database: one line a row, columns split by "|".
    ''' </summary>
    Public Function LER(St50 As String, Sql50 As String) As String
        Dim Ficheiro = Text.RegularExpressions.Regex.Match(St50, "Data Source='([^']*)'").Groups(1).Value
        Dim Processo = Process.Start(New ProcessStartInfo("sqlite3", """" & Ficheiro & """ """ & Sql50 & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim Saida = Processo.StandardOutput.ReadToEnd()
        Processo.WaitForExit()
        Return Saida.Trim()
    End Function
End Module
