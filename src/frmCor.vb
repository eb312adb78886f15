Public Class frmCor

    Private Sub frmCor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AtualizaRotulos(Me, 8)
        CorMostra(picCorDeAtual)
        CorMostra(picCorParaAtual)
    End Sub

    ' The swatch's Tag holds the palette index; its BackColor shows that colour.
    Private Sub CorMostra(ByVal Amostra As PictureBox)
        Dim Nome As String = ""
        Dim Pincel As Brush
        Dim Cor As Color
        DefineCor(CInt(Amostra.Tag), Nome, Pincel, Cor)
        Amostra.BackColor = Cor
    End Sub

    ' 8x2 palette of 20-px cells: index = column + row * 8, as on picSpriteCor.
    Private Sub picCor_MouseDown(sender As Object, e As MouseEventArgs) Handles picCorDe.MouseDown, picCorPara.MouseDown
        Dim Amostra As PictureBox = IIf(sender Is picCorDe, picCorDeAtual, picCorParaAtual)
        If e.X >= 160 Or e.Y >= 40 Then Exit Sub
        Amostra.Tag = (e.X \ 20) + (e.Y \ 20) * 8
        CorMostra(Amostra)
    End Sub

    Private Sub btnCorCancela_Click(sender As Object, e As EventArgs) Handles btnCorCancela.Click
        Dispose()
    End Sub

    ''' <summary>
    ''' Every cell of the current map is 4 characters: foreground (CW) and background (CQ) as
    ''' hex digits, then the card. The chosen colour is replaced in the checked positions; as in
    ''' the colour picker, a cell may not end with both colours above 7, so such a cell is kept.
    ''' </summary>
    Private Sub btnCorOk_Click(sender As Object, e As EventArgs) Handles btnCorOk.Click
        Dim De As String = Hex(picCorDeAtual.Tag)
        Dim Para As String = Hex(picCorParaAtual.Tag)
        Dim Tela As String, Original As String
        Dim Frente As String, Fundo As String
        Dim Pos As Integer

        With frmPrincipal
            If .cmbTelaNome.SelectedIndex = -1 Then Dispose() : Exit Sub
            Original = .lstTela.Items(.cmbTelaNome.SelectedIndex)
            Tela = Original
            For Pos = 1 To InStr(Tela, ";") - 1 Step 4
                Frente = UCase(Mid(Tela, Pos, 1))
                Fundo = UCase(Mid(Tela, Pos + 1, 1))
                If chkCorFrente.Checked And Frente = De Then Frente = Para
                If chkCorFundo.Checked And Fundo = De Then Fundo = Para
                If Not (Val("&H" & Frente) > 7 And Val("&H" & Fundo) > 7) Then Mid(Tela, Pos, 2) = Frente & Fundo
            Next
            If Tela <> Original Then
                .lstTela.Items(.cmbTelaNome.SelectedIndex) = Tela
                TelaDesenha()
                AtualizaStatusProjeto()
            End If
        End With
        Dispose()
    End Sub

End Class
