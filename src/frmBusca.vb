Public Class frmBusca
    Private Sub frmBusca_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing from the title bar is always cancelled and only flashes the cancel button red
        ' for about a tenth of a second; the dialog goes away only through Dispose. The
        ' program's exit is not held up. Timer goes back to 0 at midnight, which also ends the
        ' wait (the Single start may be rounded a little past Timer).
        If e.CloseReason <> CloseReason.UserClosing Then Exit Sub
        e.Cancel = True
        Dim sngTempo As Single
        sngTempo = Microsoft.VisualBasic.DateAndTime.Timer
        menBotoesBuscaCancela.BackColor = Color.Tomato
        Do Until Microsoft.VisualBasic.DateAndTime.Timer >= sngTempo + 0.1 Or Microsoft.VisualBasic.DateAndTime.Timer < sngTempo - 0.1
            Application.DoEvents()
        Loop
        menBotoesBuscaCancela.BackColor = Color.Gainsboro
    End Sub
    Private Sub frmBusca_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call AtualizaRotulos(Me, 9)
    End Sub
    Private Sub menBotoesBuscaCancela_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menBotoesBuscaCancela.Click
        Me.Dispose()
        ' Under Mono a dialog that ends by Dispose leaves the window below it disabled.
        frmDebug.Enabled = True
    End Sub
    Private Sub menBotoesBuscaOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menBotoesBuscaOk.Click
        If Trim(txtBusca.Text) = "" Then Exit Sub
        With frmDebug
            ' Tag holds the search position between clicks; once it passes the last item, the
            ' search starts over.
            If CSng(txtBusca.Tag) >= .lstExecutar.Items.Count Then
                txtBusca.Tag = 0
            End If
            Dim I As Single
            Dim blnAchou As Boolean
            For I = CSng(txtBusca.Tag) To .lstExecutar.Items.Count - 1
                ' The match is case-insensitive and may fall anywhere within the item text.
                If InStr(LCase(.lstExecutar.Items(I)), LCase(txtBusca.Text)) > 0 Then
                    .lstExecutar.SelectedIndex = I
                    txtBusca.Tag = I + 1
                    blnAchou = True
                    Exit For
                End If
            Next I
            If Not blnAchou Then
                Dim Mensagem As String
                Mensagem = "559"
                MensagemBusca(Mensagem)
                MsgBox(Mensagem, MsgBoxStyle.Information, "")
                txtBusca.Tag = 0
            End If
        End With
    End Sub
    Private Sub txtBusca_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBusca.KeyUp
        If e.KeyCode = Keys.Enter And Not Trim(txtBusca.Text) = "" Then
            Call menBotoesBuscaOk.PerformClick()
        End If
        If e.KeyCode = Keys.Escape Then
            Call menBotoesBuscaCancela.PerformClick()
        End If
    End Sub
End Class
