Public Class frmTelaTamanho

    ' The size comes from the designer (20 x 12) or from the caller, which fills both boxes
    ' and marks their Tag "1" before ShowDialog; Load leaves the values alone.
    Private Sub frmTelaTamanho_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AtualizaRotulos(Me, 7)
    End Sub

    ' Tag "X" tells the caller the size was not confirmed: Cancel and the close box both
    ' end here. The form is only closed, not disposed, so the caller can still read it.
    Private Sub frmTelaTamanho_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Me.DialogResult <> DialogResult.OK Then Me.Tag = "X"
    End Sub

    Private Sub btnTelaTamanhoOk_Click(sender As Object, e As EventArgs) Handles btnTelaTamanhoOk.Click
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnTelaTamanhoCancela_Click(sender As Object, e As EventArgs) Handles btnTelaTamanhoCancela.Click
        Me.Close()
    End Sub

End Class
