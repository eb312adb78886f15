Option Explicit On

Imports System.Threading
Imports System.IO.Ports
Imports FastColoredTextBoxNS
Imports System.Drawing.Drawing2D


Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Private Sub menOpcoesAjudaConstants_Click(sender As Object, e As EventArgs) Handles menOpcoesAjudaConstants.Click
        On Error GoTo menOpcoesAjudaConstants_Click_Error
        ' The file opens with its associated program. A missing file or a missing program jumps to
        ' the handler, which shows message 547 together with the path.
        Process.Start("xdg-open", Chr(34) & Replace(CaminhoLib, "\", "/") & "/docs_constants-bas.txt" & Chr(34))
        Exit Sub
menOpcoesAjudaConstants_Click_Error:
        Dim MensagemTemp As Object = "547"
        MensagemBusca(MensagemTemp)
        MsgBox(MensagemTemp & vbCr &
               CaminhoLib & "\docs_constants-bas.txt",
               MsgBoxStyle.Critical,
               "Erro")
    End Sub

    Private Sub menOpcoesAjudaInToolBR_Click(sender As Object, e As EventArgs) Handles menOpcoesAjudaInToolBR.Click
        On Error GoTo menOpcoesAjudaInToolBR_Click_Error
        Process.Start("xdg-open", Chr(34) & Replace(CaminhoLib, "\", "/") & "/docs_IntelliTool - Help BR.pdf" & Chr(34))
        Exit Sub
menOpcoesAjudaInToolBR_Click_Error:
        Dim MensagemTemp As Object = "547"
        MensagemBusca(MensagemTemp)
        MsgBox(MensagemTemp & vbCr &
               CaminhoLib & "\docs_IntelliTool - Help BR.pdf",
               MsgBoxStyle.Critical,
               "Erro")
    End Sub

    Private Sub menOpcoesAjudaInToolEN_Click(sender As Object, e As EventArgs) Handles menOpcoesAjudaInToolEN.Click
        On Error GoTo menOpcoesAjudaInToolEN_Click_Error
        Process.Start("xdg-open", Chr(34) & Replace(CaminhoLib, "\", "/") & "/docs_IntelliTool - Help EN.pdf" & Chr(34))
        Exit Sub
menOpcoesAjudaInToolEN_Click_Error:
        Dim MensagemTemp As Object = "547"
        MensagemBusca(MensagemTemp)
        MsgBox(MensagemTemp & vbCr &
               CaminhoLib & "\docs_IntelliTool - Help EN.pdf",
               MsgBoxStyle.Critical,
               "Erro")
    End Sub

    Private Sub menOpcoesConfig_Click(sender As Object, e As EventArgs) Handles menOpcoesConfig.Click
        btnMenuConfig.PerformClick()
    End Sub

    Private Sub menOpcoesSobre_Click(sender As Object, e As EventArgs) Handles menOpcoesSobre.Click
        btnMenuSobre.PerformClick()
    End Sub

    Private Sub menTestarDebug_Click(sender As Object, e As EventArgs) Handles menTestarDebug.Click
        ' Debug is checked before the click so the test run sees it. It stays checked afterwards.
        btnCodigoDebug.Checked = True
        btnCodigoTestar.PerformClick()
    End Sub

    Private Sub menTestarNormal_Click(sender As Object, e As EventArgs) Handles menTestarNormal.Click
        btnCodigoTestar.PerformClick()
    End Sub

    Private Sub picSprite_MouseDown(sender As Object, e As MouseEventArgs) Handles picSprite.MouseDown
        ' The first letter of the button name: "None" gives N, "Left" gives L, "Right" gives R.
        ' Because MouseMove reuses this handler, moving with no button held exits here, so only
        ' dragging draws.
        Dim BotaoMouse As String = UCase(Microsoft.VisualBasic.Left(e.Button.ToString, 1))
        'N=desativado	L/R=com botões
        If BotaoMouse = "N" Or btnSpriteAlteraOk.Enabled = False Then Exit Sub
        Dim picAtual As Object
        EncontraPicIconeAtual(picAtual)
        'Calcula em qual pixel no sprite deve ser feito o desenho
        Dim x As Integer = e.X \ 20
        Dim y As Integer = e.Y \ 20
        ' The sprite row is the number after the last ";" in the icon tag; "a;b;12" gives 12. Val
        ' returns 0 when there is no number.
        Dim LinhaSprite As Integer = Val(Microsoft.VisualBasic.Right(picAtual.Tag, Len(picAtual.Tag) - InStrRev(picAtual.Tag, ";")))
        ' Columns run 0 to 7. Rows run 0 to 7, or 0 to 15 when 8x16 is checked. Clicks outside
        ' that range change nothing.
        If x < 0 Or x > 7 Or y < 0 Or (y > 7 And btnSprite8x16.Checked = False) Or y > 15 Then Exit Sub
        'Seleciona icone de sprite, no formato igual ao usado pelo sprite, para que o redesenho simplesmente funcione
        If picSprite.Tag = "" Then picSprite.Tag = lstSpriteCaptura.Items(LinhaSprite)
        'Verifica se deve desenhar o sprite como preto ou branco
        If BotaoMouse = "L" Then
            ' Mid is 1-based and each row has 8 pixels, so x=3, y=2 sets character 20. Every
            ' button other than Left, including Middle, falls to the Else and writes "0".
            Mid(lstSpriteCaptura.Items(LinhaSprite), x + (y * 8) + 1, 1) = "1"
        Else
            Mid(lstSpriteCaptura.Items(LinhaSprite), x + (y * 8) + 1, 1) = "0"
        End If
        'Apresenta os pixels editados
        SpriteDesenha(LinhaSprite, 0)
    End Sub

    Private Sub picSprite_MouseMove(sender As Object, e As MouseEventArgs) Handles picSprite.MouseMove
        picSprite_MouseDown(sender, e)
    End Sub

    Private Sub picSprite_Paint(sender As Object, e As PaintEventArgs) Handles picSprite.Paint
        'Repinta o sprite da janela principal para fazer seleção de cor
        Dim picAtual As Object
        If btnSpriteAlteraOk.Enabled = True Then
            EncontraPicIconeAtual(picAtual)
            Dim LinhaSprite As Integer = Val(Microsoft.VisualBasic.Right(picAtual.Tag, Len(picAtual.Tag) - InStrRev(picAtual.Tag, ";")))
            SpriteDesenha(LinhaSprite, 0)
        End If
    End Sub

    Private Sub picSpriteCor_MouseDown(sender As Object, e As MouseEventArgs) Handles picSpriteCor.MouseDown
        If lstSpriteCaptura.Items.Count = 0 Then Exit Sub
        Dim picAtual As Object
        Dim PincelTemp As Object
        Dim CorTemp As Color
        EncontraPicIconeAtual(picAtual)
        'Calcula o sprite em que o evento esta ocorrendo, e sua cor, para que possa ser feita a comparação para definir a cor a ser desenhada		
        Dim x As Integer = (e.X \ 20)
        Dim y As Integer = (e.Y \ 20) * 8
        Dim LinhaSprite As Integer = Val(Microsoft.VisualBasic.Right(picAtual.Tag, Len(picAtual.Tag) - InStrRev(picAtual.Tag, ";")))
        ' The tag snapshot is taken only while a sprite is open on the first sub-tab, and only once
        ' per edit.
        If tabSpriteTela.SelectedIndex = 0 And picSprite.Tag = "" And btnSpriteAlteraOk.Enabled Then picSprite.Tag = lstSpriteCaptura.Items(LinhaSprite)
        picSpriteCor.Tag = x + y
        DefineCor(picSpriteCor.Tag, "", PincelTemp, CorTemp)
        If Microsoft.VisualBasic.Left(e.Button.ToString, 1) = "L" Then
            ' A colour above 7 is refused on one button while the other button already holds one
            ' above 7, so at most one slot keeps such an index.
            If Val(picSpriteCor.Tag) > 7 And Val(picSpriteCor2b.Tag) > 7 Then Exit Sub
            picSpriteCor2a.Tag = picSpriteCor.Tag
            picSpriteCor2a.BackColor = CorTemp
        Else
            If Microsoft.VisualBasic.Left(e.Button.ToString, 1) = "R" Then
                If Val(picSpriteCor.Tag) > 7 And Val(picSpriteCor2a.Tag) > 7 Then Exit Sub
                picSpriteCor2b.Tag = picSpriteCor.Tag
                picSpriteCor2b.BackColor = CorTemp
            End If
        End If
        With lstSpriteCaptura.Items
            ' Characters 1 to 129 are kept, the two-digit colour index replaces characters 130 and
            ' 131, and the rest follows unchanged; index 5 is written as "05". Right throws on a
            ' negative length, so each entry must hold at least 131 characters.
            .Item(LinhaSprite) = Microsoft.VisualBasic.Left(.Item(LinhaSprite), 129) & Format(picSpriteCor.Tag, "00") & Microsoft.VisualBasic.Right(.Item(LinhaSprite), Len(.Item(LinhaSprite)) - 131)
        End With
        ' Only a left-button pick redraws the sprite; a right pick is stored without repainting.
        If btnSpriteAlteraOk.Enabled And Microsoft.VisualBasic.Left(e.Button.ToString, 1) = "L" Then SpriteDesenha(LinhaSprite, 0)
    End Sub

    Private Sub picSpriteCorSwap_Click(sender As Object, e As EventArgs) Handles picSpriteCorSwap.Click
        ' Only the indexes are swapped; both colours are then rebuilt from them so the swatches
        ' match the tags.
        Dim tempcor As Object = picSpriteCor2a.Tag
        picSpriteCor2a.Tag = picSpriteCor2b.Tag
        picSpriteCor2b.Tag = tempcor
        Dim PincelTemp As Object
        Dim CorTemp As Color
        DefineCor(picSpriteCor2a.Tag, "", PincelTemp, CorTemp)
        picSpriteCor2a.BackColor = CorTemp
        DefineCor(picSpriteCor2b.Tag, "", PincelTemp, CorTemp)
        picSpriteCor2b.BackColor = CorTemp
    End Sub

    Private Sub picSpriteLibIcone_DoubleClick(sender As Object, e As EventArgs) Handles picSpriteLibIcone.DoubleClick
        ' Double-click exports only when the export button is enabled.
        If btnSpriteLibExportar.Enabled = True Then btnSpriteLibExportar.PerformClick()
    End Sub

    Private Sub picSpriteLibIcone_MouseDown(sender As Object, e As MouseEventArgs) Handles picSpriteLibIcone.MouseDown
        If lstSpriteLibTemp.Items.Count = 0 Then Exit Sub
        Dim SpriteSelTempInd As Integer
        Dim DimensionaIcone As Integer = 54
        Dim DimensionaX As Integer = e.X \ DimensionaIcone
        Dim DimensionaY As Integer = e.Y \ DimensionaIcone
        ' The library grid is 8 icons per row in 54-pixel cells. Clicks past the last loaded icon
        ' are ignored.
        SpriteSelTempInd = (DimensionaY * 8) + DimensionaX
        If SpriteSelTempInd >= lstSpriteLibTemp.Items.Count Then Exit Sub
        ' The tag holds the start and end of the selection as "x;y;index;x;y;index".
        Dim Selecao As String() = Split(picSpriteLibIcone.Tag, ";")
        'Se usar Shift, marca como final
        If Control.ModifierKeys = Keys.Shift Then
            ' "-" or an empty Tag marks that no start exists, so Shift here begins a fresh
            ' single-icon selection.
            If Selecao(0) = "-" Or Selecao(0) = "" Then
                picSpriteLibIcone.Tag = DimensionaX & ";" & DimensionaY & ";" & SpriteSelTempInd & ";" & DimensionaX & ";" & DimensionaY & ";" & SpriteSelTempInd
            Else
                picSpriteLibIcone.Tag = Selecao(0) & ";" & Selecao(1) & ";" & Selecao(2) & ";" & DimensionaX & ";" & DimensionaY & ";" & SpriteSelTempInd
            End If
        Else
            picSpriteLibIcone.Tag = DimensionaX & ";" & DimensionaY & ";" & SpriteSelTempInd & ";" & DimensionaX & ";" & DimensionaY & ";" & SpriteSelTempInd
        End If
        SpriteLibCursor()
    End Sub

    Private Sub picSpriteLibIcone_MouseWheel(sender As Object, e As MouseEventArgs) Handles picSpriteLibIcone.MouseWheel
        If lstSpriteLibTemp.Items.Count > 0 Then SpriteLibCursor()
    End Sub

    Private Sub picTela_MouseDown(sender As Object, e As MouseEventArgs) Handles picTela.MouseDown
        Dim TelaEditar As Integer
        ' Priority order is Bit14 mark, then Bit15 mark, then either selection mark, else 0. The
        ' same chain appears in picTelaBit14_MouseDown and picTelaGrade_MouseDown, so keep all
        ' three in step.
        If btnTelaEdicaoBit14Marcar.Checked = True Then
            TelaEditar = 1
        Else
            If btnTelaEdicaoBit15Marcar.Checked = True Then
                TelaEditar = 2
            Else
                If btnTelaEdicaoBit14MarcarSel.Checked = True Or btnTelaEdicaoBit15MarcarSel.Checked = True Then
                    TelaEditar = 3
                Else
                    TelaEditar = 0
                End If
            End If
        End If
        ' Passes the first letter of the button name and whether Shift is held.
        TelaClick(TelaEditar, e.X, e.Y, UCase(Microsoft.VisualBasic.Left(e.Button.ToString, 1)), Control.ModifierKeys.HasFlag(Keys.Shift))
    End Sub

    Private Sub picTela_MouseMove(sender As Object, e As MouseEventArgs) Handles picTela.MouseMove
        TelaPosicaoMouse(e.X, e.Y)
    End Sub

    Private Sub picTelaBit14_MouseDown(sender As Object, e As MouseEventArgs) Handles picTelaBit14.MouseDown
        Dim TelaEditar As Integer
        If btnTelaEdicaoBit14Marcar.Checked = True Then
            TelaEditar = 1
        Else
            If btnTelaEdicaoBit15Marcar.Checked = True Then
                TelaEditar = 2
            Else
                If btnTelaEdicaoBit14MarcarSel.Checked = True Or btnTelaEdicaoBit15MarcarSel.Checked = True Then
                    TelaEditar = 3
                Else
                    TelaEditar = 0
                End If
            End If
        End If
        TelaClick(TelaEditar, e.X, e.Y, UCase(Microsoft.VisualBasic.Left(e.Button.ToString, 1)), Control.ModifierKeys.HasFlag(Keys.Shift))
    End Sub

    Private Sub picTelaBurgerCuca_MouseDown(sender As Object, e As MouseEventArgs) Handles picTelaBurgerCuca.MouseDown
        picTelaBurgerGrade_MouseDown(sender, e)
    End Sub

    Private Sub picTelaBurgerGrade_MouseDown(sender As Object, e As MouseEventArgs) Handles picTelaBurgerGrade.MouseDown
        'Verifica se algum icone foi selecionado
        If picTelaBurgerIcones.Tag = "" Then Exit Sub
        'Verifica se o nome do arquivo foi preenchido
        If txtTelaBurgerArquivo.Tag = "" Then
            txtTelaBurgerArquivo.Tag = "*"
            txtTelaBurgerArquivo.Text = "*"
        Else
            ' The asterisk is appended only when absent, so repeated clicks do not stack it.
            If Microsoft.VisualBasic.Right(txtTelaBurgerArquivo.Text, 1) <> "*" Then txtTelaBurgerArquivo.Text = txtTelaBurgerArquivo.Text & "*"
        End If
        Dim DimensionaIcone As Integer = 25
        ' Map cells are 25 pixels square.
        Dim DimensionaX As Integer = e.X \ DimensionaIcone
        Dim DimensionaY As Integer = e.Y \ DimensionaIcone
        Dim BurgerCelula As String = UCase(Microsoft.VisualBasic.Left(e.Button.ToString, 1))
        Dim CelulaIncluir As Boolean = Control.ModifierKeys.HasFlag(Keys.Shift)
        BurgerTelaPreparaMapa(DimensionaX, DimensionaY, BurgerCelula, CelulaIncluir)
    End Sub

    Private Sub picTelaBurgerIcones_MouseDown(sender As Object, e As MouseEventArgs) Handles picTelaBurgerIcones.MouseDown
        Dim SpriteSelTempInd As Integer
        Dim DimensionaIcone As Integer = 54
        Dim DimensionaX As Integer = e.X \ DimensionaIcone
        Dim DimensionaY As Integer = e.Y \ DimensionaIcone
        ' The grid is 4 icons per row and the index is 1-based. Only indexes 1 to 9 are accepted;
        ' (60,60) gives 4 + 1 + 1 = 6.
        SpriteSelTempInd = (DimensionaY * 4) + DimensionaX + 1
        If SpriteSelTempInd >= 10 Then Exit Sub
        picTelaBurgerIcones.Tag = DimensionaX & ";" & DimensionaY & ";" & SpriteSelTempInd
        BurgerTelaCursor(SpriteSelTempInd)
    End Sub

    Private Sub picTelaGrade_MouseDown(sender As Object, e As MouseEventArgs) Handles picTelaGrade.MouseDown
        'Verifica se o nome da aba foi definido; se, sim, o click serve para sair do modo de edição do nome
        If txtSpriteAbaNome.Enabled = True Then
            ' Timer counts seconds since midnight. The loop waits about 0.1 s and pumps messages
            ' so the Tomato colour actually gets painted before it is reset; past midnight Timer
            ' starts again from 0, which also ends the wait (the Single start may be rounded a
            ' little past Timer).
            Dim Inicio As Single = Microsoft.VisualBasic.DateAndTime.Timer
            btnSpriteAbaNomeOk.BackColor = Color.Tomato
            btnSpriteAbaNomeCancel.BackColor = Color.Tomato
            'Atrasa o desligamento de modo edição do nome para que o usuário veja que foi acionado
            Do While Microsoft.VisualBasic.DateAndTime.Timer < (Inicio + 0.1) And Microsoft.VisualBasic.DateAndTime.Timer > (Inicio - 0.1)
                Application.DoEvents()
            Loop
            btnSpriteAbaNomeOk.BackColor = Color.Gainsboro
            btnSpriteAbaNomeCancel.BackColor = Color.Gainsboro
            Exit Sub
        End If
        Dim TelaEditar As Integer
        If btnTelaEdicaoBit14Marcar.Checked = True Then
            TelaEditar = 1
        Else
            If btnTelaEdicaoBit15Marcar.Checked = True Then
                TelaEditar = 2
            Else
                If btnTelaEdicaoBit14MarcarSel.Checked = True Or btnTelaEdicaoBit15MarcarSel.Checked = True Then
                    TelaEditar = 3
                Else
                    TelaEditar = 0
                End If
            End If
        End If
        TelaClick(TelaEditar, e.X, e.Y, UCase(Microsoft.VisualBasic.Left(e.Button.ToString, 1)), Control.ModifierKeys.HasFlag(Keys.Shift))
    End Sub

    Private Sub picTelaGrade_MouseMove(sender As Object, e As MouseEventArgs) Handles picTelaGrade.MouseMove
        TelaPosicaoMouse(e.X, e.Y)
    End Sub

    Private Sub picTelaHScroll_ValueChanged(sender As Object, e As EventArgs) Handles picTelaHScroll.ValueChanged
        TelaDesenha()
    End Sub

    Private Sub picTelaVScroll_ValueChanged(sender As Object, e As EventArgs) Handles picTelaVScroll.ValueChanged
        TelaDesenha()
    End Sub

    Private Sub rdbJzIntvPaleta3_CheckedChanged(sender As Object, e As EventArgs) Handles rdbJzIntvPaleta3.CheckedChanged
        ' The text box and button follow this option's state.
        If rdbJzIntvPaleta3.Checked = True Then
            txtJzIntvPaleta3.Enabled = True
            btnJzIntvPaleta3.Enabled = True
        Else
            txtJzIntvPaleta3.Enabled = False
            btnJzIntvPaleta3.Enabled = False
        End If
    End Sub

    Private Sub rdbSpriteAnima_Click(sender As Object, e As EventArgs) Handles rdbSpriteAnima.Click
        If tabSpriteIcones.TabCount = 0 Then Exit Sub 'Se não existir nenhuma icone, sai da subrotina
        ' Checked follows the timer, so each click alternates between play and stop (Mono checks
        ' the button on a click even without AutoCheck).
        rdbSpriteAnima.Checked = Not tmrAnima.Enabled
        If rdbSpriteAnima.Checked = True Then
            rdbSpriteAnima.Text = "■"
        Else
            rdbSpriteAnima.Text = "►"
        End If
        If rdbSpriteAnima.Checked = True Then
            Dim AnimaTempTexto As String()
            Dim AnimaTempNumero(1) As String
            EncontraPicIconeAtual(picSpriteAnimaTempPic)
            ' An empty selection undoes the toggle above, label too, so the timer is never started.
            If picSpriteAnimaTempPic.Tag = "" Then
                rdbSpriteAnima.Checked = Not rdbSpriteAnima.Checked
                rdbSpriteAnima.Text = "►"
                Exit Sub 'Se a animação for vazia, sai da subrotina
            End If
            AnimaTempTexto = Split(picSpriteAnimaTempPic.Tag, ";")
            ' The first frame is row*8 + column from tag fields 1 and 0. The last frame adds the
            ' span between fields 2 and 5. Tag "2;1;10;5;1;13" gives 10 to 13.
            AnimaTempNumero(0) = (CInt(AnimaTempTexto(1)) * 8) + CInt(AnimaTempTexto(0))
            AnimaTempNumero(1) = AnimaTempTexto(5) - AnimaTempTexto(2) + AnimaTempNumero(0)
            ' Both leading fields start at the first frame and the third holds the last frame.
            tmrAnima.Tag = AnimaTempNumero(0) & ";" & AnimaTempNumero(0) & ";" & AnimaTempNumero(1)
            tmrAnima.Start()
        Else
            tmrAnima.Stop()
        End If
    End Sub

    Private Sub splCodigo_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles splCodigo.SplitterMoved
        ' Layout is recalculated only once the form is shown.
        If Me.Visible = True Then RedimensionaForm()
    End Sub

    Private Sub tabCodigoLog_Click(sender As Object, e As EventArgs) Handles tabCodigoLog.Click
        'So redimensiona o form caso algum dos logs esteja aberto
        If tabCodigoLog.SelectedIndex = 1 Or tabCodigoLog.SelectedIndex = 3 Then RedimensionaForm()
    End Sub

    Private Sub tabGeral_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabGeral.SelectedIndexChanged
        'Ativa/desativa botões e exibe avisos para qualquer aba selecionada, com exceção de Sprites
        SpriteAtualizaBotoes(0)
        'Função que habilita o mover o mouse sobre o sprite, para elaboração de tela a partir de sprites, somente quando as condições forem obedecidas. Não é possível usar um bloco de código direto em tabGeral_Enter, para que funcione tanto ao acessa-la, quanto ao voltar para ela a partir de outra aba.
        If tabGeral.SelectedIndex = 1 And tabSpriteTela.SelectedIndex = 1 Then SpriteLibCursor()
        'Cursores de seleção do icone somente existem na aba Sprite
        If tabGeral.SelectedIndex <> 1 Then
            DesHabBotoes(2)
            DesHabBotoes(14)
            btnSpriteInverterCor.Enabled = False
        End If
        Select Case tabGeral.SelectedIndex
            Case 0
                If lstSpriteCaptura.Items.Count > 0 Then
                    btnCodigoSpriteLista.Enabled = True
                Else
                    btnCodigoSpriteLista.Enabled = False
                End If
                If txtTilesLog2.Text <> "" Then
                    btnCodigoTelaInserir.Enabled = True
                Else
                    btnCodigoTelaInserir.Enabled = False
                End If
                picSpriteCor.Enabled = False
                ' The warning appears only when sprites changed and at least one code tab is open.
                If SpriteAlterado = True And tabCodigo.TabCount > 0 Then
                    Dim MensagemTemp As String
                    MensagemTemp = "554"
                    MensagemBusca(MensagemTemp)
                    MsgBox(MensagemTemp, MsgBoxStyle.Information, "")
                End If
            Case 1
                picSpriteCor.Enabled = True
                If tabSpriteTela.SelectedIndex = 2 Then tabTilesLog.Visible = True
        End Select
        ' Both are reset on every tab change, whichever tab is entered.
        SpriteAlterado = False
        ReDim LinhaVoltar(0)
    End Sub

    Private Sub tabGeral_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles tabGeral.Selecting
        ' Receives the cancel arguments, so the switch can be refused before it happens.
        VerificaOpcaoAberta(e)
    End Sub

End Class
