Public Class frmNomeArquivo

    Private Sub frmNomeArquivo_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Every close request of the user is cancelled, so the form goes away only through the
        ' toolbar buttons, which Dispose or Hide it; the program's exit is not held up.
        e.Cancel = (e.CloseReason = CloseReason.UserClosing)

    End Sub

    Private Sub frmNomeArquivo_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Rotinas de idiomas
        Call AtualizaRotulos(Me, 5)

    End Sub

    Private Sub btnSpriteSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSpriteSair.Click

        Select Case Me.Tag

            ' With Tag "" the form is destroyed; with "1" it is only hidden, so the instance
            ' survives.
            Case "" : Dispose()

            Case "1"

                txtNomeArquivo.Text = ""
                Me.Hide()
        End Select

    End Sub

    Private Sub btnSpriteSalvar_Click(sender As System.Object, e As System.EventArgs) Handles btnSpriteSalvar.Click

        Dim NomeArq As String
        Dim TextoMB(2) As String

        ' The double quote too, which the KeyPress filter also blocks.
        Dim Proibidos As String = "\/:*?<>|"""


        Select Case Me.Tag

            Case "" ' Abertura Normal

                ' Every occurrence is removed, not only a trailing one: "a.tls.tls" becomes "a".
                NomeArq = Replace(txtNomeArquivo.Text, ".tls", "")
                NomeArq = Replace(NomeArq, ".TLS", "")

                ' Tirando os simbolos proibidos de nomes de arquivos
                For X = 1 To Len(Proibidos)
                    ' KeyPress filters only typed keys, so pasted characters are stripped here.
                    If InStr(NomeArq, Mid(Proibidos, X, 1)) > 0 Then
                        NomeArq = Replace(NomeArq, Mid(Proibidos, X, 1), "")
                    End If
                Next

                ' Arquivos anexo
                NomeArq = CaminhoAppData & NomeArq & ".tls"

                If IO.File.Exists(NomeArq) = True Then

                    ' Arquivo já existe, pergunta se deseja sobrescrever

                    TextoMB(0) = "512" : Call MensagemBusca(TextoMB(0))
                    TextoMB(1) = "513" : Call MensagemBusca(TextoMB(1))
                    TextoMB(2) = "514" : Call MensagemBusca(TextoMB(2))

                    If MsgBox(TextoMB(0) & vbCr & TextoMB(1), vbQuestion + vbYesNo, TextoMB(2)) = vbNo Then Exit Sub

                End If

                ' Created empty (an existing library is overwritten) before the list is reloaded;
                ' the stream is closed at once.
                IO.File.Create(NomeArq).Dispose()

                ' Recarrega lista de arquivos, pois um novo foi criado
                Call ModPrincipal.SpriteLibLista()

                Dispose()

            Case "1" : Me.Hide()

        End Select

    End Sub

    ' Não permite o usuário digitar caracteres proibidos
    Private Sub txtNomeArquivo_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNomeArquivo.KeyPress

        Dim Proibidos As String = "\/:*?<>|"

        If InStr(Proibidos, e.KeyChar) > 0 Or e.KeyChar = Chr(34) Then e.KeyChar = vbNullChar

    End Sub

End Class
