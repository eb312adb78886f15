Imports System.Drawing.Imaging
Imports FastColoredTextBoxNS
Imports System.IO.Ports
Imports System.Resources


Partial Public Class frmPrincipal
    Inherits Form

    ''' <summary>
    ''' Each map is stored as one lstTela entry: 4 characters per tile row by row, then ";H;V;name".
    ''' The parallel lstTelaBit14 entry holds 1 character per tile and has no suffix. A resize must
    ''' rebuild both entries with the same H and V.
    ''' </summary>
    Private Sub btnTelaNomeAlterar_Click(sender As Object, e As EventArgs) Handles btnTelaNomeAlterar.Click
        If cmbTelaNome.Text = "" Then Exit Sub
        'tela deve estar visível!
        Dim NumTela() As String
        With frmTelaTamanho
            ' ShowDialog throws on a form that is already visible, so the dialog is hidden first.
            .Hide()
            .nudTelaTamTileH.Tag = "1"
            .nudTelaTamTileV.Tag = "1"
            NumTela = Split(lstTela.Items(cmbTelaNome.SelectedIndex), ";")
            .nudTelaTamTileH.Value = CSng(NumTela(1))
            .nudTelaTamTileV.Value = CSng(NumTela(2))
            .ShowDialog()
        End With

        ' A Tag of "X" on the dialog ends the operation with the map unchanged.
        If frmTelaTamanho.Tag = "X" Then
            frmTelaTamanho.Dispose()
            Exit Sub
        End If

        Dim nmTileH As Single = frmTelaTamanho.nudTelaTamTileH.Value
        Dim nmTileV As Single = frmTelaTamanho.nudTelaTamTileV.Value
        ' The sizes are read before Dispose. A default form instance reached after Dispose would
        ' be a new form with its initial values.
        frmTelaTamanho.Dispose()
        'dim novastrings: ler strings atuais, alterar dimensões
        Dim novastr(CInt(CSng(NumTela(2)))), novastrBit14(CInt(CSng(NumTela(2)))) As String
        Dim ptM, ptN
        ptM = 1 : ptN = 1
        For n = 0 To UBound(novastr) - 1
            ' Mid is 1-based, so ptM and ptN start at 1. For example, with H=20 each data row is
            ' 80 characters and each bit row is 20.
            novastr(n) = Mid(lstTela.Items(cmbTelaNome.SelectedIndex), ptM, CSng(NumTela(1)) * 4)
            ptM += CSng(NumTela(1)) * 4
            novastrBit14(n) = Mid(lstTelaBit14.Items(cmbTelaNome.SelectedIndex), ptN, CSng(NumTela(1)))
            ptN += CSng(NumTela(1))
        Next
        'abaixo se X quadro maior q o atual
        For n = 0 To UBound(novastr) - 1
            ' Width is adjusted before height, so every old row already has the new width when
            ' rows are added or dropped. Example: going from 20 to 24 pads each data row by 16
            ' zeros and each bit row by 4.
            If nmTileH > CSng(NumTela(1)) Then
                novastr(n) = novastr(n) + StrDup(CInt((nmTileH - CSng(NumTela(1))) * 4), "0")
                novastrBit14(n) = novastrBit14(n) + StrDup(CInt(nmTileH - CSng(NumTela(1))), "0")
            End If
            If nmTileH < CSng(NumTela(1)) Then
                novastr(n) = Microsoft.VisualBasic.Left(novastr(n), nmTileH * 4)
                novastrBit14(n) = Microsoft.VisualBasic.Left(novastrBit14(n), nmTileH)
            End If
        Next
        If nmTileV > CSng(NumTela(2)) Then
            ' ptM is reused here as the first new row index, which is the old V. Example: going
            ' from 12 to 14 rows fills rows 12 and 13 with zeros at the new width.
            ptM = UBound(novastr)
            ReDim Preserve novastr(nmTileV)
            ReDim Preserve novastrBit14(nmTileV)
            For n = ptM To UBound(novastr) - 1
                novastr(n) = StrDup(CInt(nmTileH * 4), "0")
                novastrBit14(n) = StrDup(CInt(nmTileH), "0")
            Next
        End If
        If nmTileV < CSng(NumTela(2)) Then
            'mudar tamanho string
            ReDim Preserve novastr(nmTileV)
            ReDim Preserve novastrBit14(nmTileV)
        End If

        Dim novastring As String
        Dim novastringBN As String
        'projeto tem só X,Y
        For m = 0 To UBound(novastr) - 1
            novastring = novastring & novastr(m)
            novastringBN = novastringBN & novastrBit14(m)
        Next m
        ' The name is carried over unchanged from the old entry. Only H and V change.
        novastring = novastring & ";" & nmTileH & ";" & nmTileV & ";" & NumTela(3)
        lstTela.Items(cmbTelaNome.SelectedIndex) = novastring
        lstTelaBit14.Items(cmbTelaNome.SelectedIndex) = novastringBN

        'projeto tem X,Y
        cmbTelaNome_SelectedIndexChanged(sender, e)
        ' The code text is only refreshed when at least one code tab is open.
        If tabCodigo.TabCount > 0 Then
            AlterouTxt_TextChanged(sender, e)
        End If
    End Sub

    Private Sub btnTelaNomeDuplicar_Click(sender As Object, e As EventArgs) Handles btnTelaNomeDuplicar.Click
        ' The copy takes the source entry and the source name with "2" appended, in the list and
        ' in the entry's name field. Selecting the copy raises SelectedIndexChanged, which draws it.
        Dim Registro As String = lstTela.Items(cmbTelaNome.SelectedIndex)
        lstTela.Items.Add(Microsoft.VisualBasic.Left(Registro, InStrRev(Registro, ";")) & cmbTelaNome.Items(cmbTelaNome.SelectedIndex) & "2")
        lstTelaBit14.Items.Add(lstTelaBit14.Items(cmbTelaNome.SelectedIndex))
        cmbTelaNome.Items.Add(cmbTelaNome.Items(cmbTelaNome.SelectedIndex) & "2")
        cmbTelaNome.SelectedIndex = cmbTelaNome.Items.Count - 1
    End Sub

    Private Sub btnTelaNomeExcluir_Click(sender As Object, e As EventArgs) Handles btnTelaNomeExcluir.Click
        If cmbTelaNome.Text = "" Then Exit Sub
        Dim Apaga
        Dim mensagem As String = "523"
        MensagemBusca(mensagem)
        Apaga = MsgBox(mensagem, vbQuestion + vbYesNo, "")
        If Apaga = vbNo Then Exit Sub
        ' The index is saved first, because removing the selected combo item changes
        ' SelectedIndex.
        Dim indice As Integer = cmbTelaNome.SelectedIndex
        With cmbTelaNome
            lstTela.Items.RemoveAt(indice)
            lstTelaBit14.Items.RemoveAt(indice)
            .Items.RemoveAt(indice)
            ' After a delete, the first remaining map is selected. When none remain, editing and
            ' insertion are disabled.
            If .Items.Count > 0 Then
                .SelectedIndex = 0
            Else
                .SelectedIndex = -1
                .Text = ""
                .Enabled = False
                btnCodigoTelaInserir.Enabled = False
                picTela.Image = Nothing
                picTelaGrade.Tag = ""
            End If
        End With
        If cmbTelaNome.Items.Count = 0 Then DesHabBotoes(13)

    End Sub

    Private Sub btnTelaNomeExcluirTudo_Click(sender As Object, e As EventArgs) Handles btnTelaNomeExcluirTudo.Click
        ' An empty name means no map is selected, so nothing is deleted.
        If cmbTelaNome.Text = "" Then Exit Sub
        Dim Apaga
        Dim mensagem As String = "524"
        MensagemBusca(mensagem)
        Apaga = MsgBox(mensagem, vbQuestion + vbYesNo, "")
        If Apaga = vbNo Then Exit Sub
        With cmbTelaNome
            .Items.Clear()
            .SelectedIndex = -1
            .Text = ""
            .Enabled = False
        End With
        lstTela.Items.Clear()
        lstTelaBit14.Items.Clear()
        picTela.Image = Nothing
        picTelaGrade.Tag = ""
        btnCodigoTelaInserir.Enabled = False
        DesHabBotoes(13)
        AtualizaStatusProjeto()
    End Sub

    Private Sub btnTelaNomeIncluir_Click(sender As Object, e As EventArgs) Handles btnTelaNomeIncluir.Click
        'nec Sprite Icones
        If tabSpriteIcones.TabCount = 0 Then Exit Sub
        frmTelaTamanho.ShowDialog()
        If frmTelaTamanho.Tag = "X" Then frmTelaTamanho.Dispose() : Exit Sub

        Dim nTileH As Integer = frmTelaTamanho.nudTelaTamTileH.Value
        Dim nTileV As Integer = frmTelaTamanho.nudTelaTamTileV.Value
        frmTelaTamanho.Dispose()
        With cmbTelaNome
            .Enabled = True
            Dim strNum As Object
            Dim lista As String
            Dim num As String
            lista = ";"
            For n = 0 To .Items.Count - 1
                lista = lista & .Items(n) & ";"
            Next
            ' The counter starts at the item count and increases until prefix plus number is
            ' absent. The list is ";"-delimited, so the candidate only counts as taken if a name
            ' starts with it. Example: with "Tela1" and "Tela2" present, the result is "Tela3".
            strNum = .Items.Count - 1
            num = "521"
            MensagemBusca(num)
            Do
                strNum = strNum + 1
            Loop Until InStr(lista, num & Trim(strNum)) = 0
            lstTelaBit14.Items.Add(StrDup(nTileH * nTileV, "0"))
            ' A new map is all zeros. Example: 20x12 gives 960 data characters and 240 bit
            ' characters.
            lstTela.Items.Add(StrDup(nTileH * nTileV * 4, "0") & ";" & nTileH & ";" & nTileV & ";" & num & Trim(strNum))
            .Items.Add(num & Trim(strNum))
            .SelectedIndex = .Items.Count - 1
            SpriteAtualizaBotoes(0)
            DesHabBotoes(12)
            btnCodigoTelaInserir.Enabled = True
            AtualizaStatusProjeto()
        End With
    End Sub

    Private Sub btnTelaIntycolor_Click(sender As Object, e As EventArgs) Handles btnTelaIntycolor.Click
        TelaDesenhaIntycolor(3, cmbTelaNome.SelectedIndex, "")
    End Sub

    Private Sub btnTelaParmIntycolorAsm_Click(sender As Object, e As EventArgs) Handles btnTelaParmIntycolorAsm.Click
        ' Asm and Bas act as a pair. Clicking one clears the other, and clicking the checked one
        ' leaves it checked, so exactly one stays on.
        If btnTelaParmIntycolorAsm.Checked Then
            btnTelaParmIntycolorBas.Checked = False
        Else
            btnTelaParmIntycolorAsm.Checked = True
        End If
        ' The drop-down is shown again so the menu stays open after an item click.
        btnTelaParmIntycolor.DropDown.Show()
        AtualizaParmsProjeto(1)
    End Sub

    Private Sub btnTelaParmIntycolorBas_Click(sender As Object, e As EventArgs) Handles btnTelaParmIntycolorBas.Click
        If btnTelaParmIntycolorBas.Checked Then
            btnTelaParmIntycolorAsm.Checked = False
        Else
            btnTelaParmIntycolorBas.Checked = True
        End If
        btnTelaParmIntycolor.DropDown.Show()
        AtualizaParmsProjeto(1)
    End Sub

    Private Sub btnTelaParmIntycolorBitmap_Click(sender As Object, e As EventArgs) Handles btnTelaParmIntycolorBitmap.Click
        btnTelaParmIntycolor.DropDown.Show()
        btnTelaParmIntycolorBas.DropDown.Show()
    End Sub

    Private Sub btnTelaParmIntycolorFlipX_Click(sender As Object, e As EventArgs) Handles btnTelaParmIntycolorFlipX.Click
        btnTelaParmIntycolor.DropDown.Show()
        AtualizaParmsProjeto(1)
    End Sub

    Private Sub btnTelaParmIntycolorFlipY_Click(sender As Object, e As EventArgs) Handles btnTelaParmIntycolorFlipY.Click
        btnTelaParmIntycolor.DropDown.Show()
        AtualizaParmsProjeto(1)
    End Sub

    Private Sub btnTelaParmIntycolorOffset_Click(sender As Object, e As EventArgs) Handles btnTelaParmIntycolorOffset.Click
        ' The check is toggled here, and the text box is only editable while the option is
        ' checked.
        If btnTelaParmIntycolorOffset.Checked = False Then
            btnTelaParmIntycolorOffset.Checked = True
            btnTelaParmIntycolorOffsetTxt.Enabled = True
        Else
            btnTelaParmIntycolorOffset.Checked = False
            btnTelaParmIntycolorOffsetTxt.Enabled = False
        End If
        btnTelaParmIntycolor.DropDown.Show()
        AtualizaParmsProjeto(1)
    End Sub

    Private Sub btnTelaParmIntycolorOffsetTxt_GotFocus(sender As Object, e As EventArgs) Handles btnTelaParmIntycolorOffsetTxt.GotFocus
        With btnTelaParmIntycolorOffsetTxt
            ' Selecting all on focus makes typing replace the whole value.
            .SelectionStart = 0
            .SelectionLength = Len(.Text)
        End With
    End Sub

    Private Sub btnTelaParmIntycolorOffsetTxt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles btnTelaParmIntycolorOffsetTxt.KeyPress
        ' Only digits and control keys such as Backspace get through. Any other key is replaced by
        ' ChrW(0) and dropped.
        If Char.IsControl(e.KeyChar) = False AndAlso Char.IsNumber(e.KeyChar) = False Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub btnTelaParmIntycolorOffsetTxt_LostFocus(sender As Object, e As EventArgs) Handles btnTelaParmIntycolorOffsetTxt.LostFocus
        AtualizaParmsProjeto(1)
    End Sub

    Private Sub btnTelaParmIntycolorParms_Click(sender As Object, e As EventArgs) Handles btnTelaParmIntycolorParms.Click
        If btnTelaParmIntycolorParms.Checked = False Then
            btnTelaParmIntycolorParms.Checked = True
            btnTelaParmIntycolorParmsTxt.Enabled = True
        Else
            btnTelaParmIntycolorParms.Checked = False
            btnTelaParmIntycolorParmsTxt.Enabled = False
        End If
        btnTelaParmIntycolor.DropDown.Show()
        AtualizaParmsProjeto(1)
    End Sub

    Private Sub btnTelaParmIntycolorParmsTxt_GotFocus(sender As Object, e As EventArgs) Handles btnTelaParmIntycolorParmsTxt.GotFocus
        With btnTelaParmIntycolorParmsTxt
            .SelectionStart = 0
            .SelectionLength = Len(.Text)
        End With
    End Sub

    Private Sub btnTelaParmIntycolorParmsTxt_LostFocus(sender As Object, e As EventArgs) Handles btnTelaParmIntycolorParmsTxt.LostFocus
        AtualizaParmsProjeto(1)
    End Sub

    Private Sub btnTelaParmIntycolorPrint_Click(sender As Object, e As EventArgs) Handles btnTelaParmIntycolorPrint.Click
        btnTelaParmIntycolor.DropDown.Show()
        btnTelaParmIntycolorBas.DropDown.Show()
        AtualizaParmsProjeto(1)
    End Sub

    Private Sub btnTelaParmIntycolorReport_Click(sender As Object, e As EventArgs) Handles btnTelaParmIntycolorReport.Click
        btnTelaParmIntycolor.DropDown.Show()
        AtualizaParmsProjeto(1)
    End Sub

    Private Sub btnTelaParmIntycolorStub_Click(sender As Object, e As EventArgs) Handles btnTelaParmIntycolorStub.Click
        btnTelaParmIntycolor.DropDown.Show()
        btnTelaParmIntycolorBas.DropDown.Show()
        AtualizaParmsProjeto(1)
    End Sub

    Private Sub btnTelaSalvar_Click(sender As Object, e As EventArgs) Handles btnTelaSalvar.Click
        ' Me.Tag holds the project path. With no path, saving falls through to Save As.
        If Trim(Me.Tag) = "" Then btnTelaSalvarComo.PerformClick() : Exit Sub
        ' The bitmap goes into the project's folder, taking everything up to and including the
        ' last "\", and is named after the map.
        Dim nmArq As String = Microsoft.VisualBasic.Left(Me.Tag, InStrRev(Me.Tag, "\")) & cmbTelaNome.Text & ".bmp"
        TelaDesenhaIntycolor(0, cmbTelaNome.SelectedIndex, nmArq)
    End Sub

    Private Sub btnTelaSalvarComo_Click(sender As Object, e As EventArgs) Handles btnTelaSalvarComo.Click
        Dim nmArq As String = Microsoft.VisualBasic.Left(Me.Tag, InStrRev(Me.Tag, "\")) & cmbTelaNome.Text & ".bmp"

        TelaDesenhaIntycolor(1, cmbTelaNome.SelectedIndex, nmArq)

    End Sub

    Private Sub btnTelaSalvarTodos_Click(sender As Object, e As EventArgs) Handles btnTelaSalvarTodos.Click
        ' The Tag is cleared before the loop and then read as a ";"-terminated list. Each entry
        ' becomes one line of the message.
        btnTelaSalvarTodos.Tag = ""
        Dim nmArq, msgErro, mensagem As String
        For n = 0 To cmbTelaNome.Items.Count - 1
            nmArq = Microsoft.VisualBasic.Left(Me.Tag, InStrRev(Me.Tag, "\")) & cmbTelaNome.Items.Item(n) & ".bmp"
            TelaDesenhaIntycolor(2, n, nmArq)
        Next
        If Trim(btnTelaSalvarTodos.Tag) <> "" Then
            'remover último ";"
            btnTelaSalvarTodos.Tag = Microsoft.VisualBasic.Left(btnTelaSalvarTodos.Tag, Len(btnTelaSalvarTodos.Tag) - 1)
            msgErro = Replace(btnTelaSalvarTodos.Tag, ";", Chr(13) & Chr(10))
            mensagem = "542"
            MensagemBusca(mensagem)
            MsgBox(mensagem & Chr(13) & msgErro, vbInformation, "")
            btnTelaSalvarTodos.Tag = ""
        End If
    End Sub

    Private Sub btnTelaVScroll1_Click(sender As Object, e As EventArgs) Handles btnTelaVScroll1.Click
        ' Example: a value of 30 goes to 24, 24 goes to 12, and 5 goes to 0.
        Dim resto As Integer = picTelaVScroll.Value
        resto = (resto \ 12) * 12             'gerar múltiplo de 12 para alinhar figura com grid
        If resto = picTelaVScroll.Value Then resto = resto - 12
        If resto < 0 Then resto = 0
        picTelaVScroll.Value = resto
    End Sub

    Private Sub btnTelaVScroll2_Click(sender As Object, e As EventArgs) Handles btnTelaVScroll2.Click
        ' Example: a value of 30 goes to 36. If the next multiple passes Maximum it steps back 12,
        ' so with value 38 and Maximum 40 the result is 36.
        Dim resto As Integer = picTelaVScroll.Value
        resto = ((resto \ 12) + 1) * 12             'gerar múltiplo de 12 para alinhar figura com grid
        If resto = picTelaVScroll.Value Then resto = resto + 12
        If resto > picTelaVScroll.Maximum Then resto = resto - 12
        picTelaVScroll.Value = resto
    End Sub

    Private Sub cmbBin2RomSoft_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBin2RomSoft.SelectedIndexChanged
        txtBin2RomEntrada.Text = ""
        txtBin2RomSaida.Text = ""
    End Sub

    Private Sub cmbTelaBurgerNome_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTelaBurgerNome.SelectedIndexChanged
        Dim Atalho As Integer = cmbTelaBurgerNome.SelectedIndex
        ' Index 7 clears the picture and always draws with 7. Any other index draws with itself
        ' only when the drop-down item at the same position is unchecked, and with -1 otherwise.
        If Atalho = 7 Then
            picTelaBurgerCuca.Image = Nothing
        Else
            picTelaBurgerCuca.Image = picTelaBurgerCucaBackup.Image
        End If
        If Atalho = 7 Then BurgerTelaDesenhaMapa(Atalho, 0, 0) : Exit Sub

        Dim menu As Object = btnBurgerTelaAtalho.DropDownItems(Atalho)
        If menu.Checked = False Then BurgerTelaDesenhaMapa(Atalho, 0, 0) : Exit Sub
        BurgerTelaDesenhaMapa(-1, 0, 0)
    End Sub

    Private Sub cmbTelaNome_Leave(sender As Object, e As EventArgs) Handles cmbTelaNome.Leave
        With cmbTelaNome
            ' Tag holds the index of the item being edited. Because Text is free while editing, a
            ' rename is only applied when focus leaves.
            If .Text <> .SelectedItem Then          'alterado o nome!
                Dim indice As Object = CInt(.Tag)
                For n As Integer = 0 To .Items.Count - 1
                    If .Items(n).ToString = .Text Then
                        Dim mensagem As String = "522"
                        MensagemBusca(mensagem)
                        MsgBox(mensagem, vbCritical, "")
                        ' A name that matches an existing item is rejected and the old selection
                        ' is restored.
                        .SelectedIndex = indice               'revoga
                        Exit Sub
                    End If
                Next
                .Items.Item(indice) = .Text
                ' The map entry keeps its name in the field after the last ";".
                lstTela.Items(indice) = Microsoft.VisualBasic.Left(lstTela.Items(indice), InStrRev(lstTela.Items(indice), ";")) & .Text
                ' Selecting the index again raises SelectedIndexChanged so the map is redrawn.
                .SelectedIndex = indice              'deve acionar o botão
            End If
        End With
        ' The converter's map list is rebuilt on every leave so that it follows renames.
        cmbIntycolorTelaNome.Items.Clear()
        For n As Integer = 0 To cmbTelaNome.Items.Count - 1                         'montar combo Lista de telas para INTYCOLOR
            cmbIntycolorTelaNome.Items.Add(cmbTelaNome.Items(n))
        Next
    End Sub

    Private Sub cmbTelaNome_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTelaNome.SelectedIndexChanged
        'atua no valor de picTelaVScroll e picTelaHScroll baseado em quantidade de tiles total
        ' Mono also raises this when the selected screen is removed from the list (index -1).
        If cmbTelaNome.SelectedIndex = -1 Then Exit Sub
        ' The screen whose name may be edited next (cmbTelaNome_Leave).
        cmbTelaNome.Tag = cmbTelaNome.SelectedIndex
        Dim listanum As String() = Split(lstTela.Items(cmbTelaNome.SelectedIndex), ";")
        ' Both Maximum values come from the map's H and V in the entry suffix. Both scroll values
        ' go back to 0 before the redraw.
        picTelaHScroll.Maximum = Val(listanum(1)) - 17
        picTelaVScroll.Maximum = Val(listanum(2)) - 9
        picTelaHScroll.Value = 0
        picTelaVScroll.Value = 0
        TelaDesenha()
    End Sub
    Private Sub menArqAbrir_Click(sender As Object, e As EventArgs) Handles menArqAbrir.Click
        btnCodigoAbrir.PerformClick()
    End Sub

    Private Sub menArqFechar_Click(sender As Object, e As EventArgs) Handles menArqFechar.Click
        LimpaCodigos(True)
    End Sub

    Private Sub menArqNovo_Click(sender As Object, e As EventArgs) Handles menArqNovo.Click
        btnCodigoNovo.PerformClick()
    End Sub
    Private Sub menArqSalvar_Click(sender As Object, e As EventArgs) Handles menArqSalvar.Click
        btnCodigoSalvar.PerformClick()
    End Sub

    Private Sub menArqSalvarComo_Click(sender As Object, e As EventArgs) Handles menArqSalvarComo.Click
        btnCodigoSalvarComo.PerformClick()
    End Sub

    Private Sub menArqProjetoAbrir_Click(sender As Object, e As EventArgs) Handles menArqProjetoAbrir.Click
        btnMenuAbrir.PerformClick()
    End Sub

    Private Sub menArqProjetoFechar_Click(sender As Object, e As EventArgs) Handles menArqProjetoFechar.Click
        LimpaTudo(0)
    End Sub

    Private Sub menArqProjetoNovo_Click(sender As Object, e As EventArgs) Handles menArqProjetoNovo.Click
        btnMenuNovo.PerformClick()
    End Sub

    Private Sub menArqProjetoSalvar_Click(sender As Object, e As EventArgs) Handles menArqProjetoSalvar.Click
        btnMenuSalvar.PerformClick()
    End Sub

    Private Sub menArqProjetoSalvarComo_Click(sender As Object, e As EventArgs) Handles menArqProjetoSalvarComo.Click
        btnMenuSalvarComo.PerformClick()
    End Sub

    Private Sub menArqSair_Click(sender As Object, e As EventArgs) Handles menArqSair.Click

        Dim Sai As Integer = 0
        VerificaSalvaProjeto(Sai)
        If Sai = 0 Then
            ' The application exits only if Sai is still 0 after the save check. End terminates
            ' the process at once.
            Me.Dispose()
            End
        End If
    End Sub

    Private Sub menOpcoesAjuda_Click(sender As Object, e As EventArgs) Handles menOpcoesAjuda.Click
        btnMenuAjuda.PerformClick()
    End Sub

    Private Sub menOpcoesAjudaBasicEN_Click(sender As Object, e As EventArgs) Handles menOpcoesAjudaBasicEN.Click
        ' If the file can't be opened, the user sees the message together with the full path that
        ' was tried.
        On Error GoTo TrataErro
        System.Diagnostics.Process.Start("xdg-open", Chr(34) & Replace(CaminhoLib, "\", "/") & "/docs_IntyBASIC-EN.txt" & Chr(34))
        Exit Sub
TrataErro:
        Dim mensagem As Object = "547"
        MensagemBusca(mensagem)
        MsgBox(mensagem & Chr(13) & CaminhoLib & "\docs_IntyBASIC-EN.txt", vbCritical, "Erro")

    End Sub
End Class
