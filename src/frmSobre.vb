''' <summary>
''' On load, the form hands itself to AtualizaRotulos; clicking btnSobre disposes it.
''' </summary>
Public Class frmSobre

    Private Sub frmSobre_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AtualizaRotulos(Me, 6)
    End Sub

    Private Sub btnSobre_Click(sender As Object, e As EventArgs) Handles btnSobre.Click
        ' Once disposed, this instance cannot be shown again.
        Dispose()
    End Sub

End Class
