' Editing tools for the sprite list, where each lstSpriteCaptura entry starts with 128 '0'/'1'
' cells (16 rows of 8), followed by ';' fields: a two-digit colour, a constant read at character
' 133, and the tab name last. Every handler first finds the current icon with
' EncontraPicIconeAtual and reads its Tag. That Tag has six ';' fields: a grid column (0 to 7) and
' row, the first selected list index, a second column and row, and the last selected index. Cell
' tools (shift, flip, rotate, invert) act on the last selected index, rewrite the string with Mid
' and redraw with SpriteDesenha. List tools (move, delete, duplicate, add) change lstSpriteCaptura
' itself, refresh icons, screen constants and project status, and set SpriteAlterado.
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shifts each of the 16 rows one cell to the right, with column 8 wrapping round to column 1,
    ''' so row '10000001' becomes '11000000'.
    ''' </summary>
    Private Sub btnSpriteDireita_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpriteDireita.Click
        Dim tabelemento As Integer, pic As Object, auxstring As String, linha As Integer, col As Integer

        EncontraPicIconeAtual(pic)
        ' The last ';' field of the icon Tag is the last selected list index, so the tool changes
        ' that one sprite.
        tabelemento = Val(Strings.Right(pic.Tag, Len(pic.Tag) - InStrRev(pic.Tag, ";")))
        ' Only an empty picSprite.Tag takes the sprite, so a series of edits keeps the copy from
        ' before the first of them.
        If picSprite.Tag = "" Then picSprite.Tag = lstSpriteCaptura.Items(tabelemento)
        For linha = 0 To 120 Step 8
            ' Column 8 is saved here because the loop below writes over it.
            auxstring = Mid$(lstSpriteCaptura.Items(tabelemento), linha + 8, 1)
            ' Going from column 8 down means each cell is copied before it is written over.
            For col = 8 To 2 Step -1
                Mid(lstSpriteCaptura.Items(tabelemento), col + linha, 1) = Mid$(lstSpriteCaptura.Items(tabelemento), col + linha - 1, 1)
            Next
            Mid(lstSpriteCaptura.Items(tabelemento), linha + 1) = auxstring
        Next

        SpriteDesenha(tabelemento, 0)
    End Sub

    ''' <summary>
    ''' Mirror of the right shift: each row moves one cell left and column 1 wraps to column 8, so
    ''' '10000001' becomes '00000011'.
    ''' </summary>
    Private Sub btnSpriteEsquerda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpriteEsquerda.Click
        Dim tabelemento As Integer, pic As Object, auxstring As String, linha As Integer, col As Integer

        EncontraPicIconeAtual(pic)
        tabelemento = Val(Strings.Right(pic.Tag, Len(pic.Tag) - InStrRev(pic.Tag, ";")))
        If picSprite.Tag = "" Then picSprite.Tag = lstSpriteCaptura.Items(tabelemento)
        For linha = 0 To 120 Step 8
            auxstring = Mid$(lstSpriteCaptura.Items(tabelemento), linha + 1, 1)
            For col = 1 To 7
                Mid(lstSpriteCaptura.Items(tabelemento), col + linha, 1) = Mid$(lstSpriteCaptura.Items(tabelemento), col + linha + 1, 1)
            Next
            Mid(lstSpriteCaptura.Items(tabelemento), linha + 8) = auxstring
        Next

        SpriteDesenha(tabelemento, 0)
    End Sub

    ''' <summary>
    ''' Moves all 16 rows up by one, with row 1 wrapping round to row 16.
    ''' </summary>
    Private Sub btnSpriteCima3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpriteCima3.Click
        Dim tabelemento As Integer, pic As Object, auxstring As String, linha As Integer

        EncontraPicIconeAtual(pic)
        tabelemento = Val(Strings.Right(pic.Tag, Len(pic.Tag) - InStrRev(pic.Tag, ";")))
        If picSprite.Tag = "" Then picSprite.Tag = lstSpriteCaptura.Items(tabelemento)
        auxstring = Strings.Left(lstSpriteCaptura.Items(tabelemento), 8)
        For linha = 0 To 120 Step 8
            ' On the last pass (linha 120) this copies characters 129 to 136, the ';' and the
            ' fields after the cells, into row 16, so the saved row must be written there after
            ' the loop.
            Mid(lstSpriteCaptura.Items(tabelemento), linha + 1, 8) = Mid$(lstSpriteCaptura.Items(tabelemento), linha + 9, 8)
        Next
        Mid(lstSpriteCaptura.Items(tabelemento), 121, 8) = auxstring

        SpriteDesenha(tabelemento, 0)
        ' Reopens the drop-down so the item can be clicked again straight away.
        btnSpriteCima.DropDown.Show()
    End Sub

    ''' <summary>
    ''' Moves the selected sprite one place later in the list by swapping it with the next entry,
    ''' and moves the icon selection with it.
    ''' </summary>
    Private Sub btnSpriteDescer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpriteDescer.Click
        Dim aux As Integer, pic As Object, stemp() As String, auxstring As String, i As Integer

        EncontraPicIconeAtual(pic)

        'Se tag do sprite estiver em branco encerra
        If pic.Tag = "" Then Exit Sub

        'Separa strings do Tag
        stemp = Split(pic.Tag, ";")
        ' Field 2 is the first selected index; only that entry is swapped, however wide the
        ' selection is.
        aux = Val(stemp(2))

        'Só prossegue se não for o último, senão aborta
        If aux >= lstSpriteCaptura.Items.Count - 1 Then Exit Sub
        ' The next entry must end with the selected tab's name, so a sprite never passes into
        ' another tab's part of the list.
        If lstSpriteCaptura.Items(aux + 1).ToString.EndsWith(tabSpriteIcones.SelectedTab.Text) = False Then Exit Sub

        auxstring = lstSpriteCaptura.Items(aux + 1)
        lstSpriteCaptura.Items(aux + 1) = lstSpriteCaptura.Items(aux)
        lstSpriteCaptura.Items(aux) = auxstring
        SpriteIconeAbaOrganiza()

        SpriteIconeAtualizaNumSprite()
        SpriteIconeContador()
        SpriteIconeDesenha()
        SpriteAlterado = True

        ' The selection follows the sprite: both indexes become the new one and the column
        ' advances, wrapping after 7 to the next row, e.g. '7;2;20;7;2;20' becomes
        ' '0;3;21;0;3;21'.
        stemp(2) = Val(stemp(2)) + 1
        stemp(5) = stemp(2)
        If Val(stemp(0)) < 7 Then
            stemp(0) = Val(stemp(0)) + 1
        Else
            stemp(0) = 0
            stemp(1) = Val(stemp(1)) + 1
        End If
        stemp(3) = stemp(0)
        stemp(4) = stemp(1)

        pic.Tag = ""
        For i = 0 To 5
            pic.Tag = pic.Tag & stemp(i) & ";"
        Next
        ' Drops the trailing ';' that the loop adds after field 5.
        pic.Tag = Strings.Left(pic.Tag, Len(pic.Tag) - 1)


        SpriteIconeCursor()
        TelaAtualizaConstante()
        ' Characters 133 to 135 hold the constant of the entry now at aux + 1, the sprite that was
        ' moved.
        txtSpriteConst.Text = Trim(Mid$(lstSpriteCaptura.Items(aux + 1), 133, 3))
        AtualizaStatusProjeto()
    End Sub

    ''' <summary>
    ''' Deletes the selected range of sprites after asking; any screen entry in lstTela that
    ''' contains one of their constants gets 'OOO' in its place.
    ''' </summary>
    Private Sub btnSpriteExclui_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpriteExclui.Click
        Dim pic As PictureBox
        Dim stemp() As String, apaga(2) As Integer, resposta As Object: Dim Mensagem As String
        Dim apagantes As Integer, itens As Integer
        Dim achou As Boolean = False

        EncontraPicIconeAtual(pic)
        stemp = Split(pic.Tag, ";")
        ' apaga holds the first index, the last index and their count; for example, 4 to 6 gives
        ' 3.
        apaga(0) = Val(stemp(2)) : apaga(1) = Val(stemp(5)) : apaga(2) = apaga(1) - apaga(0) + 1

        With lstSpriteCaptura
            For apagantes = apaga(0) To apaga(1)
                ' In a list entry, field 2 is the sprite's constant, the text searched for in the
                ' screen entries.
                stemp = Split(.Items(apagantes), ";")
                'Procura o sprite apagado no mapa, remove quando achar
                For itens = 0 To lstTela.Items.Count - 1
                    If InStr(lstTela.Items(itens), stemp(2)) > 0 Then
                        ' Only the first hit asks (message 538); No there leaves both lists
                        ' unchanged, since nothing is replaced before this question.
                        If achou = False Then
                            Mensagem = "538"
                            MensagemBusca(Mensagem)
                            resposta = MsgBox(Mensagem, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "")
                            If resposta = MsgBoxResult.No Then Exit Sub
                            achou = True
                        End If
                        lstTela.Items(itens) = Replace(lstTela.Items(itens), stemp(2), "OOO")
                    End If
                Next
            Next
        End With

        If achou Then
            ' Screen entries were changed, so the current screen is reloaded through its selection
            ' handler.
            cmbTelaNome_SelectedIndexChanged(sender, e)
        Else
            Mensagem = "515"
            MensagemBusca(Mensagem)
            ' With no screen hit, the question is message 515, with § replaced by the number of
            ' sprites.
            Mensagem = Replace(Mensagem, "§", apaga(2))
            resposta = MsgBox(Mensagem, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "")
            If resposta = MsgBoxResult.No Then Exit Sub
        End If

        ' Each pass removes at apaga(0) because the following entries shift down into that place,
        ' and it lowers the tab's Tag count by one.
        For apagantes = apaga(0) To apaga(1)
            tabSpriteIcones.SelectedTab.Tag = Val(tabSpriteIcones.SelectedTab.Tag) - 1
            lstSpriteCaptura.Items.RemoveAt(apaga(0))
        Next

        SpriteIconeAtualizaNumSprite()
        SpriteIconeDesenha()
        DesHabBotoes(2)
        TelaAtualizaConstante()
        AtualizaStatusProjeto()
        SpriteAlterado = True
    End Sub

    ''' <summary>
    ''' Adds a copy of each selected sprite, each with a new constant, once VerificaLimiteSprites
    ''' allows that many more.
    ''' </summary>
    Private Sub btnSpriteDuplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpriteDuplica.Click
        Dim espacos(2) As Integer, AbaDestino As String = ""
        Dim NumSprite As Integer
        Dim pic As PictureBox
        Dim LimiteOk As Boolean
        Dim stemp() As String
        Dim i As Integer

        EncontraPicIconeAtual(pic)
        stemp = Split(pic.Tag, ";")
        espacos(0) = Val(stemp(2)) : espacos(1) = Val(stemp(5))

        LimiteOk = False

        ' An empty AbaDestino and the number of selected sprites are passed.
        VerificaLimiteSprites(AbaDestino, espacos(1) - espacos(0) + 1, LimiteOk)
        ' Duplicating goes ahead only when VerificaLimiteSprites sets LimiteOk to True.
        If LimiteOk = False Then Exit Sub

        For i = espacos(0) To espacos(1)
            ' NumSprite comes back from SpriteIconeInsereNovo; NumSprite - 1 is the list index
            ' that is filled below.
            SpriteIconeInsereNovo(NumSprite)
            SpriteIconeConstante(1)

            lstSpriteCaptura.Items(NumSprite - 1) = lstSpriteCaptura.Items(i)
            ' The copy keeps the cells, colour and tab, but lstSpriteCaptura.Tag goes into
            ' characters 133 to 135 in place of the source's constant.
            Mid(lstSpriteCaptura.Items(NumSprite - 1), 133, 3) = lstSpriteCaptura.Tag
        Next

        SpriteIconeAtualizaNumSprite()
        SpriteIconeOrdena()
        SpriteIconeDesenha()
        DesHabBotoes(2)
        TelaAtualizaConstante()
        AtualizaStatusProjeto()
        SpriteAlterado = True
    End Sub

    ''' <summary>
    ''' Removes every entry of the selected tab after a confirmation whose default button is No.
    ''' </summary>
    Private Sub btnSpriteExcluiTudo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpriteExcluiTudo.Click
        Dim i As Object, resposta As Object
        Dim aviso(1) As String
        Dim lb As ListBox.ObjectCollection

        'Verifica se o usuário quer apagar todos os ícones desse ingrediente
        If Val(tabSpriteIcones.SelectedTab.Tag) = 0 Then Exit Sub
        aviso(0) = "510"
        MensagemBusca(aviso(0))

        aviso(1) = "511"
        MensagemBusca(aviso(1))

        resposta = MsgBox(aviso(0), MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, aviso(1))
        If resposta = MsgBoxResult.No Then Exit Sub

        lb = lstSpriteCaptura.Items : i = 0
        Do
            ' An entry belongs to the tab when its last field equals the tab text; i only advances
            ' when nothing is removed, because RemoveAt moves the next entry into place i.
            If Strings.Right(lb(i), Len(lb(i)) - InStrRev(lb(i), ";")) = tabSpriteIcones.SelectedTab.Text Then
                lb.RemoveAt(i)
            Else
                i += 1
            End If
        Loop While i <= lb.Count - 1
        lb = Nothing
        tabSpriteIcones.SelectedTab.Tag = "0"

        DesHabBotoes(2)
        SpriteIconeDesenha()
        AtualizaStatusProjeto()
        SpriteAlterado = True
    End Sub

    ''' <summary>
    ''' Mirrors each of the 16 rows left to right.
    ''' </summary>
    Private Sub btnSpriteFlipH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpriteFlipH.Click
        Dim sprite1 As String, sub1 As Integer, linha As Integer, coluna As Integer, sub2 As Object
        Dim pic As Object

        EncontraPicIconeAtual(pic)
        sub1 = Val(Strings.Right(pic.Tag, Len(pic.Tag) - InStrRev(pic.Tag, ";")))
        If picSprite.Tag = "" Then picSprite.Tag = lstSpriteCaptura.Items(sub1)
        ' Writes go to the copy sprite1 while reads come from the list entry, so no source cell is
        ' overwritten before it is read.
        sprite1 = lstSpriteCaptura.Items(sub1)

        For linha = 0 To 127 Step 8
            sub2 = 8
            For coluna = 1 To 8
                ' sub2 counts down from 8 to 1, so column 1 goes to column 8, column 2 to column
                ' 7, and so on.
                Mid(sprite1, linha + sub2, 1) = Mid$(lstSpriteCaptura.Items(sub1), linha + coluna, 1)
                sub2 -= 1
            Next
        Next
        lstSpriteCaptura.Items(sub1) = sprite1

        SpriteDesenha(sub1, 0)
    End Sub

    ''' <summary>
    ''' Flips rows 1 to 8 top to bottom; rows 9 to 16 keep their values from the copy.
    ''' </summary>
    Private Sub btnSpriteFlipV1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpriteFlipV1.Click
        Dim sprite1 As String, sub1 As Integer, linha As Integer, coluna As Integer, sub2 As Object
        Dim pic As Object

        EncontraPicIconeAtual(pic)
        sub1 = Val(Strings.Right(pic.Tag, Len(pic.Tag) - InStrRev(pic.Tag, ";")))
        If picSprite.Tag = "" Then picSprite.Tag = lstSpriteCaptura.Items(sub1)
        sprite1 = lstSpriteCaptura.Items(sub1)

        For linha = 0 To 56 Step 8
            ' Row linha \ 8 (0 to 7) goes to offset (7 - row) * 8, e.g. linha 0 to offset 56 (row
            ' 8) and linha 56 to offset 0.
            sub2 = (8 - (linha \ 8 + 1)) * 8
            For coluna = 1 To 8
                Mid(sprite1, sub2 + coluna, 1) = Mid$(lstSpriteCaptura.Items(sub1), linha + coluna, 1)
            Next
        Next
        lstSpriteCaptura.Items(sub1) = sprite1

        SpriteDesenha(sub1, 0)
        btnSpriteFlipV.DropDown.Show()
    End Sub

    Private Sub btnSpriteFlipV2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpriteFlipV2.Click
        Dim sprite1 As String, sub1 As Integer, linha As Integer
        Dim pic As Object

        EncontraPicIconeAtual(pic)
        sub1 = Val(Strings.Right(pic.Tag, Len(pic.Tag) - InStrRev(pic.Tag, ";")))
        If picSprite.Tag = "" Then picSprite.Tag = lstSpriteCaptura.Items(sub1)
        sprite1 = lstSpriteCaptura.Items(sub1)

        ' Row r (9 to 16) goes to row 25 - r, for example row 9 (offset 64) to offset 120. Rows 1
        ' to 8 keep their values.
        For linha = 64 To 120 Step 8
            Mid(sprite1, 185 - linha, 8) = Mid$(lstSpriteCaptura.Items(sub1), linha + 1, 8)
        Next
        lstSpriteCaptura.Items(sub1) = sprite1

        SpriteDesenha(sub1, 0)
        btnSpriteFlipV.DropDown.Show()
    End Sub

    Private Sub btnSpriteFlipV3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpriteFlipV3.Click
        Dim sprite1 As String, sub1 As Integer, linha As Integer
        Dim pic As Object

        EncontraPicIconeAtual(pic)
        sub1 = Val(Strings.Right(pic.Tag, Len(pic.Tag) - InStrRev(pic.Tag, ";")))
        If picSprite.Tag = "" Then picSprite.Tag = lstSpriteCaptura.Items(sub1)
        sprite1 = lstSpriteCaptura.Items(sub1)

        ' All 16 rows: row r goes to row 17 - r.
        For linha = 0 To 120 Step 8
            ' 121 - linha sends linha 0 to offset 121 (row 16) and linha 120 to offset 1 (row 1).
            Mid(sprite1, 121 - linha, 8) = Mid$(lstSpriteCaptura.Items(sub1), linha + 1, 8)
        Next
        lstSpriteCaptura.Items(sub1) = sprite1

        SpriteDesenha(sub1, 0)
        btnSpriteFlipV.DropDown.Show()
    End Sub

    ''' <summary>
    ''' The three rotate items differ only in how many quarter turns they ask SpriteGira for.
    ''' </summary>
    Private Sub btnSpriteGirar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpriteGirar1.Click
        SpriteGira(1)
    End Sub

    Private Sub btnSpriteGirar2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpriteGirar2.Click
        SpriteGira(2)
    End Sub

    Private Sub btnSpriteGirar3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpriteGirar3.Click
        SpriteGira(3)
    End Sub

    ''' <summary>
    ''' Rotates the sprite 90 degrees clockwise Vezes times (the 90, 180 and 270 degree items), each
    ''' 8x8 block on its own (rows 1 to 8 and rows 9 to 16), with the same backup and redraw as
    ''' the other tools.
    ''' </summary>
    Private Sub SpriteGira(ByVal Vezes As Integer)
        Dim sprite1 As String, sub1 As Integer, linha As Integer, coluna As Integer
        Dim pic As Object

        EncontraPicIconeAtual(pic)
        sub1 = Val(Strings.Right(pic.Tag, Len(pic.Tag) - InStrRev(pic.Tag, ";")))
        If picSprite.Tag = "" Then picSprite.Tag = lstSpriteCaptura.Items(sub1)

        For Vez As Integer = 1 To Vezes
            ' Each pass starts from the entry as the previous pass stored it, so two passes give
            ' 180 degrees and three give 270.
            sprite1 = lstSpriteCaptura.Items(sub1)
            For Each Bloco As Integer In {0, 64}
                ' The new row r, column c takes the old row 7 - c, column r.
                For linha = 0 To 7
                    For coluna = 0 To 7
                        ' Within a block, new row 0 column 0 takes old row 7 column 0, that is,
                        ' character Bloco + 57.
                        Mid(sprite1, Bloco + linha * 8 + coluna + 1, 1) = Mid$(lstSpriteCaptura.Items(sub1), Bloco + (7 - coluna) * 8 + linha + 1, 1)
                    Next
                Next
            Next
            lstSpriteCaptura.Items(sub1) = sprite1
        Next

        SpriteDesenha(sub1, 0)
        btnSpriteGirar.DropDown.Show()
    End Sub

    ''' <summary>
    ''' Swaps every '0' and '1' in the sprite's cells.
    ''' </summary>
    Private Sub btnSpriteInverterCor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpriteInverterCor.Click
        Dim sub1 As Integer, tamanho As Integer
        Dim pic As Object

        EncontraPicIconeAtual(pic)
        sub1 = Val(Strings.Right(pic.Tag, Len(pic.Tag) - InStrRev(pic.Tag, ";")))
        ' An 8x8 sprite inverts only rows 1 to 8, so it stays 8x8.
        If Replace(Mid(lstSpriteCaptura.Items(sub1), 65, 64), "0", "") = "" Then tamanho = 64 Else tamanho = 128
        ' The copy from before the edit is kept only while btnSpriteAlteraOk is enabled.
        If btnSpriteAlteraOk.Enabled Then
            If picSprite.Tag = "" Then picSprite.Tag = lstSpriteCaptura.Items(sub1)
        End If
        ' 'x' holds the old '1's during the swap so the second Replace cannot turn them back; for
        ' example, '0110' becomes '1001'.
        Mid(lstSpriteCaptura.Items(sub1), 1, tamanho) = Replace(Replace(Replace(Strings.Left(lstSpriteCaptura.Items(sub1), tamanho), "1", "x"), "0", "1"), "x", "0")

        ' While editing the grid shows the change and OK stores it; otherwise the icons do.
        If btnSpriteAlteraOk.Enabled Then
            SpriteDesenha(sub1, 0)
        Else
            SpriteIconeDesenha()
            AtualizaStatusProjeto()
            SpriteAlterado = True
        End If
    End Sub

    ''' <summary>
    ''' Adds one blank sprite to the current tab once VerificaLimiteSprites allows one more.
    ''' </summary>
    Private Sub btnSpriteInclui_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpriteInclui.Click
        Dim AbaDestino As String = "", NumSprite As Integer, LimiteOk As Boolean

        ' With no tab given, VerificaLimiteSprites checks the current tab and returns its name.
        VerificaLimiteSprites(AbaDestino, 1, LimiteOk)
        If LimiteOk = False Then Exit Sub

        SpriteIconeInsereNovo(NumSprite)
        SpriteIconeConstante(1)
        ' A blank 8x8 sprite in the colour chosen on the left button, with the next constant.
        lstSpriteCaptura.Items(NumSprite - 1) = StrDup(128, "0") & ";" & Format(Val(picSpriteCor2a.Tag), "00") & ";" & lstSpriteCaptura.Tag & ";0;" & AbaDestino

        SpriteIconeAtualizaNumSprite()
        SpriteIconeOrdena()
        SpriteIconeDesenha()
        DesHabBotoes(2)
        TelaAtualizaConstante()
        AtualizaStatusProjeto()
        SpriteAlterado = True
    End Sub

End Class
