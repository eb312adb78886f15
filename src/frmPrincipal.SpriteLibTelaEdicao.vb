' Event handlers for the sprite library panel and the screen editor toolbar of the main form.
' Library entries live in lstSpriteLibTemp as "name;bits" lines. Rename, delete, import and export
' change that list or move entries to and from the sprite list lstSpriteCaptura, and Ok writes the
' list to the checked library file. Icon selections are read from a semicolon tag whose field 2 is
' the first selected item and field 5 the last. The editor tool buttons act as toggles that clear
' the other tools and put a mode code in btnTelaEdicaoOpcoes.Tag and a caption in lblTelaStatus5;
' the bit tools then call TelaDesenha to redraw.
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Private Sub btnSpriteLibOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpriteLibOk.Click
        Dim p As Object
        ' An editable name box means a rename is pending; otherwise Ok commits the deletions
        ' marked by Excluir. An empty name leaves the handler before the buttons are reset or
        ' anything is saved.
        If txtSpriteLibIcone.ReadOnly = False Then
            If Trim(txtSpriteLibIcone.Text) = "" Then Exit Sub
            Dim Vetor() As String = Split(picSpriteLibIcone.Tag, ";")
            Dim Item As Integer = Val(Vetor(2))
            Dim Mostra As String = lstSpriteLibTemp.Items(Item)
            ' Only the text before the first ";" is replaced; Right keeps the ";" and the bits
            ' after it, e.g. "Ship;0101" renamed to "Boat" gives "Boat;0101".
            lstSpriteLibTemp.Items(Item) = Trim(txtSpriteLibIcone.Text) & Strings.Right(Mostra, Len(Mostra) - InStr(Mostra, ";") + 1)
        Else
            With lstSpriteLibTemp
                p = 0
                ' Setting p to -1 before the increment restarts the scan at 0, because RemoveAt
                ' shifts the later items down.
                Do While p < .Items.Count
                    If Strings.Left(.Items(p), 2) = "§§" Then
                        .Items.RemoveAt(p)
                        p = -1
                    End If
                    p = p + 1
                Loop
                ' Every "§" left in any item is stripped, not only a leading one.
                For p = 0 To .Items.Count - 1
                    .Items(p) = Replace(.Items(p), "§", "")
                Next
            End With
        End If
        DesHabBotoes(6)
        SpriteLibDesenha()
        Dim Libs As String
        ' The text of the first checked menu item is the library file name under CaminhoAppData.
        For Each it As Object In btnSpriteLibLibs.DropDownItems
            If it.GetType().Name = "ToolStripMenuItem" Then
                If it.Checked = True Then Libs = it.ToString() : Exit For
            End If
        Next
        Dim s As Integer = FreeFile()
        Dim Arq As String = CaminhoAppData & Libs
        ' Output mode creates or truncates the file, so the whole list is rewritten with one item
        ' per line.
        FileOpen(s, Arq, OpenMode.Output)
        For p = 0 To lstSpriteLibTemp.Items.Count - 1
            PrintLine(s, lstSpriteLibTemp.Items(p))
        Next p
        FileClose(s)
    End Sub

    Private Sub btnSpriteLibRenomear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpriteLibRenomear.Click
        ' Needs a selected library icon; the current name is saved in the text box Tag so Cancelar
        ' can put it back.
        If Trim(picSpriteLibIcone.Tag) = "" Then Exit Sub
        txtSpriteLibIcone.Tag = txtSpriteLibIcone.Text
        DesHabBotoes(7)
    End Sub

    Private Sub btnSpriteLimpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpriteLimpar.Click
        Dim Icone As Object
        EncontraPicIconeAtual(Icone)
        ' The sprite index is the last tag field, after the final ";", e.g. "3;1;11;3;1;11" gives
        ' 11.
        Dim DadoPosicao As Integer = Val(Strings.Right(Icone.Tag, Len(Icone.Tag) - InStrRev(Icone.Tag, ";")))
        ' picSprite.Tag keeps only the first copy of the line, taken while it is still empty, so
        ' later clears do not overwrite it.
        If picSprite.Tag = "" Then picSprite.Tag = lstSpriteCaptura.Items(DadoPosicao)
        ' Zeroes the 128-character bit field at the start of the line and keeps its trailing
        ' fields.
        lstSpriteCaptura.Items(DadoPosicao) = Replace(lstSpriteCaptura.Items(DadoPosicao), Strings.Left(lstSpriteCaptura.Items(DadoPosicao), 128), New String("0"c, 128))
        SpriteDesenha(DadoPosicao, 0)
    End Sub

    Private Sub btnSpriteSobreposicao_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSpriteSobreposicao.Click
        Dim Icone As Object
        EncontraPicIconeAtual(Icone)
        Dim Vet() As String = Split(Icone.tag, ";")
        ' The icon tabs can only be used while overlay mode is on.
        If btnSpriteSobreposicao.Checked = True Then
            tabSpriteIcones.Enabled = True
        Else
            tabSpriteIcones.Enabled = False
        End If
        ' With no icon selected (the tag is empty) only the overlay is drawn.
        SpritePreviewPrepara(If(Icone.Tag = "", -1, Val(Vet(2))))
    End Sub

    ''' <summary>
    ''' Moves the selected sprite one place up by swapping it with the item before it, then moves
    ''' the selection cursor with it.
    ''' </summary>
    Private Sub btnSpriteSubir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSpriteSubir.Click

        Dim Icone As Object
        EncontraPicIconeAtual(Icone)
        If Icone.Tag = "" Then Exit Sub
        Dim Vet() As String = Split(Icone.Tag, ";")
        Dim Pos As Integer = Val(Vet(2))
        If Pos = 0 Then Exit Sub
        If lstSpriteCaptura.Items(Pos - 1).ToString.EndsWith(tabSpriteIcones.SelectedTab.Text) = False Then Exit Sub
        Dim Aux As String = lstSpriteCaptura.Items(Pos - 1)
        lstSpriteCaptura.Items(Pos - 1) = lstSpriteCaptura.Items(Pos)
        lstSpriteCaptura.Items(Pos) = Aux
        ' The list is reorganised, renumbered, counted and redrawn before the tag is rebuilt for
        ' the new position.
        SpriteIconeAbaOrganiza()
        SpriteIconeAtualizaNumSprite()
        SpriteIconeContador()
        SpriteIconeDesenha()
        SpriteAlterado = True
        ' Fields 0 and 1 act as column and row in an 8-wide grid: the column steps back and wraps
        ' from 0 to 7 on the row above, e.g. "0;2;17;0;2;17" becomes "7;1;16;7;1;16".
        Vet(2) = Val(Vet(2)) - 1
        Vet(5) = Vet(2)
        If Val(Vet(0)) > 0 Then
            Vet(0) = Val(Vet(0)) - 1
        Else
            Vet(0) = "7"
            Vet(1) = Val(Vet(1)) - 1
        End If
        ' Fields 3 to 5 repeat fields 0 to 2, so the selection ends on the same single icon.
        Vet(3) = Vet(0)
        Vet(4) = Vet(1)
        Icone.Tag = ""
        For a As Integer = 0 To 5
            Icone.Tag = Icone.Tag & Vet(a) & ";"
        Next
        ' Drops the trailing ";" added by the loop.
        Icone.Tag = Strings.Left(Icone.Tag, Len(Icone.Tag) - 1)
        SpriteIconeCursor()
        TelaAtualizaConstante()
        ' Characters 133 to 135 are the third field, which follows the 128 bits, a ";", the
        ' two-digit field and another ";".
        txtSpriteConst.Text = Trim(Mid(lstSpriteCaptura.Items(Pos - 1), 133, 3))
        AtualizaStatusProjeto()
    End Sub

    ''' <summary>
    ''' Each character of the screen's lstTelaBit14 entry is a digit code; clearing bit 14 turns 1
    ''' into 0 and 4 into 3, so 4 holds both flags and 3 keeps only bit 15.
    ''' </summary>
    Private Sub btnTelaEdicaoBit14Limpar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTelaEdicaoBit14Limpar.Click
        If cmbTelaNome.SelectedIndex = -1 Then Exit Sub
        Dim Vet As String = lstTelaBit14.Items(cmbTelaNome.SelectedIndex)
        For p As Integer = 1 To Len(Vet)
            If Val(Mid(Vet, p, 1)) = 1 Then
                Mid(Vet, p, 1) = "0"
            End If
            If Val(Mid(Vet, p, 1)) = 4 Then
                Mid(Vet, p, 1) = "3"
            End If
        Next
        lstTelaBit14.Items(cmbTelaNome.SelectedIndex) = Vet
        TelaDesenha()
    End Sub

    ''' <summary>
    ''' Switching this tool on turns off every other tool, so only one mode code sits in
    ''' btnTelaEdicaoOpcoes.Tag.
    ''' </summary>
    Private Sub btnTelaEdicaoBit14Marcar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTelaEdicaoBit14Marcar.Click
        btnTelaEdicaoRecortar.Checked = False
        btnTelaEdicaoCopiar.Checked = False
        btnTelaEdicaoColar.Checked = False
        btnTelaEdicaoFlipX.Checked = False
        btnTelaEdicaoFlipY.Checked = False
        btnTelaEdicaoBit14MarcarSel.Checked = False
        btnTelaEdicaoBit15Marcar.Checked = False
        btnTelaEdicaoBit15MarcarSel.Checked = False
        If btnTelaEdicaoBit14Marcar.Checked = True Then
            btnTelaEdicaoOpcoes.Tag = "1"
            ' The caption is kept in the label Tag as well as shown.
            lblTelaStatus5.Tag = UCase(btnTelaEdicaoBit14.Text & "_" & btnTelaEdicaoBit14Marcar.Text)
            lblTelaStatus5.Text = lblTelaStatus5.Tag
        Else
            btnTelaEdicaoOpcoes.Tag = ""
            lblTelaStatus5.Text = ""
        End If
        TelaDesenha()
    End Sub

    Private Sub btnTelaEdicaoBit14MarcarSel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTelaEdicaoBit14MarcarSel.Click
        btnTelaEdicaoRecortar.Checked = False
        btnTelaEdicaoCopiar.Checked = False
        btnTelaEdicaoColar.Checked = False
        btnTelaEdicaoFlipX.Checked = False
        btnTelaEdicaoFlipY.Checked = False
        btnTelaEdicaoBit15Marcar.Checked = False
        btnTelaEdicaoBit15MarcarSel.Checked = False
        btnTelaEdicaoBit14Marcar.Checked = False
        ' The two colour check boxes are shown only while the selection variant is on.
        chkTelaEdicaoBit14Cor1.Visible = False
        chkTelaEdicaoBit14Cor2.Visible = False
        If btnTelaEdicaoBit14MarcarSel.Checked = True Then
            chkTelaEdicaoBit14Cor1.Visible = True
            chkTelaEdicaoBit14Cor2.Visible = True
            btnTelaEdicaoOpcoes.Tag = "1"
            lblTelaStatus5.Tag = UCase(btnTelaEdicaoBit14.Text & "_" & btnTelaEdicaoBit14MarcarSel.Text)
            lblTelaStatus5.Text = lblTelaStatus5.Tag
        Else
            btnTelaEdicaoOpcoes.Tag = ""
            lblTelaStatus5.Text = ""
        End If
        TelaDesenha()
    End Sub

    ''' <summary>
    ''' Bit 15 is kept in the same lstTelaBit14 list: 3 becomes 0 and 4 becomes 1, leaving bit 14
    ''' where both flags were set.
    ''' </summary>
    Private Sub btnTelaEdicaoBit15Limpar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTelaEdicaoBit15Limpar.Click
        If cmbTelaNome.SelectedIndex = -1 Then Exit Sub
        Dim Vet As String = lstTelaBit14.Items(cmbTelaNome.SelectedIndex)
        For p As Integer = 1 To Len(Vet)
            If Val(Mid(Vet, p, 1)) = 3 Then
                Mid(Vet, p, 1) = "0"
            End If
            If Val(Mid(Vet, p, 1)) = 4 Then
                Mid(Vet, p, 1) = "1"
            End If
        Next
        lstTelaBit14.Items(cmbTelaNome.SelectedIndex) = Vet
        TelaDesenha()
    End Sub

    Private Sub btnTelaEdicaoBit15Marcar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTelaEdicaoBit15Marcar.Click
        btnTelaEdicaoRecortar.Checked = False
        btnTelaEdicaoCopiar.Checked = False
        btnTelaEdicaoColar.Checked = False
        btnTelaEdicaoFlipX.Checked = False
        btnTelaEdicaoFlipY.Checked = False
        btnTelaEdicaoBit15MarcarSel.Checked = False
        btnTelaEdicaoBit14Marcar.Checked = False
        btnTelaEdicaoBit14MarcarSel.Checked = False
        If btnTelaEdicaoBit15Marcar.Checked = True Then
            btnTelaEdicaoOpcoes.Tag = "1"
            lblTelaStatus5.Tag = UCase(btnTelaEdicaoBit15.Text & "_" & btnTelaEdicaoBit15Marcar.Text)
            lblTelaStatus5.Text = lblTelaStatus5.Tag
        Else
            btnTelaEdicaoOpcoes.Tag = ""
            lblTelaStatus5.Text = ""
        End If
        TelaDesenha()
    End Sub

    Private Sub btnTelaEdicaoBit15MarcarSel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTelaEdicaoBit15MarcarSel.Click
        btnTelaEdicaoRecortar.Checked = False
        btnTelaEdicaoCopiar.Checked = False
        btnTelaEdicaoColar.Checked = False
        btnTelaEdicaoFlipX.Checked = False
        btnTelaEdicaoFlipY.Checked = False
        btnTelaEdicaoBit14Marcar.Checked = False
        btnTelaEdicaoBit14MarcarSel.Checked = False
        btnTelaEdicaoBit15Marcar.Checked = False
        chkTelaEdicaoBit14Cor1.Visible = False
        chkTelaEdicaoBit14Cor2.Visible = False
        If btnTelaEdicaoBit15MarcarSel.Checked = True Then
            chkTelaEdicaoBit14Cor1.Visible = True
            chkTelaEdicaoBit14Cor2.Visible = True
            btnTelaEdicaoOpcoes.Tag = "1"
            lblTelaStatus5.Tag = UCase(btnTelaEdicaoBit15.Text & "_" & btnTelaEdicaoBit15MarcarSel.Text)
            lblTelaStatus5.Text = lblTelaStatus5.Tag
        Else
            btnTelaEdicaoOpcoes.Tag = ""
            lblTelaStatus5.Text = ""
        End If
        TelaDesenha()
    End Sub

    Private Sub btnTelaEdicaoColar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTelaEdicaoColar.Click
        btnTelaEdicaoRecortar.Checked = False
        btnTelaEdicaoCopiar.Checked = False
        btnTelaEdicaoFlipX.Checked = False
        btnTelaEdicaoFlipY.Checked = False
        If btnTelaEdicaoColar.Checked = True Then
            ' Paste uses mode "3" plus two fields set to -1.
            btnTelaEdicaoOpcoes.Tag = "3;-1;-1"
            lblTelaStatus5.Tag = UCase(btnTelaEdicaoColar.Text)
            ' The caption also shows, in brackets, whatever the copy tool left in
            ' btnTelaEdicaoCopiar.Tag.
            lblTelaStatus5.Text = lblTelaStatus5.Tag & " [" & btnTelaEdicaoCopiar.Tag & "]"
        Else
            btnTelaEdicaoOpcoes.Tag = ""
            lblTelaStatus5.Text = ""
        End If
    End Sub

    Private Sub btnTelaEdicaoCopiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTelaEdicaoCopiar.Click
        btnTelaEdicaoRecortar.Checked = False
        btnTelaEdicaoColar.Checked = False
        btnTelaEdicaoFlipX.Checked = False
        btnTelaEdicaoFlipY.Checked = False
        If btnTelaEdicaoCopiar.Checked = True Then
            ' Copy uses mode "2", cut and the bit tools "1", flip X "4" and flip Y "5"; an empty
            ' tag means no tool.
            btnTelaEdicaoOpcoes.Tag = "2"
            lblTelaStatus5.Tag = UCase(btnTelaEdicaoCopiar.Text)
            lblTelaStatus5.Text = lblTelaStatus5.Tag
        Else
            btnTelaEdicaoOpcoes.Tag = ""
            lblTelaStatus5.Text = ""
        End If
    End Sub

    Private Sub btnTelaEdicaoFlipX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTelaEdicaoFlipX.Click
        btnTelaEdicaoRecortar.Checked = False
        btnTelaEdicaoCopiar.Checked = False
        btnTelaEdicaoColar.Checked = False
        btnTelaEdicaoFlipY.Checked = False
        If btnTelaEdicaoFlipX.Checked = True Then
            btnTelaEdicaoOpcoes.Tag = "4"
            ' The flip tools set only the label text, not the label Tag.
            lblTelaStatus5.Text = UCase(btnTelaEdicaoFlipX.Text)
        Else
            btnTelaEdicaoOpcoes.Tag = ""
            lblTelaStatus5.Text = ""
        End If
    End Sub

    Private Sub btnTelaEdicaoFlipY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTelaEdicaoFlipY.Click
        btnTelaEdicaoRecortar.Checked = False
        btnTelaEdicaoCopiar.Checked = False
        btnTelaEdicaoColar.Checked = False
        btnTelaEdicaoFlipX.Checked = False
        If btnTelaEdicaoFlipY.Checked = True Then
            btnTelaEdicaoOpcoes.Tag = "5"
            lblTelaStatus5.Text = UCase(btnTelaEdicaoFlipY.Text)
        Else
            btnTelaEdicaoOpcoes.Tag = ""
            lblTelaStatus5.Text = ""
        End If
    End Sub

    Private Sub btnTelaEdicaoGrade_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTelaEdicaoGrade.CheckedChanged
        If btnTelaEdicaoGrade.Checked = True Then
            picTelaGrade.Visible = True
        Else
            picTelaGrade.Visible = False
        End If
    End Sub

    Private Sub btnTelaEdicaoLimpar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTelaEdicaoLimpar.Click
        If cmbTelaNome.SelectedIndex = -1 Then Exit Sub
        ' The prompt text is looked up by code through MensagemBusca, and DefaultButton2 makes No
        ' the default answer.
        Dim Mens As String = "530"
        MensagemBusca(Mens)
        Dim Rsp As Object = MsgBox(Mens, MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "")
        If Rsp = MsgBoxResult.No Then Exit Sub
        ' Only the field before the first ";" is overwritten with zeros of the same length, e.g.
        ' "1A2B;..." gives Cont 5 and "0000;...".
        Dim Cont As Object = InStr(lstTela.Items(cmbTelaNome.SelectedIndex), ";")
        With lstTela.Items
            Mid(.Item(cmbTelaNome.SelectedIndex), 1, Cont - 1) = New String("0"c, Cont - 1)
        End With
        ' The grid tag is cleared before the screen is redrawn.
        picTelaGrade.Tag = ""
        TelaDesenha()
    End Sub

    Private Sub btnTelaEdicaoRecortar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTelaEdicaoRecortar.Click
        btnTelaEdicaoCopiar.Checked = False
        btnTelaEdicaoColar.Checked = False
        btnTelaEdicaoFlipX.Checked = False
        btnTelaEdicaoFlipY.Checked = False
        If btnTelaEdicaoRecortar.Checked = True Then
            btnTelaEdicaoOpcoes.Tag = "1"
            lblTelaStatus5.Tag = UCase(btnTelaEdicaoRecortar.Text)
            lblTelaStatus5.Text = lblTelaStatus5.Tag
        Else
            btnTelaEdicaoOpcoes.Tag = ""
            lblTelaStatus5.Text = ""
        End If
    End Sub

    Private Sub btnTelaEdicaoTrocarCor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTelaEdicaoTrocarCor.Click
        frmCor.ShowDialog()
        ' Mono leaves the main window disabled when a dialog disposes itself.
        Enabled = True
    End Sub

    Private Sub btnTelaHScroll1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTelaHScroll1.Click
        ' Snaps the scroll back to the previous multiple of 20, e.g. 47 goes to 40 and 40 goes to
        ' 20, never below 0.
        Dim Scroll As Integer = (picTelaHScroll.Value \ 20) * 20
        If Scroll = picTelaHScroll.Value Then Scroll = Scroll - 20
        If Scroll < 0 Then Scroll = 0
        picTelaHScroll.Value = Scroll
    End Sub

    Private Sub btnTelaHScroll2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTelaHScroll2.Click
        ' Moves to the next multiple of 20, e.g. 47 goes to 60; a result past Maximum steps back
        ' by 20.
        Dim Scroll As Integer = (picTelaHScroll.Value \ 20 + 1) * 20
        If Scroll = picTelaHScroll.Value Then Scroll = Scroll + 20
        If Scroll > picTelaHScroll.Maximum Then Scroll = Scroll - 20
        picTelaHScroll.Value = Scroll
    End Sub

    Private Sub btnTelaInserirAtualizar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTelaInserirAtualizar.Click
        ' Both insert buttons call TelaInserir, this one with 0 and btnTelaInserirNovo with 1.
        TelaInserir(0)
    End Sub

    Private Sub btnTelaInserirNovo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTelaInserirNovo.Click
        TelaInserir(1)
    End Sub

    Private Sub btnSpriteLibLibsNova_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSpriteLibLibsNova.Click
        ' frmNomeArquivo creates the empty .tls and rebuilds the library list.
        frmNomeArquivo.ShowDialog()
        ' Mono leaves the main window disabled when a dialog disposes itself.
        Enabled = True
    End Sub

    Private Sub btnSpriteLibExcluir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSpriteLibExcluir.Click
        If Trim(picSpriteLibIcone.Tag) = "" Then Exit Sub
        ' Every item from field 2 to field 5 of the selection is marked, both ends included.
        Dim Vetor() As String = Split(picSpriteLibIcone.Tag, ";")
        ' Icons marked "§§" are hidden; Ok drops them from the file and Cancelar brings them back.
        For p = Val(Vetor(2)) To Val(Vetor(5))
            lstSpriteLibTemp.Items(p) = "§§" & lstSpriteLibTemp.Items(p)
        Next
        ' Clearing the selection makes Renomear, Exportar and Excluir exit until another icon is
        ' picked.
        picSpriteLibIcone.Tag = ""
        SpriteLibDesenha()
        DesHabBotoes(8)
    End Sub

    Private Sub btnSpriteLibCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSpriteLibCancelar.Click
        For p = 0 To lstSpriteLibTemp.Items.Count - 1
            ' Mid from character 3 drops just the two-character "§§" marker.
            If Strings.Left(lstSpriteLibTemp.Items(p), 2) = "§§" Then lstSpriteLibTemp.Items(p) = Mid(lstSpriteLibTemp.Items(p), 3)
        Next
        ' A cancelled rename shows the old name again.
        If txtSpriteLibIcone.ReadOnly = False Then txtSpriteLibIcone.Text = txtSpriteLibIcone.Tag
        DesHabBotoes(6)
        SpriteLibDesenha()
    End Sub

    Private Sub btnSpriteLibExportar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSpriteLibExportar.Click
        Dim AbaDestino As String = "", NumSprite As Integer, LimiteOk As Boolean, Bits As String
        If Trim(picSpriteLibIcone.Tag) = "" Then Exit Sub
        Dim Vetor() As String = Split(picSpriteLibIcone.Tag, ";")

        ' The sprite count is last minus first plus one, e.g. items 4 to 6 give 3; LimiteOk starts
        ' False, so the export stops unless the call sets it.
        VerificaLimiteSprites(AbaDestino, Val(Vetor(5)) - Val(Vetor(2)) + 1, LimiteOk)
        If LimiteOk = False Then Exit Sub

        For p = Val(Vetor(2)) To Val(Vetor(5))
            ' NumSprite comes back 1-based, which is why the new record is written at NumSprite -
            ' 1.
            SpriteIconeInsereNovo(NumSprite)
            SpriteIconeConstante(1)
            ' The library bits (after the first ";") become a sprite of the current tab.
            Bits = lstSpriteLibTemp.Items(p)
            ' The bits are padded with zeros or cut to exactly 128 characters, e.g. "Nave002;0101"
            ' gives "0101" followed by 124 zeros.
            Bits = Strings.Left(Mid(Bits, InStr(Bits, ";") + 1) & StrDup(128, "0"), 128)
            ' Builds bits, a two-digit field from picSpriteCor2a.Tag, the value in
            ' lstSpriteCaptura.Tag, "0" and the target tab.
            lstSpriteCaptura.Items(NumSprite - 1) = Bits & ";" & Format(Val(picSpriteCor2a.Tag), "00") & ";" & lstSpriteCaptura.Tag & ";0;" & AbaDestino
        Next

        ' Renumbering, sorting and redrawing run once after the loop rather than for each sprite.
        SpriteIconeAtualizaNumSprite()
        SpriteIconeOrdena()
        SpriteIconeDesenha()
        TelaAtualizaConstante()
        AtualizaStatusProjeto()
        SpriteAlterado = True
    End Sub

    Private Sub btnSpriteLibImportar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSpriteLibImportar.Click
        Dim Icone As Object
        Dim Registro() As String
        EncontraPicIconeAtual(Icone)
        ' Needs a selected sprite; the Nothing test comes first so the tag is never read from a
        ' missing icon.
        If Icone Is Nothing OrElse Icone.Tag = "" Then Exit Sub
        Dim Vetor() As String = Split(Icone.Tag, ";")

        For p = Val(Vetor(2)) To Val(Vetor(5))
            ' Field 0 of a sprite record holds the bits, field 2 the constant and field 4 the tab.
            Registro = Split(lstSpriteCaptura.Items(p), ";")
            ' Named after the sprite's tab and constant, e.g. "Nave002".
            lstSpriteLibTemp.Items.Add(Registro(4) & Registro(2) & ";" & Registro(0))
        Next
        ' Ok rewrites the checked library from the list.
        btnSpriteLibOk_Click(sender, e)
    End Sub

End Class
