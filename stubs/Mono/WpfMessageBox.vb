' Stand-in for WPF's System.Windows.MessageBox (PresentationFramework is not in Mono): it shows the
' text in a Windows Forms message box.
Namespace Global.System.Windows

    Friend NotInheritable Class MessageBox
        Private Sub New()
        End Sub

        Public Shared Sub Show(messageBoxText As String)
            Forms.MessageBox.Show(messageBoxText)
        End Sub
    End Class
End Namespace
