' Handles the code tab's toolbar: editing commands on the active editor, bookmark management,
' option toggles, calls to test, export and save, and loading a bitmap for the image-conversion
' panel. Each editor action first fetches the current FastColoredTextBox through
' EncontraCaixaTxtAtual, which fills the variable passed to it, so each handler acts on whichever
' tab is active. The bookmark handlers keep btnCodigoBreak enabled only while the editor has
' bookmarks, and the handler that adds all bookmarks rebuilds that button's dropdown through the
' scratch list lstTemp. Each option toggle flips its own check state, saves through
' AtualizaParmsProjeto(1) and reopens its parent dropdown. Option Strict Off allows some handlers
' to call the editor late-bound through Object variables.
Option Strict Off
Option Explicit On

Imports System.Drawing.Imaging.ImageFormat
Imports FastColoredTextBoxNS

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'Rotinas
    Private Sub btnCodigoBreakExclui_Click(sender As Object, e As EventArgs) Handles btnCodigoBreakExclui.Click
        ' Declared as Object, so the Bookmarks and Selection calls below are resolved at run time.
        Dim caixa As Object
        EncontraCaixaTxtAtual(caixa)
        ' Removes the bookmark on the caret's line. When the last one is gone, the dropdown button
        ' is disabled so it never offers an empty list.
        caixa.Bookmarks.Remove(caixa.Selection.Start.iLine)
        If caixa.Bookmarks.Count = 0 Then btnCodigoBreak.Enabled = False
    End Sub

    Private Sub btnCodigoBreakExcluiTudo_Click(sender As Object, e As EventArgs) Handles btnCodigoBreakExcluiTudo.Click
        Dim caixa As FastColoredTextBox

        EncontraCaixaTxtAtual(caixa)
        ' Each pass removes the bookmarks on the line of the first remaining bookmark, so the loop
        ' shrinks the collection until it is empty.
        While caixa.Bookmarks.Count > 0
            caixa.Bookmarks.Remove(caixa.Bookmarks.GetBookmark(0).LineIndex)
        End While
        ' The button is disabled unconditionally because the loop leaves no bookmarks.
        btnCodigoBreak.Enabled = False
    End Sub

    Private Sub btnCodigoBreakInclui_Click(sender As Object, e As EventArgs) Handles btnCodigoBreakInclui.Click
        Dim caixa As Object

        EncontraCaixaTxtAtual(caixa)
        ' Bookmarks the caret's line. The count is then at least one, so the dropdown button is
        ' enabled.
        caixa.Bookmarks.Add(caixa.Selection.Start.iLine)
        If caixa.Bookmarks.Count > 0 Then btnCodigoBreak.Enabled = True
    End Sub

    ''' <summary>
    ''' Fills the btnCodigoBreak dropdown with one entry per bookmark. Existing bookmarks are
    ''' relisted as they are; with none, every line holding "PROCEDURE" and a colon is bookmarked,
    ''' when the project option allows it.
    ''' </summary>
    Private Sub btnCodigoBreakIncluiTudo_Click(sender As Object, e As EventArgs) Handles btnCodigoBreakIncluiTudo.Click
        Dim i As Integer
        Dim sLinha, strNumera, sProc As String
        Dim saToken() As String
        Dim caixa As FastColoredTextBox

        ' lstTemp is only a staging list, cleared so the dropdown receives just this run's
        ' entries.
        lstTemp.Items.Clear()

        EncontraCaixaTxtAtual(caixa)
        With caixa
            'Se sistema já tiver breakpoint então redefine os do sistema para maximizar desempenho
            If caixa.Bookmarks.Count > 0 Then

                For iCont As Integer = 0 To caixa.Bookmarks.Count - 1
                    sLinha = caixa.Lines(caixa.Bookmarks.GetBookmark(iCont).LineIndex)
                    ' A procedure line is labelled by its text before the colon. Any other line
                    ' shows its first 15 trimmed characters, with "..." when the trimmed line is
                    ' longer than 15.
                    If InStr(UCase(sLinha), "PROCEDURE") > 0 And InStr(UCase(sLinha), ":") > 0 Then
                        sProc = Trim(Strings.Left(sLinha, InStr(sLinha, ":") - 1))
                    Else
                        sProc = Trim(Strings.Left(Trim(sLinha), 15))
                        If Len(Trim(sLinha)) > 15 Then sProc = sProc & "..."
                    End If
                    ' The label uses the one-based line number padded with zeros. The pad width is
                    ' Len of the Integer expression, which is 4, so index 6 is shown as [0007].
                    strNumera = Format(caixa.Bookmarks.GetBookmark(iCont).LineIndex + 1, New String("0", Len(caixa.LinesCount + 1)))
                    lstTemp.Items.Add("[" & strNumera & "] " & sProc)
                Next
            Else
                'Usuário está definindo todos os breakpoints
                saToken = Split(lstParms.Items(1), ";")
                ' Procedures are bookmarked only when field 9 (automatic bookmarks) of the
                ' ';'-separated second parameter entry equals 1.
                If Val(saToken(9)) = 1 Then
                    For i = 0 To caixa.Lines.Count - 1
                        If InStr(UCase(caixa.Lines(i)), "PROCEDURE") > 0 And InStr(caixa.Lines(i), ":") > 0 Then
                            ' Strips "PROCEDURE" case-insensitively and every colon. For example,
                            ' "  main: Procedure" becomes "main".
                            sProc = Trim(Replace(Trim(Replace(Trim(caixa.Lines(i)), "PROCEDURE", "", , , CompareMethod.Text)), ":", ""))
                            lstTemp.Items.Add("[" & Format(i + 1, New String("0", Len(.LinesCount + 1))) & "] " & sProc)
                            caixa.Bookmarks.Add(i)
                        End If
                    Next
                End If

            End If
        End With

        ' Old entries are cleared before each rebuild so repeated clicks do not duplicate items.
        btnCodigoBreak.DropDownItems.Clear()
        For iCont As Integer = 0 To lstTemp.Items.Count - 1
            With DirectCast(btnCodigoBreak.DropDownItems.Add(lstTemp.Items(iCont)), ToolStripItem)
                ' The editor's name goes into Tag, so CodigoBreakpoint_Click can tell which editor
                ' the entry belongs to.
                .Tag = caixa.Name
                AddHandler .Click, AddressOf CodigoBreakpoint_Click
            End With
        Next
        If caixa.Bookmarks.Count > 0 Then btnCodigoBreak.Enabled = True

    End Sub

    ''' <summary>
    ''' Toggles "' " comments on the selected lines. The first selected line alone decides the mode:
    ''' when it is not already commented, every line is commented, and otherwise every line is
    ''' uncommented.
    ''' </summary>
    Private Sub btnCodigoComentar_Click(sender As Object, e As EventArgs) Handles btnCodigoComentar.Click
        Dim nLineStart, nLineEnd, nCont As Integer
        Dim sBloco(1) As String
        Dim intPos As Object
        Dim caixa As FastColoredTextBox

        EncontraCaixaTxtAtual(caixa)
        nLineStart = caixa.Selection.FromLine
        nLineEnd = caixa.Selection.ToLine
        sBloco(0) = ""

        ' Only the first character is tested, so a first line starting with "'" but no space still
        ' selects uncomment mode, and that line is left unchanged.
        If Strings.Left(Trim(caixa.Lines(nLineStart)), 1) <> "'" Then
            'Há um bloco de código para ser comentado abaixo de uma linha
            For nCont = nLineStart To nLineEnd
                ' Lines are joined with vbLf and the last separator is cut afterwards, so the
                ' result spans exactly the selected lines.
                sBloco(0) = sBloco(0) & "' " & caixa.Lines(nCont) & vbLf
            Next nCont
            'Cortando último caracter
            sBloco(0) = Strings.Left(sBloco(0), Len(sBloco(0)) - 1)
        Else
            'Há um bloco de código comentado que será descomentado
            For nCont = nLineStart To nLineEnd
                sBloco(1) = caixa.Lines(nCont)
                ' Only lines whose trimmed text starts with "' " are changed. Other lines pass
                ' through unchanged.
                If Strings.Left(Trim(sBloco(1)), 2) = "' " Then
                    intPos = InStr(sBloco(1), "' ")
                    ' Marks the first "' " with two Chr(254) characters, which are then removed
                    ' from the whole block. For example, "  ' x = 1" becomes "  x = 1", keeping
                    ' its indentation.
                    Mid(sBloco(1), intPos, 2) = Chr(254) & Chr(254)
                End If
                sBloco(0) = sBloco(0) & sBloco(1) & vbLf
            Next
            sBloco(0) = Replace(sBloco(0), Chr(254), "")
            sBloco(0) = Strings.Left(sBloco(0), Len(sBloco(0)) - 1)
        End If

        With caixa
            ' The selection is widened to whole lines, from column 0 of the first line to the end
            ' of the last, so the replacement covers complete lines in a single edit.
            .Selection.Start = New Place(0, nLineStart)
            .Selection.End = New Place(Len(.Lines(nLineEnd)), nLineEnd)
            .SelectedText = sBloco(0)
            .Refresh()
        End With
    End Sub

    Private Sub btnCodigoExportar_Click(sender As Object, e As EventArgs) Handles btnCodigoExportar.Click
        Testar(2, "")
    End Sub

    Private Sub btnCodigoIndentar_Click(sender As Object, e As EventArgs) Handles btnCodigoIndentar.Click
        Dim caixa As FastColoredTextBox
        EncontraCaixaTxtAtual(caixa)
        caixa.DoAutoIndent()
    End Sub

    Private Sub btnCodigoIntycolorInserir_Click(sender As Object, e As EventArgs) Handles btnCodigoIntycolorInserir.Click
        Dim caixa As New FastColoredTextBox
        Dim comando As String

        EncontraCaixaTxtAtual(caixa)

        comando = txtIntycolorLog2.Text
        ' Both texts must contain include "constants.bas" before it is dropped. The editor check
        ' is lowercase-based, and the Replace removes every occurrence regardless of case, so the
        ' file is never included twice.
        If (InStr(LCase(caixa.Text), "include ""constants.bas""") > 0) And (InStr(LCase(comando), "include ""constants.bas""") > 0) Then
            comando = Replace(comando, "INCLUDE ""constants.bas""", "", 1, -1, CompareMethod.Text)
        End If
        ' Inserts at the caret of the active editor.
        caixa.InsertText(comando)

    End Sub

    Private Sub btnCodigoLog_Click(sender As Object, e As EventArgs) Handles btnCodigoLog.Click

        ' The log panel's visibility mirrors the button's check state. The form is then resized to
        ' fit the new layout.
        If btnCodigoLog.Checked = False Then
            splCodigo.Panel2Collapsed = True
        Else
            splCodigo.Panel2Collapsed = False
        End If
        RedimensionaForm()
    End Sub

    Private Sub btnCodigoParmBasic_Click(sender As Object, e As EventArgs) Handles btnCodigoParmBasic.Click
        ' The sub-option handlers call PerformClick on this button, so this reopens the dropdown
        ' after each toggle.
        btnCodigoParmBasic.DropDown.Show()
    End Sub

    Private Sub btnCodigoParmBasicCc3_Click(sender As Object, e As EventArgs) Handles btnCodigoParmBasicCc3.Click
        ' The flip-check, save, reopen pattern used here is repeated by every option toggle below.
        If btnCodigoParmBasicCc3.Checked = False Then
            btnCodigoParmBasicCc3.Checked = True
        Else
            btnCodigoParmBasicCc3.Checked = False
        End If
        AtualizaParmsProjeto(1)
        btnCodigoParmBasic.PerformClick()
    End Sub

    Private Sub btnCodigoParmBasicJlp_Click(sender As Object, e As EventArgs) Handles btnCodigoParmBasicJlp.Click
        If btnCodigoParmBasicJlp.Checked = False Then
            btnCodigoParmBasicJlp.Checked = True
        Else
            btnCodigoParmBasicJlp.Checked = False
        End If
        AtualizaParmsProjeto(1)
        btnCodigoParmBasic.PerformClick()
    End Sub

    Private Sub btnCodigoParmBasicParms_Click(sender As Object, e As EventArgs) Handles btnCodigoParmBasicParms.Click
        If btnCodigoParmBasicParms.Checked = False Then
            btnCodigoParmBasicParms.Checked = True
            ' The companion text box is editable only while its option is checked.
            btnCodigoParmBasicParmsTxt.Enabled = True
        Else
            btnCodigoParmBasicParms.Checked = False
            btnCodigoParmBasicParmsTxt.Enabled = False
        End If
        AtualizaParmsProjeto(1)
        btnCodigoParmBasic.PerformClick()
    End Sub

    ''' <summary>
    ''' Saving on focus loss stores text typed into the box even though no click happens there.
    ''' </summary>
    Private Sub btnCodigoParmBasicParmsTxt_LostFocus(sender As Object, e As EventArgs) Handles btnCodigoParmBasicParmsTxt.LostFocus
        AtualizaParmsProjeto(1)
    End Sub

    Private Sub btnCodigoParmBasicTitulo_Click(sender As Object, e As EventArgs) Handles btnCodigoParmBasicTitulo.Click
        If btnCodigoParmBasicTitulo.Checked = False Then
            btnCodigoParmBasicTitulo.Checked = True
            btnCodigoParmBasicTituloTxt.Enabled = True
        Else
            btnCodigoParmBasicTitulo.Checked = False
            btnCodigoParmBasicTituloTxt.Enabled = False
        End If
        AtualizaParmsProjeto(1)
        btnCodigoParmBasic.PerformClick()
    End Sub

    Private Sub btnCodigoParmBasicTituloTxt_LostFocus(sender As Object, e As EventArgs) Handles btnCodigoParmBasicTituloTxt.LostFocus
        AtualizaParmsProjeto(1)
    End Sub

    Private Sub btnCodigoParmJz_Click(sender As Object, e As EventArgs) Handles btnCodigoParmJz.Click
        btnCodigoParmJz.DropDown.Show()
    End Sub

    Private Sub btnCodigoParmJzEcs_Click(sender As Object, e As EventArgs) Handles btnCodigoParmJzEcs.Click
        If btnCodigoParmJzEcs.Checked = False Then
            btnCodigoParmJzEcs.Checked = True
        Else
            btnCodigoParmJzEcs.Checked = False
        End If
        AtualizaParmsProjeto(1)
        btnCodigoParmJz.PerformClick()
    End Sub

    Private Sub btnCodigoParmJzKeyhack_Click(sender As Object, e As EventArgs) Handles btnCodigoParmJzKeyhack.Click
        If btnCodigoParmJzKeyhack.Checked = False Then
            btnCodigoParmJzKeyhack.Checked = True
            btnCodigoParmJzKeyhackTxt.Enabled = True
        Else
            btnCodigoParmJzKeyhack.Checked = False
            btnCodigoParmJzKeyhackTxt.Enabled = False
        End If
        AtualizaParmsProjeto(1)
        btnCodigoParmJz.PerformClick()
    End Sub

    Private Sub btnCodigoParmJzKeyhackTxt_LostFocus(sender As Object, e As EventArgs) Handles btnCodigoParmJzKeyhackTxt.LostFocus
        AtualizaParmsProjeto(1)
    End Sub

    Private Sub btnCodigoParmJzParms_Click(sender As Object, e As EventArgs) Handles btnCodigoParmJzParms.Click
        If btnCodigoParmJzParms.Checked = False Then
            btnCodigoParmJzParms.Checked = True
            btnCodigoParmJzParmsTxt.Enabled = True
        Else
            btnCodigoParmJzParms.Checked = False
            btnCodigoParmJzParmsTxt.Enabled = False
        End If
        AtualizaParmsProjeto(1)
        btnCodigoParmJz.PerformClick()
    End Sub

    Private Sub btnCodigoParmJzParmsTxt_LostFocus(sender As Object, e As EventArgs) Handles btnCodigoParmJzParmsTxt.LostFocus
        AtualizaParmsProjeto(1)
    End Sub

    Private Sub btnCodigoParmJzSom_Click(sender As Object, e As EventArgs) Handles btnCodigoParmJzSom.Click
        If btnCodigoParmJzSom.Checked = False Then
            btnCodigoParmJzSom.Checked = True
        Else
            btnCodigoParmJzSom.Checked = False
        End If
        AtualizaParmsProjeto(1)
        btnCodigoParmJz.PerformClick()
    End Sub

    Private Sub btnCodigoParmJzVoice_Click(sender As Object, e As EventArgs) Handles btnCodigoParmJzVoice.Click
        If btnCodigoParmJzVoice.Checked = False Then
            btnCodigoParmJzVoice.Checked = True
        Else
            btnCodigoParmJzVoice.Checked = False
        End If
        AtualizaParmsProjeto(1)
        btnCodigoParmJz.PerformClick()
    End Sub

    Private Sub btnCodigoNovo_Click(sender As Object, e As EventArgs) Handles btnCodigoNovo.Click
        Dim NomeTab As String

        ' MensagemBusca is handed the code and the variable's resulting text is used as the tab
        ' name, with ".bas" appended.
        NomeTab = "529"
        MensagemBusca(NomeTab)
        NomeTab = NomeTab & ".bas"
        CriaTab(NomeTab, "")
    End Sub

    Private Sub btnCodigoRedo_Click(sender As Object, e As EventArgs) Handles btnCodigoRedo.Click
        ' The new instance is replaced by EncontraCaixaTxtAtual, so Redo acts on the active
        ' editor.
        Dim caixatexto As New FastColoredTextBox

        EncontraCaixaTxtAtual(caixatexto)
        caixatexto.Redo()
    End Sub

    Private Sub btnCodigoSalvar_Click(sender As Object, e As EventArgs) Handles btnCodigoSalvar.Click
        ' Save and Save As differ only in the first argument passed to SalvaCodigo.
        SalvaCodigo(0, -1)
    End Sub

    Private Sub btnCodigoSalvarComo_Click(sender As Object, e As EventArgs) Handles btnCodigoSalvarComo.Click
        SalvaCodigo(1, -1)
    End Sub

    Private Sub btnCodigoSplash_Click(sender As Object, e As EventArgs) Handles btnCodigoSplash.Click
        Dim caixatexto As New FastColoredTextBox
        Dim sCodigo As String

        EncontraCaixaTxtAtual(caixatexto)

        sCodigo = "MODE 0,11,11,11,11: WAIT" & vbCr
        sCodigo = sCodigo & "CLS" & vbCr
        sCodigo = sCodigo & "PRINT AT(22): FOR a=7 TO 4 STEP -1: PRINT COLOR a,""\165 "":NEXT a" & vbCr
        sCodigo = sCodigo & "PRINT AT(31): FOR a=3 TO 0 STEP -1: PRINT COLOR a,""\164 "":NEXT a" & vbCr
        sCodigo = sCodigo & "PRINT AT(61)  COLOR 7,""Mattel Electronics""" & vbCr
        sCodigo = sCodigo & "PRINT AT(86)  COLOR 7,""presents""" & vbCr
        sCodigo = sCodigo & "PRINT AT(141) COLOR 7,""--- Game Title ---""" & vbCr
        sCodigo = sCodigo & "PRINT AT(201) COLOR 7,""Copr @ " & Date.Now.Year & " Mattel""" & vbCr

        caixatexto.InsertText(sCodigo)
    End Sub

    Private Sub btnCodigoSpriteInserir_Click(sender As Object, e As EventArgs) Handles btnCodigoSpriteInserir.Click

        ' Nothing is done without an open code tab, because the sprite is inserted into one.
        If tabCodigo.TabCount = 0 Then Exit Sub

        Dim retorno As Object
        ' retorno is passed to SpriteCaptura to be updated, and a result of -1 stops before the
        ' chooser dialog is drawn.
        retorno = 1
        SpriteCaptura(retorno)
        If retorno = -1 Then Exit Sub    'Houve erro.
        SpriteEscolhaDesenha()

        frmSpriteEscolha.ShowDialog()
        ' Mono leaves the window disabled when a dialog ends by Dispose.
        Enabled = True
    End Sub

    Private Sub btnCodigoSpriteLista_DropDownOpening(sender As Object, e As EventArgs) Handles btnCodigoSpriteLista.DropDownOpening
        SpriteListaTodos_Click(sender, e)
    End Sub

    Private Sub btnCodigoTestar_Click(sender As Object, e As EventArgs) Handles btnCodigoTestar.Click
        ' The debug button picks mode 1 for Testar, otherwise mode 0. Export uses mode 2.
        If btnCodigoDebug.Checked = False Then
            Testar(0, "")
        Else
            Testar(1, "")
        End If
    End Sub

    Private Sub btnCodigoUndo_Click(sender As Object, e As EventArgs) Handles btnCodigoUndo.Click
        Dim caixatexto As New FastColoredTextBox

        EncontraCaixaTxtAtual(caixatexto)
        caixatexto.Undo()
    End Sub

    ''' <summary>
    ''' Lets the user pick a bitmap for the image-conversion panel, and enables that panel's
    ''' controls only when the file really is a BMP. Every failure is reported in a message box
    ''' instead of being raised.
    ''' </summary>
    Private Sub btnIntycolorAbrir_Click(sender As Object, e As EventArgs) Handles btnIntycolorAbrir.Click
        On Error GoTo trataerro
        Dim sMsg(1), sArquivo As String
        With dlgOpenFile
            .Multiselect = False

            sMsg(0) = "505"
            MensagemBusca(sMsg(0))
            sMsg(1) = "518"
            MensagemBusca(sMsg(1))
            ' Two filter entries are built from looked-up texts: one for *.bmp, one for all files.
            .Filter = sMsg(0) & "|*.bmp|" & sMsg(1) & "|*.*"
            ' FileName is reset before the dialog, so an empty name afterwards means the user
            ' cancelled.
            .FileName = ""
            .ShowDialog()


            If Trim(.FileName) = "" Then
                'Não escolheu arquivo, usuário saiu.
                Exit Sub
            End If

            sArquivo = .FileName
        End With

        ' The format is read from the file content, not the extension, so a renamed non-bitmap is
        ' rejected. An unreadable image raises error 7 here. The image is released at once, so
        ' the file is not kept locked.
        Dim Imagem As Image = System.Drawing.Image.FromFile(sArquivo)
        Dim Formato As Guid = Imagem.RawFormat.Guid : Imagem.Dispose()
        ' Any other decodable format, such as a PNG renamed to .bmp, takes the Else branch.
        If Formato = Bmp.Guid Then
            picIntycolorBmp.ImageLocation = sArquivo
            btnIntycolorIntycolor.Enabled = True
            btnIntycolorParms.Enabled = True
            btnCodigoIntycolorInserir.Enabled = True
            cmbIntycolorTelaNome.Enabled = True
        Else
            'Não é arquivo .BMP
            sMsg(0) = "549"
            MensagemBusca(sMsg(0))
            MsgBox(sMsg(0) & vbCr & sArquivo, vbCritical, "")
            Exit Sub
        End If
        Exit Sub
trataerro:
        ' Error 7 shares the message with a non-BMP file. Other errors show a looked-up text
        ' followed by the error number and description.
        If Err.Number = 7 Then
            'Out of memory, arquivo não suportado.
            sMsg(0) = "549"
            MensagemBusca(sMsg(0))
            MsgBox(sMsg(0) & vbCr & sArquivo, vbCritical, "")
        Else
            sMsg(0) = "553"
            MensagemBusca(sMsg(0))
            MsgBox(sMsg(0) & Err.Number & vbCr & Err.Description, vbCritical, "")
        End If
        ' Clearing Err leaves no pending error state after the handler returns.
        Err.Clear()
    End Sub


End Class
