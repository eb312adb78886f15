' Event handlers for the main form. They start the jzIntv emulator and the intycolor converter,
' run the toolbar menu buttons, switch the sprite editor between 8x8 and 8x16, and delete a sprite
' tab. For jzIntv, Abrir stores the chosen ROM path in lblJzIntvTestar and enables Testar and
' Debug. Debug sets its own Tag and clicks Testar. Testar builds one command line from the option
' controls and either runs it directly or passes it to frmDebug. For intycolor, a cmd.exe line
' sends all console output to a temp log file, the handler waits for it to exit, and a second
' output line starting with "Used" decides whether the generated BASIC file is loaded into the
' second log box.
Imports FastColoredTextBoxNS
Imports System.Runtime.InteropServices
Imports System.Media
Imports System.Resources
Partial Public Class frmPrincipal
    Inherits Form

#Region "*** BOTÕES ***"

    '***** INTELLIVISION *****

#Region "Paleta > Jzintv"

    '> Botão Jzintv Abrir
    Private Sub btnJzIntvAbrir_Click(sender As Object, e As EventArgs) Handles btnJzIntvAbrir.Click
        ' Each message code is passed to MensagemBusca, and the same variable is then used as the
        ' description text of a file-dialog filter entry.
        Dim filtro, filtro2, filtro3 As String
        filtro = "504"
        Call MensagemBusca(filtro)
        filtro2 = "507"
        Call MensagemBusca(filtro2)
        filtro3 = "518"
        Call MensagemBusca(filtro3)

        With dlgOpenFile
            .Multiselect = False
            ' The filter has three description|pattern pairs: .bin and .int files, then .rom
            ' files, then all files.
            .Filter = filtro & "|*.bin;*.int|" & filtro2 & "|*.rom|" & filtro3 & "|*.*"
            ' Clearing FileName before ShowDialog lets an empty name after the dialog mean the
            ' user cancelled, so the previous ROM selection is kept.
            .FileName = ""
            .ShowDialog()

            If Trim(.FileName) = "" Then
            Else
                ' This label is the single source of the ROM path that Testar puts in quotes into
                ' the emulator command line.
                lblJzIntvTestar.Text = .FileName
                btnJzIntvTestar.Enabled = True
                btnJzIntvDebug.Enabled = True
            End If
        End With

    End Sub

    '> Botão Jzintv Debug
    Private Sub btnJzIntvDebug_Click(sender As Object, e As EventArgs) Handles btnJzIntvDebug.Click
        ' Any non-empty Tag means debug mode to Testar: it adds "-d " and opens frmDebug instead
        ' of running the emulator directly.
        btnJzIntvDebug.Tag = "1"
        btnJzIntvTestar.PerformClick()
    End Sub

    '> Botão Jzintv Limpar
    Private Sub btnJzIntvLimpar_Click(sender As Object, e As EventArgs) Handles btnJzIntvLimpar.Click
        ' This returns the form to its state before a ROM was chosen, with nothing that Testar or
        ' Debug could launch.
        lblJzIntvTestar.Text = ""
        btnJzIntvTestar.Enabled = False
        btnJzIntvDebug.Enabled = False
    End Sub

    '> Botão Paleta 3
    Private Sub btnJzIntvPaleta3_Click(sender As Object, e As EventArgs) Handles btnJzIntvPaleta3.Click
        Dim filtro As String
        Dim filtro2 As String

        filtro = "565"
        Call MensagemBusca(filtro)
        filtro2 = "518"
        Call MensagemBusca(filtro2)

        With dlgOpenFile
            .Multiselect = False
            ' This starts in CaminhoAppData, the folder Testar also reads Grayscale.jzp from.
            .InitialDirectory = CaminhoAppData
            .Filter = filtro & "|*.jzp|" & filtro2 & "|*.*"
            .FileName = ""
            .ShowDialog()

            If Trim(.FileName) = "" Then
            Else
                ' Testar appends this path as it stands after --gfx-palette= when the fourth
                ' palette button is checked.
                txtJzIntvPaleta3.Text = .FileName
            End If
        End With
    End Sub

    '> Botão Jzintv Testar
    Private Sub btnJzIntvTestar_Click(sender As Object, e As EventArgs) Handles btnJzIntvTestar.Click
        Dim caminho As String
        ' Index 0 receives the full command line. Indexes 1 to 10 hold option fragments that each
        ' start with a space, except 10, which holds the user's extra text.
        Dim parms(10) As String
        Dim debug As String
        Dim cor As Double

        '_   Defines o caminho:
        caminho = CaminhoLib & "\jzintv.exe "


        '_   parms(1) - Som
        '****************************************************
        If Not chkJzIntvSom.Checked Then parms(1) = " -a0"

        '_   parms(2) - Resolução
        '****************************************************
        Dim res As RadioButton
        ' The option value is the last character of the checked button's name, so a button named
        ' ending in "2" gives " -z2". One button in the group must be checked, because
        ' FirstOrDefault gives Nothing otherwise and reading Name would then throw.
        res = grpJzIntvRes.Controls.OfType(Of RadioButton)().FirstOrDefault(Function(c) c.Checked)
        parms(2) = " -z" & Microsoft.VisualBasic.Right(res.Name, 1)

        '_   parms(3) - Full Screen
        '****************************************************
        If chkJzIntvFullscreen.Checked Then
            parms(3) = " -f1"
        Else
            parms(3) = " -f0"
        End If

        '_   parms(4) - Voice
        '****************************************************
        If chkJzIntvVoice.Checked Then
            parms(4) = " -v1"
        Else
            parms(4) = " -v0"
        End If

        '_   parms(5) - ECS
        '****************************************************
        If chkJzIntvECS.Checked Then
            parms(5) = " -s1"
        Else
            parms(5) = " -s0"
        End If

        '_   parms(6) -  Cache
        '****************************************************
        Dim cache As RadioButton
        cache = grpJzIntvCache.Controls.OfType(Of RadioButton)().FirstOrDefault(Function(c) c.Checked)
        ' This uses the same last-character rule as the resolution group, here producing the -c
        ' value.
        parms(6) = " -c" & Microsoft.VisualBasic.Right(cache.Name, 1)

        '_   parms(7) - Teclado
        '****************************************************
        If Not chkJzIntvKbdHack.Checked Then
            parms(7) = ""
        Else
            ' The file path is the emulator's folder plus "kbdhackfile". Left up to the last
            ' backslash of "lib\jzintv.exe " keeps "lib\", and the trailing space after the exe
            ' name does not matter.
            parms(7) = " --kbdhackfile=" & Chr(34) & Microsoft.VisualBasic.Left(caminho, InStrRev(caminho, "\")) & "kbdhackfile" & Chr(34)
        End If

        '_   parms(8) - Modo
        '****************************************************
        If rdbJzIntvModo1.Checked Then parms(8) &= " -P"

        '_   parms(9) - Paleta
        '****************************************************
        parms(9) = " --gfx-palette="

        Dim cor2 As RadioButton
        cor2 = grpJzIntvPaleta.Controls.OfType(Of RadioButton)().FirstOrDefault(Function(c) c.Checked)
        ' Val of the name's last character chooses the palette from 0 to 3. A non-digit yields 0
        ' (NTSC), and a digit above 3 leaves the option with no value.
        cor = Val(Microsoft.VisualBasic.Right(cor2.Name, 1))
        If cor = 0 Then
            parms(9) &= "default_ntsc"
        ElseIf cor = 1 Then
            parms(9) &= "default_pal"
        ElseIf cor = 2 Then
            parms(9) &= Chr(34) & CaminhoAppData & "Grayscale.jzp" & Chr(34)
        ElseIf cor = 3 Then
            parms(9) &= txtJzIntvPaleta3.Text
        End If

        '_   parms(10) - Parâmetros Adcionais
        '****************************************************
        If Trim(txtJzIntvParmsAdc.Text) <> "" Then
            ' The extra parameters are added last, after the -E file, so they follow every
            ' generated option.
            parms(10) = txtJzIntvParmsAdc.Text
        End If

        '_   DEBUG SHELL
        '****************************************************
        If btnJzIntvDebug.Tag <> "" Then debug = "-d "

        ' The quoted program path is followed by a space, so "-d " sits directly before the quoted
        ' ROM path.
        ' Unset parms entries are Nothing and concatenate as empty text.
        parms(0) = Chr(34) & Trim(caminho) & Chr(34) & " " & debug & Chr(34) & lblJzIntvTestar.Text & Chr(34) & parms(1) & parms(2) & parms(3) & parms(4) & parms(5) & parms(6) & parms(7) & parms(8) & parms(9) & " -e " & Chr(34) & Microsoft.VisualBasic.Left(caminho, InStrRev(caminho, "\")) & "exec.bin" & Chr(34) & " -g " & Chr(34) & Microsoft.VisualBasic.Left(caminho, InStrRev(caminho, "\")) & "grom.bin" & Chr(34) & " -E " & Chr(34) & Microsoft.VisualBasic.Left(caminho, InStrRev(caminho, "\")) & "ecs.bin" & Chr(34) & " " & parms(10)

        ' In normal mode, Shell runs the line with forward slashes, keeps the window minimized
        ' with focus, and waits up to 5000 ms, blocking the form for that time.
        If btnJzIntvDebug.Tag = "" Then
            Shell(Replace(parms(0), "\", "/"), AppWinStyle.MinimizedFocus, True, 5000)
        Else
            ' Before the form is minimized, its current WindowState is stored on frmDebug's cancel
            ' menu item, and the command line reaches frmDebug through its Tag.
            frmDebug.menDebugBotoesCancela.Tag = WindowState
            WindowState = FormWindowState.Minimized
            frmDebug.Tag = parms(0)
            frmDebug.ShowDialog()
        End If

    End Sub

#End Region

    'MENU

    '> Botão Novo
    Private Sub btnMenuNovo_Click(sender As Object, e As EventArgs) Handles btnMenuNovo.Click
        Call LimpaTudo(0)
    End Sub

    '> Botão Abrir
    Private Sub btnMenuAbrir_Click(sender As Object, e As EventArgs) Handles btnMenuAbrir.Click
        Call AbreProjeto("", "")
    End Sub

    '> Botão Salvar
    Private Sub btnMenuSalvar_Click(sender As Object, e As EventArgs) Handles btnMenuSalvar.Click
        ' Salvar and Salvar Como use the same routine and differ only in the argument 0 or 1.
        Call SalvaProjeto(0)
    End Sub

    '> Botão Salvar Como
    Private Sub btnMenuSalvarComo_Click(sender As Object, e As EventArgs) Handles btnMenuSalvarComo.Click
        Call SalvaProjeto(1)
    End Sub

    '> Botão Config
    Private Sub btnMenuConfig_Click(sender As Object, e As EventArgs) Handles btnMenuConfig.Click
        frmConfig.ShowDialog()
        ' Mono leaves the window disabled when a dialog ends by Dispose.
        Enabled = True
    End Sub

    '> Botão Ajuda: InTool BR
    Private Sub btnMenuAjudaInToolBR_Click(sender As Object, e As EventArgs) Handles btnMenuAjudaInToolBR.Click
        ' Each toolbar help button triggers the matching menu item, so the button and the menu
        ' share one handler.
        menOpcoesAjudaInToolBR.PerformClick()
    End Sub

    '> Botão Ajuda: InTool EN
    Private Sub btnMenuAjudaInToolEN_Click(sender As Object, e As EventArgs) Handles btnMenuAjudaInToolEN.Click
        menOpcoesAjudaInToolEN.PerformClick()
    End Sub

    '> Botão Ajuda: BasicEN
    Private Sub btnMenuAjudaBasicEN_Click(sender As Object, e As EventArgs) Handles btnMenuAjudaBasicEN.Click
        menOpcoesAjudaBasicEN.PerformClick()
    End Sub

    '> Botão Ajuda: Constantes
    Private Sub btnMenuAjudaConstants_Click(sender As Object, e As EventArgs) Handles btnMenuAjudaConstants.Click
        menOpcoesAjudaConstants.PerformClick()
    End Sub

    '> Botão Sobre
    Private Sub btnMenuSobre_Click(sender As Object, e As EventArgs) Handles btnMenuSobre.Click
        frmSobre.ShowDialog()
        ' Enabled is set back to True here too, the same as after the config dialog.
        Enabled = True
    End Sub

    'SPRITE

#Region "Icone"


    '> Botão 8x8
    Private Sub btnSprite8x8_Click(sender As Object, e As EventArgs) Handles btnSprite8x8.Click
        ' A click never leaves the pressed size button unchecked, and the other one is cleared, so
        ' the two act as a pair. Height 163 is for 8x8 and 323 for 8x16.
        If Not btnSprite8x8.Checked Then
            btnSprite8x8.Checked = True
        End If
        picSprite.Height = 163
        btnSprite8x16.Checked = False

        Dim pic As Object
        Dim Valor As Integer

        Call EncontraPicIconeAtual(pic)
        ' The icon number is the Tag text after its last ";". For "a;b;12", the last ";" is at
        ' position 4, and Right(tag, 6-4) gives "12". A Tag with no ";" is read whole.
        Valor = Val(Microsoft.VisualBasic.Right(pic.Tag, Len(pic.Tag) - InStrRev(pic.Tag, ";")))

        ' Refresh clears the old drawing so SpriteDesenha draws at the new height.
        picSprite.Refresh()
        Call SpriteDesenha(Valor, 0)

    End Sub


    '> Botão 8x16
    Private Sub btnSprite8x16_Click(sender As Object, e As EventArgs) Handles btnSprite8x16.Click
        If Not btnSprite8x16.Checked Then
            btnSprite8x16.Checked = True
        End If
        picSprite.Height = 323
        btnSprite8x8.Checked = False

        Dim pic As Object
        Dim Valor As Integer

        Call EncontraPicIconeAtual(pic)
        Valor = Val(Microsoft.VisualBasic.Right(pic.Tag, Len(pic.Tag) - InStrRev(pic.Tag, ";")))

        picSprite.Refresh()
        Call SpriteDesenha(Valor, 0)

    End Sub

#End Region

#Region "**** Aba *****"

    '> Botão Aba Excluir
    Private Sub btnSpriteAbaExcluir_Click(sender As Object, e As EventArgs) Handles btnSpriteAbaExcluir.Click
        Dim Mensagem As String
        Dim resposta As Object

        Dim aba As String
        Dim partes() As String
        Dim achou As Boolean
        Dim indice As Object

        ' Nothing happens when there are no tabs, because SelectedIndex would not point to a page.
        If tabSpriteIcones.TabCount = 0 Then Exit Sub

        achou = False
        Dim na As Integer
        Dim ic As Integer

        aba = tabSpriteIcones.TabPages(tabSpriteIcones.SelectedIndex).Text

        For na = 0 To lstSpriteCaptura.Items.Count - 1
            ' In each capture entry, the third ";"-separated field is the icon code, and the entry
            ' belongs to a tab when it ends with ";" plus that tab's text.
            partes = Split(lstSpriteCaptura.Items(na), ";")
            For ic = 0 To lstTela.Items.Count - 1
                ' InStr matches the code anywhere in a lstTela line, so every line that contains
                ' it is rewritten to "OOO".
                If InStr(lstTela.Items(ic), partes(2)) > 0 And lstSpriteCaptura.Items(na).EndsWith(";" & aba) Then
                    ' The question is asked only at the first match, before anything is replaced,
                    ' so answering No leaves lstTela unchanged. Later matches are replaced without
                    ' asking again.
                    If achou = False Then
                        Mensagem = "538"
                        Call MensagemBusca(Mensagem)
                        resposta = MsgBox(Mensagem, vbYesNo + vbQuestion, "")
                        If resposta = vbNo Then Exit Sub
                        achou = True
                    End If
                    ' Remove o código do ícone no lstTela
                    lstTela.Items(ic) = Replace(lstTela.Items(ic), partes(2), "OOO")
                End If
            Next
        Next

        ' The user answers exactly one question either way: the in-use warning when icons were
        ' found, or the plain delete confirmation with the tab name otherwise.
        If achou = True Then
            ' Atualiza do lstTela
            Call cmbTelaNome_SelectedIndexChanged(sender, e)
        Else
            ' Verifica se o usuário realmente quer remover a aba.
            Mensagem = "508"
            Call MensagemBusca(Mensagem)
            resposta = MsgBox(Mensagem & vbCr & "(" & aba & ")", vbYesNo + vbQuestion, "")
            If resposta = vbNo Then
                Exit Sub
            End If
        End If

        ' Removendo aba do lstSpriteCaptura
        If lstSpriteCaptura.Items.Count > 0 Then
            ' After each removal the index is reset to -1 and then incremented to 0, so the scan
            ' starts again from the top. For [A;t, B;u, C;t] and tab "t", it removes item 0, then
            ' C;t, and stops when the index equals the count of 1. An empty list also stops the
            ' loop.
            indice = 0
            Do
                If lstSpriteCaptura.Items(indice).EndsWith(";" & aba) Then
                    lstSpriteCaptura.Items.RemoveAt(indice)
                    indice = -1
                End If
                indice += 1
            Loop Until indice = lstSpriteCaptura.Items.Count
        End If

        ' Removendo Aba
        tabSpriteIcones.TabPages.Remove(tabSpriteIcones.TabPages(tabSpriteIcones.SelectedIndex))

        ' DesHabBotoes(0) runs only once the last tab is gone. Project status and sprite buttons
        ' are updated on every deletion.
        If tabSpriteIcones.TabCount = 0 Then Call DesHabBotoes(0)

        Call AtualizaStatusProjeto()

        Call SpriteAtualizaBotoes(0)
    End Sub

#End Region

#End Region

#Region "*** FUNÇÕES ***"

    '***** INTELLIVISION *****


#Region "Paleta > Inty Color"

    '> Botão Inty Color: Inty Color
    Private Sub btnIntycolorIntycolor_Click(sender As System.Object, e As System.EventArgs) Handles btnIntycolorIntycolor.Click
        Dim shells(5) As String
        ' 0 - Caminho do intycolor.exe
        ' 1 - Caminho do IntelliTool.out
        ' 2 - Caminho do IntelliTool-BM1.bmp 
        ' 3 - Caminho do IntelliTool-IC.bas (intycolor com parametro -b)
        ' 4 - Caminho do IntelliTool-ICreport.bmp (intycolor com parametro -r)
        ' 5 - Caminho do IntelliTool-ICclue.txt

        Dim outputWin As ProcessStartInfo
        ' The output, BASIC and report files are fixed names in CaminhoAppData, so each run
        ' overwrites the previous run's results.
        shells(0) = CaminhoLib & "\intycolor.exe"
        shells(1) = CaminhoAppData & "Temp_IntelliTool.out"
        shells(2) = picIntycolorBmp.ImageLocation
        shells(3) = CaminhoAppData & "Temp_IntelliTool-IC.bas"
        shells(4) = CaminhoAppData & "Temp_IntelliTool-ICreport.bmp"
        shells(5) = CaminhoAppData & "Temp_IntelliTool-ICclue.txt"

        Dim parmsIntyColor As Object
        Dim codigo As Object

        ' parametros opções
        If btnIntycolorParmsBas.Checked Then parmsIntyColor &= " -b"
        ' parmsIntyColor starts as Nothing, so the first &= gives just that option text. The Asm
        ' choice adds no flag; only Bas adds -b.
        If btnIntycolorParmsBitmap.Checked Then parmsIntyColor &= " -i"
        If btnIntycolorParmsPrint.Checked Then parmsIntyColor &= " -p"
        If btnIntycolorParmsStub.Checked Then parmsIntyColor &= " -n"

        If btnIntycolorParmsFlipX.Checked Then parmsIntyColor &= " -fx"
        If btnIntycolorParmsFlipY.Checked Then parmsIntyColor &= " -fy"
        ' The offset is joined straight to the flag, for example " -o12". KeyPress on that box
        ' accepts only digits and control keys.
        If btnIntycolorParmsOffset.Checked Then parmsIntyColor &= " -o" & btnIntycolorParmsOffsetTxt.Text
        If btnIntycolorParmsReport.Checked Then parmsIntyColor &= " -r " & Chr(34) & shells(4) & Chr(34)

        ' parametros adicionais
        If btnIntycolorParmsParms.Checked Then parmsIntyColor &= " " & btnIntycolorParmsParmsTxt.Text

        ' cmd /c sends stdout to the log file, and 2>&1 adds stderr to it. The arguments are the
        ' quoted options, the source bitmap, the .bas output path and CaminhoLib, in that order.
        parmsIntyColor = " /c > " & Chr(34) & shells(1) & Chr(34) & " " & Chr(34) & shells(0) & Chr(34) & parmsIntyColor & " " & Chr(34) & shells(2) & Chr(34) & " " & Chr(34) & shells(3) & Chr(34) & " " & Chr(34) & CaminhoLib & Chr(34) & " 2>&1"

        ' All backslashes in the line, including those in the file paths, become forward slashes
        ' before cmd.exe runs it.
        outputWin = New ProcessStartInfo("cmd.exe", Replace(parmsIntyColor, "\", "/"))
        outputWin.WindowStyle = ProcessWindowStyle.Minimized

        Dim proc As Process = Process.Start(outputWin)

        ' Waiting for exit makes sure the log and output files are finished before they are read.
        ' The UI is blocked until intycolor ends.
        proc.WaitForExit()

        ' Show Log
        Dim stdoutx As String = System.IO.File.ReadAllText(shells(1))
        ' The full log is always shown, whether the run succeeded or failed.
        txtIntycolorLog1.Text = stdoutx & vbCrLf

        ' BuscaInicio do output
        Dim start1 As Integer
        ' Only the second output line is inspected. start1 is the first LF and fim2 the next (an
        ' LF is added at the end, so a one-line log gives an empty ret), so ret holds that line
        ' plus its LF. For "x\nUsed 3\n...", ret is "Used 3\n".
        start1 = InStr(stdoutx, vbLf)

        ' Busca Final do output
        Dim fim2 As Integer
        fim2 = InStr(start1 + 1, stdoutx & vbLf, vbLf)

        Dim ret As String

        ret = Mid(stdoutx, start1 + 1, fim2 - start1)
        ' Success is decided only by that line's "Used" prefix, and only then is the generated
        ' .bas file read. Any occurrence of CaminhoLib followed by "_" is removed from it.
        If ret.StartsWith("Used") Then

            tabIntycolorLog1.BackColor = System.Drawing.Color.Transparent

            stdoutx = System.IO.File.ReadAllText(shells(3))
            stdoutx = Replace(stdoutx, CaminhoLib & "_", "")
            txtIntycolorLog2.Text = stdoutx & vbCrLf
        Else
            ' On failure, the log tab turns red and is brought to the front, and SelectionLength 0
            ' clears any highlighted text.
            tabIntycolorLog1.BackColor = Color.Red
            tabIntycolorLog.SelectedTab = tabIntycolorLog1
            txtIntycolorLog1.SelectionLength = 0
        End If

        ' Show preview
        picIntycolorPreview.ImageLocation = shells(2)

        ' show report
        If btnIntycolorParmsReport.Checked Then picIntycolorReport.ImageLocation = Replace(shells(4), "\", "/")

        ' altera tela para tela selecionada.
        If Trim(cmbIntycolorTelaNome.Text) <> "" Then
            ' The rename runs on whatever the second log box holds. Every "cards" becomes the
            ' chosen screen name and "bitmaps_0" becomes "bitmaps_" plus that name, so "tela1"
            ' gives "bitmaps_tela1".
            txtIntycolorLog2.Tag = ""
            codigo = Replace(txtIntycolorLog2.Text, "cards", Trim(cmbIntycolorTelaNome.Text))
            codigo = Replace(codigo, "bitmaps_0", "bitmaps_" & Trim(cmbIntycolorTelaNome.Text))
            txtIntycolorLog2.Text = codigo
        End If


    End Sub

    ' Botão Inty Color: Grade
    Private Sub btnIntycolorIntycolorGrade_CheckedChanged(sender As Object, e As EventArgs) Handles btnIntycolorIntycolorGrade.CheckedChanged
        ' The grid overlay's visibility follows the button's checked state.
        If btnIntycolorIntycolorGrade.Checked Then
            picIntycolorBmpGrade.Visible = True
        Else
            picIntycolorBmpGrade.Visible = False
        End If
    End Sub

    '> Botão Inty Color: Limpar
    Private Sub btnIntycolorLimpar_Click(sender As Object, e As EventArgs) Handles btnIntycolorLimpar.Click
        ' This resets the converter to its empty state and turns the log tab back from the red
        ' failure color.
        btnIntycolorIntycolor.Enabled = False
        btnIntycolorParms.Enabled = False

        picIntycolorBmp.Image = Nothing
        picIntycolorPreview.Image = Nothing
        picIntycolorReport.Image = Nothing
        txtIntycolorLog1.Text = ""
        txtIntycolorLog2.Text = ""

        btnCodigoIntycolorInserir.Enabled = False

        cmbIntycolorTelaNome.Enabled = False

        tabIntycolorLog1.BackColor = Color.Transparent

    End Sub

    '> Botão Inty Color: Parms Asm
    Private Sub btnIntycolorParmsAsm_Click(sender As Object, e As System.EventArgs) Handles btnIntycolorParmsAsm.Click
        ' Asm and Bas exclude each other. A click that leaves Asm unchecked checks it again, so
        ' the handler never leaves it cleared.
        If btnIntycolorParmsAsm.Checked Then
            btnIntycolorParmsBas.Checked = False
        Else
            btnIntycolorParmsAsm.Checked = True
        End If
        ' Reopening the drop-down after the click lets several options be set in one visit.
        btnIntycolorParms.DropDown.Show()
    End Sub

    '> Botão Inty Color: Parms Basic
    Private Sub btnIntycolorParmsBas_Click(sender As Object, e As System.EventArgs) Handles btnIntycolorParmsBas.Click
        If btnIntycolorParmsBas.Checked Then
            btnIntycolorParmsAsm.Checked = False
        Else
            btnIntycolorParmsBas.Checked = True
        End If
        btnIntycolorParms.DropDown.Show()
    End Sub

    '> Botão Inty Color: Parms FlipX
    Private Sub btnIntycolorParmsFlipX_Click(sender As Object, e As System.EventArgs) Handles btnIntycolorParmsFlipX.Click
        btnIntycolorParms.DropDown.Show()
    End Sub

    '> Botão Inty Color: Parms FlipY
    Private Sub btnIntycolorParmsFlipY_Click(sender As Object, e As System.EventArgs) Handles btnIntycolorParmsFlipY.Click
        btnIntycolorParms.DropDown.Show()
    End Sub

    '> Botão Inty Color: Parms Offset
    Private Sub btnIntycolorParmsOffset_Click(sender As Object, e As System.EventArgs) Handles btnIntycolorParmsOffset.Click
        ' The offset option flips its own checked state, and its text box is editable only while
        ' the option is on.
        If btnIntycolorParmsOffset.Checked = False Then
            btnIntycolorParmsOffset.Checked = True
            btnIntycolorParmsOffsetTxt.Enabled = True
        Else
            btnIntycolorParmsOffset.Checked = False
            btnIntycolorParmsOffsetTxt.Enabled = False
        End If
        btnIntycolorParms.DropDown.Show()
    End Sub
    '!!! Botão Inty Color: Parms Offset Texto: Got Focus
    Private Sub btnIntycolorParmsOffsetTxt_GotFocus(sender As Object, e As System.EventArgs) Handles btnIntycolorParmsOffsetTxt.GotFocus
        With btnIntycolorParmsOffsetTxt
            ' Selecting the whole value on focus lets typing replace the old offset.
            .SelectionStart = 0
            .SelectionLength = Len(.Text)
        End With
    End Sub
    '!!! Botão Inty Color: Parms Offset Texto: Key Press
    Private Sub btnIntycolorParmsOffsetTxt_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles btnIntycolorParmsOffsetTxt.KeyPress
        ' Only numeric and control keys such as Backspace are kept; vbNullChar discards any other key.
        If Not Char.IsNumber(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.KeyChar = vbNullChar
        End If
    End Sub

    '> Botão Inty Color: Parms Parms
    Private Sub btnIntycolorParmsParms_Click(sender As System.Object, e As System.EventArgs) Handles btnIntycolorParmsParms.Click
        ' This uses the same toggle as Offset: the extra-parameters text is editable and used only
        ' while the option is checked.
        If btnIntycolorParmsParms.Checked = False Then
            btnIntycolorParmsParms.Checked = True
            btnIntycolorParmsParmsTxt.Enabled = True
        Else
            btnIntycolorParmsParms.Checked = False
            btnIntycolorParmsParmsTxt.Enabled = False
        End If
        btnIntycolorParms.DropDown.Show()
    End Sub
    '!!! Botão Inty Color: Parms Parms Texto: Got Focus
    Private Sub btnIntycolorParmsParmsTxt_GotFocus(sender As Object, e As System.EventArgs) Handles btnIntycolorParmsParmsTxt.GotFocus
        With btnIntycolorParmsParmsTxt
            ' The full text is selected on focus so new parameters replace the old ones.
            .SelectionStart = 0
            .SelectionLength = Len(.Text)
        End With
    End Sub

    '> Botão Inty Color: Parms Report
    Private Sub btnIntycolorParmsReport_Click(sender As System.Object, e As System.EventArgs) Handles btnIntycolorParmsReport.Click
        ' The report's checked state is read by the run handler both to add -r and to show the
        ' report image.
        btnIntycolorParms.DropDown.Show()
    End Sub


#End Region


#End Region

End Class
