''' <summary>
''' Builds one SPRITE command line from a sprite the user picks in a grid of captured sprites and a
''' colour picked in a palette, then inserts it into the active text tab. Each item of
''' lstSpriteCaptura is a text record: characters 65 to 128 are tested for any non-zero digit, and
''' characters 130 and 131 hold a two-digit colour number. The icon click stores the chosen index at
''' the end of picSpriteEscolhaIcones.Tag. A colour click then writes the colour into that item and
''' into picSpriteEscolhaCor.Tag. OK needs both a selection and a non-empty list.
''' </summary>
Public Class frmSpriteEscolha

    Private Sub frmSpriteEscolha_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Private Sub frmSpriteEscolha_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Every close request is cancelled, so the close box does not end the form; the buttons
        ' call Dispose instead.
        e.Cancel = True
    End Sub

    Private Sub frmSpriteEscolha_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        AtualizaRotulos(Me, 4)

        ' Index 1 makes OK add " +ZOOMY2", because OK tests SelectedIndex minus one; index 0 adds
        ' no Y zoom.
        cmbSpriteYSize.SelectedIndex = 1
        cmbSpriteNumero.SelectedIndex = 0

    End Sub

    Private Sub btnMenuSpriteEscolhaCancela_Click(sender As Object, e As EventArgs) Handles btnMenuSpriteEscolhaCancela.Click
        Dispose()
    End Sub


    Private Sub btnMenuSpriteEscolhaOk_Click(sender As Object, e As EventArgs) Handles btnMenuSpriteEscolhaOk.Click

        ' Nothing happens until an icon is selected and the list has items.
        If Trim(picSpriteEscolhaIcones.Tag) = "" Or lstSpriteCaptura.Items.Count = 0 Then
        Else

            'define variaveis
            Dim vetCorHead() As String = Split("0;0", ";")
            Dim vetCorDados() As String = Split(picSpriteEscolhaIcones.Tag, ";")
            Dim AuxCor As Integer = picSpriteEscolhaCor.Tag
            Dim NomeCor
            Dim Pincel
            Dim CorSprite
            Dim ValProc As Integer
            Dim i As Integer
            Dim AuxLinha As String

            'define a cor
            DefineCor(AuxCor, NomeCor, Pincel, CorSprite)

            'monta as linhas de cor
            ValProc = CInt(vetCorDados(2))
            ' ValProc starts at the selected index and gains one for each item from 0 through it
            ' whose second 64 characters hold a non-zero digit; selecting index 2 with only item 1
            ' filled there gives 3, written as SPR03.
            For i = 0 To CInt(vetCorDados(2))
                If Replace(Mid(lstSpriteCaptura.Items(i), 65, 64), "0", "") <> "" Then ValProc = ValProc + 1
            Next i

            'monta a primeira linha de comando
            AuxLinha = "SPRITE " & cmbSpriteNumero.Text & ", " & ((CInt(vetCorHead(0)) \ 24) + 1) * 8
            If chkSpriteXInteraction.Checked = True Then AuxLinha = AuxLinha & " +HIT"
            If chkSpriteXVisibility.Checked = True Then AuxLinha = AuxLinha & " +VISIBLE"
            If chkSpriteXDoubleX.Checked = True Then AuxLinha = AuxLinha & " +ZOOMX2"

            AuxLinha = AuxLinha & ", " & ((CInt(vetCorHead(1)) \ 24) + 1) * 8
            Select Case cmbSpriteYSize.SelectedIndex - 1
                Case 0
                    AuxLinha = AuxLinha & " +ZOOMY2"
                Case 1
                    AuxLinha = AuxLinha & " +ZOOMY4"
                Case 2
                    AuxLinha = AuxLinha & " +ZOOMY8"
            End Select
            If chkSpriteY16line.Checked = True Then AuxLinha = AuxLinha & " +DOUBLEY"

            If chkSpriteYFlipX.Checked = True Then AuxLinha = AuxLinha & " +FLIPX"
            If chkSpriteYFlipY.Checked = True Then AuxLinha = AuxLinha & " +FLIPY"

            AuxLinha = AuxLinha & ", SPR" & Format(ValProc, "00") & NomeCor

            If chkSpriteOutrosStack.Checked = True Then AuxLinha = AuxLinha & " +CS_ADVANCE"

            'joga na aba de texto ativa
            Dim DestinoFastColoredTxtBox
            ' The target box comes back through the argument and receives the line at its caret.
            Call EncontraCaixaTxtAtual(DestinoFastColoredTxtBox)
            DestinoFastColoredTxtBox.InsertText(AuxLinha & vbCrLf)

            frmPrincipal.tabGeral.SelectedIndex = 0

            Dispose()

        End If

    End Sub

    ''' <summary>
    ''' Maps the four size choices to the Tag values 1, 3, 6 and 12.
    ''' </summary>
    Private Sub cmbSpriteYSize_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSpriteYSize.SelectedIndexChanged
        With cmbSpriteYSize
            Select Case .SelectedIndex
                Case 0
                    .Tag = "1"
                Case 1
                    .Tag = "3"
                Case 2
                    .Tag = "6"
                Case 3
                    .Tag = "12"
            End Select
        End With
    End Sub

    Private Sub picSpriteEscolhaCor_MouseDown(sender As Object, e As MouseEventArgs) Handles picSpriteEscolhaCor.MouseDown

        If picSpriteEscolhaIcones.Tag = "" Then
            Exit Sub
        End If

        Dim AuxX As Integer
        Dim AuxY As Integer
        Dim AuxIcone As Integer
        ' Palette cells are 20 pixels, 8 per row: a click at (45, 30) gives column 2, row offset
        ' 8, colour 10.
        AuxX = e.X \ 20
        AuxY = (e.Y \ 20) * 8
        ' The text after the last ";" of the stamp is the selected item index.
        AuxIcone = Val(Strings.Right(picSpriteEscolhaIcones.Tag, Len(picSpriteEscolhaIcones.Tag) - InStrRev(picSpriteEscolhaIcones.Tag, ";")))
        picSpriteEscolhaCor.Tag = AuxX + AuxY
        With lstSpriteCaptura
            ' Keeps the first 129 characters, puts the two-digit colour in characters 130 and 131
            ' and keeps the rest.
            .Items(AuxIcone) = Strings.Left(.Items(AuxIcone), 129) & Format(picSpriteEscolhaCor.Tag, "00") & Strings.Right(.Items(AuxIcone), Len(.Items(AuxIcone)) - 131)
        End With

        SpriteEscolhaDesenha()
        SpriteEscolhaIconeCursor()

    End Sub

    Private Sub picSpriteEscolhaIcones_MouseDown(sender As Object, e As MouseEventArgs) Handles picSpriteEscolhaIcones.MouseDown

        Dim i As Integer
        Dim PassoIcones As Integer = 54
        Dim X As Integer = e.X \ PassoIcones
        Dim Y As Integer = e.Y \ PassoIcones
        ' Cells are 54 pixels: a 540-pixel-wide box has 10 columns, so a click at (120, 60)
        ' selects item 12.
        i = (Y * (picSpriteEscolhaIcones.Width \ PassoIcones)) + X

        ' Clicks past the last captured item are ignored.
        If i >= lstSpriteCaptura.Items.Count Then
            Exit Sub
        End If

        'carimbo
        picSpriteEscolhaIcones.Tag = X & ";" & Y & ";" & i & ";" & X & ";" & Y & ";" & i
        SpriteEscolhaIconeCursor()

        ' The 16-line option follows whether the item's second 64 characters hold any non-zero
        ' digit.
        If Replace(Mid(lstSpriteCaptura.Items(i), 65, 64), "0", "") <> "" Then
            chkSpriteY16line.Checked = True
        Else
            chkSpriteY16line.Checked = False
        End If

    End Sub

    Private Sub picSpriteEscolhaIcones_MouseWheel(sender As Object, e As MouseEventArgs) Handles picSpriteEscolhaIcones.MouseWheel
        If lstSpriteCaptura.Items.Count > 0 Then
            SpriteEscolhaIconeCursor()
        End If
    End Sub

End Class
