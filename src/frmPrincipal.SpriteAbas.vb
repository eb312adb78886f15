' Handles the sprite-icon tabs and the edit buttons for one captured sprite. Each sprite is a
' fixed-layout text record in lstSpriteCaptura: two blocks of eight 8-character rows at positions
' 1–64 and 65–128, a two-digit colour at 130, a three-character constant at 133, and a closing ";"
' plus its tab's name. The current icon's Tag ends in ";" and that record's index, which the
' handlers parse to find the record. The first edit copies the record into picSprite.Tag, so
' cancel can restore it, while OK clears the copy before resetting the controls through the cancel
' handler.
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Private Sub btnSpriteAbaExcluirTudo_Click(sender As Object, e As EventArgs) Handles btnSpriteAbaExcluirTudo.Click
        Dim resposta As Object
        ' With no tabs there is nothing to delete, so no confirmation is asked.
        If tabSpriteIcones.TabCount = 0 Then Exit Sub
        Dim Mensagem As String = "509"
        ' The code string goes through MensagemBusca before it is displayed; answering No leaves
        ' everything as it was.
        MensagemBusca(Mensagem)
        resposta = MsgBox(Mensagem, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "")
        If resposta = vbNo Then Exit Sub
        ' Records belong to tabs, so captured sprites, screen lists, screen names and the preview
        ' are cleared together with the tabs.
        tabSpriteIcones.TabPages.Clear()
        lstSpriteCaptura.Items.Clear()
        lstTela.Items.Clear()
        lstTelaBit14.Items.Clear()
        cmbTelaNome.Items.Clear() : cmbTelaNome.Text = "" : picTela.Image = Nothing
        DesHabBotoes(0)
        DesHabBotoes(11)
        DesHabBotoes(13)
        AtualizaStatusProjeto()
    End Sub

    Private Sub btnSpriteAbaIncluir_Click(sender As Object, e As EventArgs) Handles btnSpriteAbaIncluir.Click
        Dim Num As Integer
        Dim Novo(1) As String, NomeBase As String
        ' Existing names are joined in upper case as ";A;B;" so the search below ignores case.
        Novo(0) = ";"
        For i = 0 To tabSpriteIcones.TabCount - 1
            Novo(0) = Novo(0) & UCase(tabSpriteIcones.TabPages(i).Text) & ";"
        Next
        NomeBase = "529"
        MensagemBusca(NomeBase)
        ' This is a plain substring match, so a candidate also counts as taken when it appears
        ' inside a longer name. With tabs base0 and base1, the loop tries base0, base1 and then
        ' base2, leaves Num at 3, and 2 is passed on with the name.
        Do
            Novo(1) = NomeBase & Num
            Num += 1
        Loop While InStr(Novo(0), UCase(Novo(1))) <> 0
        SpriteIconeAbaCria(Num - 1, Novo(1))
        DesHabBotoes(1)
        AtualizaStatusProjeto()
    End Sub


    Private Sub btnSpriteAbaNomeCancel_Click(sender As Object, e As EventArgs) Handles btnSpriteAbaNomeCancel.Click
        ' Closes the rename editor and unlocks the tab strip; capture is re-enabled only while
        ' code tabs exist.
        txtSpriteAbaNome.Enabled = False
        txtSpriteAbaNome.Text = ""
        btnSpriteAbaNomeOk.Enabled = False
        btnSpriteAbaNomeCancel.Enabled = False
        tabSpriteIcones.Enabled = True
        If tabCodigo.TabCount > 0 Then btnSpriteCapturar.Enabled = True
        DesHabBotoes(16)
    End Sub


    Private Sub btnSpriteAbaNomeOk_Click(sender As Object, e As EventArgs) Handles btnSpriteAbaNomeOk.Click
        Dim NomeAntigo As String = tabSpriteIcones.SelectedTab.Text
        Dim NomeNovo As String = txtSpriteAbaNome.Text

        ' Names are compared without regard to case and the tab being renamed is skipped, so
        ' changing only the case of its own name is allowed.
        For i = 0 To tabSpriteIcones.TabCount - 1
            If UCase(NomeNovo) = UCase(tabSpriteIcones.TabPages(i).Text) And i <> tabSpriteIcones.SelectedIndex Then

                Dim Mensagem As String = "522"
                MensagemBusca(Mensagem)
                MsgBox(Mensagem, MsgBoxStyle.Critical, "")
                ' Selecting the whole entry lets the user retype it at once.
                With txtSpriteAbaNome
                    .SelectionStart = 0
                    .SelectionLength = Len(.Text)
                    .Focus()
                End With
                Exit Sub
            End If
        Next
        ' Records are tied to a tab by their ";name" ending, so they are relabelled along with the
        ' tab. Replace changes every occurrence of ";" plus the old name inside a matching record,
        ' not only the ending.
        For i = 0 To lstSpriteCaptura.Items.Count - 1
            If lstSpriteCaptura.Items(i).EndsWith(";" & NomeAntigo) Then lstSpriteCaptura.Items(i) = Replace(lstSpriteCaptura.Items(i), ";" & NomeAntigo, ";" & NomeNovo)
        Next
        If tabCodigo.TabCount > 0 Then btnSpriteCapturar.Enabled = True
        DesHabBotoes(16)
        DesHabBotoes(1)
        tabSpriteIcones.SelectedTab.Text = NomeNovo
        ' Reuses the cancel handler to close the editor and reset its controls.
        btnSpriteAbaNomeCancel.PerformClick()
        AtualizaStatusProjeto()
    End Sub

    Private Sub btnSpriteAlteraCancel_Click(sender As Object, e As EventArgs) Handles btnSpriteAlteraCancel.Click
        Dim picIcone As Object = Nothing
        ' A non-empty picSprite.Tag holds the record as it was before the first edit. It is
        ' written back at the index that follows the last ";" in the icon's Tag, so "x;12" gives
        ' 12.
        If picSprite.Tag <> "" Then
            EncontraPicIconeAtual(picIcone)
            lstSpriteCaptura.Items(Val(Strings.Right(picIcone.Tag, Len(picIcone.Tag) - InStrRev(picIcone.Tag, ";")))) = picSprite.Tag
        End If
        ' Clearing the copy ends the edit session, so the next edit stores a fresh original.
        picSprite.Tag = ""
        btnSprite8x8.PerformClick()
        DesHabBotoes(4)
        DesHabBotoes(16)
        DesHabBotoes(2)
        DesHabBotoes(1)
        DesHabBotoes(11)
        SpriteIconeDesenha()
    End Sub

    Private Sub btnSpriteAlteraOk_Click(sender As Object, e As EventArgs) Handles btnSpriteAlteraOk.Click
        Dim picIcone As Object = Nothing
        Dim Constante As String = txtSpriteConst.Text
        ' The constant must be exactly three characters with no spaces; this check runs only while
        ' the form is visible.
        If Me.Visible And (Len(Constante) <> 3 Or InStr(Constante, " ") > 0) Then
            Dim Mensagem As String = "516"
            MensagemBusca(Mensagem)
            MsgBox(Mensagem, MsgBoxStyle.Critical, "")
            txtSpriteConst.Focus()
            Exit Sub
        End If

        EncontraPicIconeAtual(picIcone)
        Dim Num As Integer = Val(Strings.Right(picIcone.Tag, Len(picIcone.Tag) - InStrRev(picIcone.Tag, ";")))
        With lstSpriteCaptura
            For i = 0 To .Items.Count - 1
                ' Constants sit at positions 133–135 and must differ from those of every other
                ' record.
                If Mid(.Items(i), 133, 3) = Constante And i <> Num Then
                    Dim Mensagem As String = "522"
                    MensagemBusca(Mensagem)
                    MsgBox(Mensagem, MsgBoxStyle.Critical, "")
                    txtSpriteConst.Focus()
                    Exit Sub
                End If
            Next
        End With


        TelaAtualizaConstante()
        If chkSpriteCorTodos.Checked Then
            With lstSpriteCaptura
                For i = 0 To .Items.Count - 1
                    ' The colour is written as two digits at positions 130 and 131, so 7 becomes
                    ' "07". Only records whose text ends with ";" and the selected tab's name are
                    ' changed.
                    If .Items(i).EndsWith(";" & tabSpriteIcones.TabPages(tabSpriteIcones.SelectedIndex).Text) Then Mid(lstSpriteCaptura.Items(i), 130, 2) = Format(picSpriteCor.Tag, "00")
                Next
            End With
        End If
        ' Clearing the copy first keeps the cancel handler from restoring the old record, so it
        ' only resets the controls.
        picSprite.Tag = ""
        btnSpriteAlteraCancel.PerformClick()
        ' Reloads the selected screen so that it shows the changed sprite.
        If cmbTelaNome.Text <> "" Then cmbTelaNome_SelectedIndexChanged(sender, e)
        AtualizaStatusProjeto()
        SpriteAtualizaBotoes(0)
        SpriteAlterado = True
    End Sub

    Private Sub btnSpriteBaixo1_Click(sender As Object, e As EventArgs) Handles btnSpriteBaixo1.Click
        Dim picIcone As Object = Nothing
        EncontraPicIconeAtual(picIcone)
        Dim Num As Integer = Val(Strings.Right(picIcone.Tag, Len(picIcone.Tag) - InStrRev(picIcone.Tag, ";")))
        ' Only the first move of an edit stores the original record for cancel.
        If picSprite.Tag = "" Then picSprite.Tag = lstSpriteCaptura.Items(Num)
        Dim Temp As String = Mid(lstSpriteCaptura.Items(Num), 57, 8)
        ' Rotates rows 1–64 down by one row. The last row (57–64) is saved, each row takes the one
        ' above, and the saved row wraps to the top. The walk goes upward so each source is read
        ' before it is overwritten.
        For Pos = 57 To 9 Step -8
            Mid(lstSpriteCaptura.Items(Num), Pos, 8) = Mid(lstSpriteCaptura.Items(Num), Pos - 8, 8)
        Next
        Mid(lstSpriteCaptura.Items(Num), 1, 8) = Temp
        SpriteDesenha(Num, 0)
        ' Reopening the drop-down lets the user repeat the move.
        btnSpriteBaixo.DropDown.Show()
    End Sub

    Private Sub btnSpriteBaixo2_Click(sender As Object, e As EventArgs) Handles btnSpriteBaixo2.Click
        Dim picIcone As Object = Nothing
        EncontraPicIconeAtual(picIcone)
        Dim Num As Integer = Val(Strings.Right(picIcone.Tag, Len(picIcone.Tag) - InStrRev(picIcone.Tag, ";")))
        If picSprite.Tag = "" Then picSprite.Tag = lstSpriteCaptura.Items(Num)
        Dim Temp As String = Mid(lstSpriteCaptura.Items(Num), 121, 8)
        ' Same downward rotation applied to the second block, 65–128.
        For Pos = 121 To 73 Step -8
            Mid(lstSpriteCaptura.Items(Num), Pos, 8) = Mid(lstSpriteCaptura.Items(Num), Pos - 8, 8)
        Next
        Mid(lstSpriteCaptura.Items(Num), 65, 8) = Temp
        SpriteDesenha(Num, 0)
        btnSpriteBaixo.DropDown.Show()
    End Sub

    Private Sub btnSpriteBaixo3_Click(sender As Object, e As EventArgs) Handles btnSpriteBaixo3.Click
        Dim picIcone As Object = Nothing
        EncontraPicIconeAtual(picIcone)
        Dim Num As Integer = Val(Strings.Right(picIcone.Tag, Len(picIcone.Tag) - InStrRev(picIcone.Tag, ";")))
        If picSprite.Tag = "" Then picSprite.Tag = lstSpriteCaptura.Items(Num)
        Dim Temp As String = Mid(lstSpriteCaptura.Items(Num), 121, 8)
        ' Treats both blocks as one 16-row column, so the row at 121 wraps round to position 1.
        For Pos = 121 To 9 Step -8
            Mid(lstSpriteCaptura.Items(Num), Pos, 8) = Mid(lstSpriteCaptura.Items(Num), Pos - 8, 8)
        Next
        Mid(lstSpriteCaptura.Items(Num), 1, 8) = Temp
        SpriteDesenha(Num, 0)
        btnSpriteBaixo.DropDown.Show()
    End Sub

    Private Sub btnSpriteCapturar_Click(sender As Object, e As EventArgs) Handles btnSpriteCapturar.Click
        ' Capturing needs at least one open code tab.
        If tabCodigo.TabCount = 0 Then
            Exit Sub
        End If
        SpriteCaptura(0)
        'Se realmente achou algum sprite na tela inclui-los nos ícones
        With lstSpriteCaptura
            If .Items.Count > 0 Then
                SpriteIconeAbaOrganiza()
                SpriteIconeAtualizaNumSprite()
                SpriteIconeContador()
                SpriteIconeDesenha()
            End If
        End With
    End Sub

    Private Sub btnSpriteCima1_Click(sender As Object, e As EventArgs) Handles btnSpriteCima1.Click
        Dim picIcone As Object = Nothing
        EncontraPicIconeAtual(picIcone)
        Dim Num As Integer = Val(Strings.Right(picIcone.Tag, Len(picIcone.Tag) - InStrRev(picIcone.Tag, ";")))
        If picSprite.Tag = "" Then picSprite.Tag = lstSpriteCaptura.Items(Num)
        Dim Temp As String = Strings.Left(lstSpriteCaptura.Items(Num), 8)
        ' Rotates rows 1–64 up by one row. The first row is saved, each row takes the one below,
        ' and the saved row goes to 57. The walk goes downward so no source is overwritten before
        ' it is read.
        For Pos = 0 To 56 Step 8
            Mid(lstSpriteCaptura.Items(Num), Pos + 1, 8) = Mid(lstSpriteCaptura.Items(Num), Pos + 9, 8)
        Next
        Mid(lstSpriteCaptura.Items(Num), 57, 8) = Temp
        SpriteDesenha(Num, 0)
        btnSpriteCima.DropDown.Show()
    End Sub

    Private Sub btnSpriteCima2_Click(sender As Object, e As EventArgs) Handles btnSpriteCima2.Click
        Dim picIcone As Object = Nothing
        EncontraPicIconeAtual(picIcone)
        Dim Num As Integer = Val(Strings.Right(picIcone.Tag, Len(picIcone.Tag) - InStrRev(picIcone.Tag, ";")))
        If picSprite.Tag = "" Then picSprite.Tag = lstSpriteCaptura.Items(Num)
        Dim Temp As String = Mid(lstSpriteCaptura.Items(Num), 65, 8)
        ' Same upward rotation on the second block, where the row at 65 wraps to 121.
        For Pos = 64 To 120 Step 8
            Mid(lstSpriteCaptura.Items(Num), Pos + 1, 8) = Mid(lstSpriteCaptura.Items(Num), Pos + 9, 8)
        Next
        Mid(lstSpriteCaptura.Items(Num), 121, 8) = Temp
        SpriteDesenha(Num, 0)
        btnSpriteCima.DropDown.Show()
    End Sub


End Class
