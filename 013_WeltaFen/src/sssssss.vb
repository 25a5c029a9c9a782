''' <summary>
''' Refreshes the form's report viewer on load so the report renders.
''' </summary>
Public Class sssssss

    Private Sub sssssss_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.ReportViewer1.RefreshReport()
    End Sub
End Class
