' Event handlers and shared state for a FastColoredTextBox code editor and a sprite-icon editor
' hosted on frmPrincipal. The editor handlers mark the selected tab as modified, highlight
' repeated words, and on right-click either show help text taken from lstHelp or jump to a
' matching label line. Jumps push the previous caret line onto LinhaVoltar, and Ctrl+right-click
' pops it. The sprite handlers work on lstSpriteCaptura, where each row ends with the name of the
' icon tab that owns it, and they redraw and refresh the project after changing it. Most handlers
' first call EncontraCaixaTxtAtual or EncontraPicIconeAtual to reach the active control.
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports FastColoredTextBoxNS
Imports System.Media

Partial Module modPrincipal
    Public AbaAtiva As Integer
    ''' <summary>
    ''' The startup path has its forward slashes turned into backslashes and gets a trailing
    ''' backslash, so callers can append a file name directly.
    ''' </summary>
    Public CaminhoAppData As String = Replace(Application.StartupPath, "/", "\") & "\"
    Public CaminhoApp As String
    ''' <summary>
    ''' The same normalized startup path with "\prg" appended and no trailing separator.
    ''' </summary>
    Public CaminhoLib As String = Replace(Application.StartupPath, "/", "\") & "\prg"
    Public EstiloCorSelect As Style
    ''' <summary>
    ''' Stack of caret line numbers, stored as strings, saved before each label jump. Element 0 is a
    ''' sentinel that is never popped; the top element is the most recent origin.
    ''' </summary>
    Public LinhaVoltar() As String
    Public picSpriteAnimaTempPic As PictureBox
    ''' <summary>
    ''' A 52x52 scratch bitmap. The Graphics on the next line is created from it at module start and
    ''' stays bound to this bitmap.
    ''' </summary>
    Public picSpriteAnimaTempBmp As New Bitmap(52, 52)
    Public picSpriteAnimaTempGraph As Graphics = Graphics.FromImage(picSpriteAnimaTempBmp)
    Public Processo2 As Process
    Public SpriteAlterado As Boolean
    Public TipoArqAtual As Integer

    Private ACpopupMenu As AutocompleteMenu
    Private ACkeywords() As String = {"ASM ", "BITMAP ", "BITMAP INVERSE", "BITMAP MIRROR_X", "BITMAP NORMAL", "BORDER ", "CALL NAME ", "CLS", "COL0", "COL1", "COL2", "COL3", "COL4", "COL5", "COL6", "COL7", "CONST", "DATA ", "DATA PACKED ", "DATA VARPTR ", "DEF FN ", "DEFINE ", "DEFINE ALTERNATE ", "DIM ", "ECS.AVAILABLE", "EXIT DO", "EXIT FOR", "EXIT WHILE", "FLASH ERASE ", "FLASH INIT", "FLASH INIT SIZE ", "FLASH.FIRST", "FLASH.LAST", "FRAME ", "GOSUB ", "GOTO ", "INCLUDE ", "MUSIC.PLAYING", "NTSC", "ON ", "ON FRAME GOSUB ", "OPTION EXPLICIT", "OPTION EXPLICIT OFF", "OPTION EXPLICIT ON", "OPTION WARNINGS OFF", "OPTION WARNINGS ON", "PLAY ", "PLAY FULL", "PLAY FULL NO DRUMS", "PLAY NONE", "PLAY OFF", "PLAY SIMPLE", "PLAY SIMPLE NO DRUMS", "PLAY VOLUME ", "PRINT ", "RAND", "READ ", "REM ", "RESTORE ", "RETURN", "SCREEN ", "SCREEN DISABLE", "SCREEN ENABLE", "SCROLL ", "SIGNED", "SOUND ", "SPRITE ", "STACK_CHECK", "UNSIGNED", "VOICE ", "VOICE INIT", "VOICE NUMBER ", "VOICE PLAY", "VOICE PLAY WAIT ", "VOICE WAIT", "VOICE.AVAILABLE", "VOICE.PLAYING", "WAIT"}
    ''' <summary>
    ''' Each snippet contains one ^ and ends with a line feed. Multi-line blocks separate their
    ''' lines with vbLf.
    ''' </summary>
    Private ACsnippets() As String = {"MODE 0, ^, , , " & vbLf,
                                     "MODE 1" & vbLf,
                                     "IF ^" & vbLf & vbLf & "END IF" & vbLf,
                                     "IF ^" & vbLf & vbLf & "ELSE" & vbLf & vbLf & "END IF" & vbLf,
                                     "IF ^" & vbLf & vbLf & "ELSEIF" & vbLf & vbLf & "ELSE" & vbLf & vbLf & "END IF" & vbLf,
                                     "FOR ^" & vbLf & vbLf & "NEXT" & vbLf,
                                     "FOR ^a = b TO c" & vbLf & vbLf & "NEXT a" & vbLf,
                                     "FOR ^a = b TO c STEP d" & vbLf & vbLf & "NEXT a" & vbLf,
                                     "WHILE" & vbLf & "^" & vbLf & "WEND" & vbLf,
                                     "DO" & vbLf & "^" & vbLf & "LOOP" & vbLf,
                                     "DO WHILE" & vbLf & "^" & vbLf & "LOOP" & vbLf,
                                     "DO UNTIL" & vbLf & "^" & vbLf & "LOOP" & vbLf,
                                     "DO" & vbLf & "^" & vbLf & "LOOP WHILE" & vbLf,
                                     "DO" & vbLf & "^" & vbLf & "LOOP UNTIL" & vbLf,
                                     "ON ^a GOTO " & vbLf,
                                     "ON ^a GOSUB " & vbLf,
                                     "ON ^a FAST GOTO " & vbLf,
                                     "ON ^a FAST GOSUB " & vbLf}
    Private ACdeclarationSnippets() As String = {"BACKTAB(^)", "#MOBSHADOW(^)", "FLASH READ ^,VARPTR #array()", "FLASH WRITE ^,VARPTR #array()", "LEN(^)", "POKE ^,", "POS(^)", "PRINT AT(^)", "PRINT AT SCREENPOS(^) ", "RAND(^)", "RANDOM(^)"}
    ''' <summary>
    ''' The last LastVisit value written. SelectionChangedDelayed compares against it so the same
    ''' line is not stamped again.
    ''' </summary>
    Private UltimaVisitaLinha As Date = Date.Now

    ''' <summary>
    ''' ANSI import of the Win32 call. The caller must pass a preallocated string of shortBufferSize
    ''' characters; the return value is the length written.
    ''' </summary>
    Public Declare Function GetShortPathName Lib "kernel32" Alias "GetShortPathNameA" (ByVal longPath As String, ByVal shortPath As String, ByVal shortBufferSize As Integer) As Integer

    Public Sub AlterouTxt_KeyDown(sender As Object, e As KeyEventArgs)
        ' The Caps Lock indicator is refreshed on every key press in the editor, not only when
        ' Caps Lock itself is pressed.
        If Control.IsKeyLocked(Keys.CapsLock) Then
            frmPrincipal.lblCapsLock.Visible = True
        Else
            frmPrincipal.lblCapsLock.Visible = False
        End If

        ' Both Ctrl and Alt must be held, so a plain Ctrl+S does not trigger this save.
        If e.Control AndAlso e.Alt AndAlso e.KeyCode = Keys.S Then
            SalvaCodigo(0, -1)
        End If
    End Sub

    Public Sub AlterouTxt_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        Dim sPalavra, sTooltip As String
        Dim sTexto(), sTexto1() As String
        ' This fresh instance is only a placeholder. The later calls act on whatever box
        ' EncontraCaixaTxtAtual leaves in txtAtual.
        Dim txtAtual As FastColoredTextBox = New FastColoredTextBox
        Dim iVer, iVer1 As Integer

        With frmPrincipal
            ' Only the first letter of the MouseButtons name is tested, so "Right" takes this
            ' branch. Left, Middle, XButton and None all fall to Case Else.
            Select Case UCase(Left(e.Button.ToString, 1))
                Case "R"
                    ' ModifierKeys must equal Control alone. Ctrl+Shift therefore counts as "not
                    ' Ctrl" and takes the lookup path instead of going back.
                    If Not Control.ModifierKeys = Keys.Control Then
                        sTooltip = ""

                        EncontraCaixaTxtAtual(txtAtual)
                        sPalavra = UCase(Trim(txtAtual.SelectedText))

                        If Not Trim(sPalavra) = "" Then
                            For iVer = 0 To .lstHelp.Items.Count - 1
                                ' Help entries have the form "KEY|part;part". The key is compared
                                ' with the trimmed, uppercased selection, so only uppercase keys
                                ' can match. Example: "PRINT|PRINT expr;Shows text" produces the
                                ' tooltip "PRINT expr", vbCr, "Shows text", vbCr.
                                sTexto = Split(.lstHelp.Items(iVer), "|")
                                If sPalavra = sTexto(0) Then
                                    sTexto1 = Split(sTexto(1), ";")

                                    For iVer1 = 0 To UBound(sTexto1)
                                        sTooltip &= sTexto1(iVer1) & vbCr
                                    Next iVer1

                                    ' The first matching help entry wins, and later duplicates are
                                    ' ignored.
                                    Exit For
                                End If
                            Next iVer

                            ' With no help text, the selected word is treated as a label to jump
                            ' to.
                            If Not Trim(sTooltip) = "" Then
                                .tipPrincipal.SetToolTip(txtAtual, sTooltip)
                            Else
                                With txtAtual
                                    For iVer = 0 To .Lines.Count - 1
                                        ' Lowercasing both sides makes the binary InStr behave
                                        ' case-insensitively. The start test uses the trimmed
                                        ' line, but the colon positions are measured in the
                                        ' untrimmed line. Inside the parentheses, And binds
                                        ' tighter than Or. Example: the word MAIN (length 4)
                                        ' matches the line "main:", because the colon is at
                                        ' position 5, which is Len + 1.
                                        If InStr(Trim(LCase(.Lines.Item(iVer))), LCase(sPalavra), vbBinaryCompare) = 1 And (InStr(UCase(.Lines.Item(iVer)), "PROCEDURE", vbBinaryCompare) > 0 And InStr(.Lines.Item(iVer), ":", vbBinaryCompare) = Len(Trim(sPalavra)) Or InStr(.Lines.Item(iVer), ":", vbBinaryCompare) = Len(sPalavra) + 1) Then
                                            ' The current caret line is pushed before moving, so
                                            ' Ctrl+right-click can return to it.
                                            ReDim Preserve LinhaVoltar(UBound(LinhaVoltar) + 1)
                                            LinhaVoltar(UBound(LinhaVoltar)) = .Selection.Start.iLine

                                            With .Selection
                                                ' Places the caret at column 0 of the found line.
                                                ' DoSelectionVisible then scrolls that line into
                                                ' view.
                                                .Start = New Place(0, iVer)
                                            End With

                                            .DoSelectionVisible()
                                            .Invalidate()
                                            .Focus()
                                            ' Only the first line that qualifies is used as the
                                            ' jump target.
                                            Exit For
                                        End If
                                    Next iVer
                                End With

                            End If
                        End If
                    Else

                        ' An empty array gets the sentinel slot so that the UBound checks below
                        ' work.
                        If UBound(LinhaVoltar) = -1 Then
                            ReDim LinhaVoltar(0)
                        End If

                        ' A pop happens only when a real entry sits above the sentinel; slot 0 is
                        ' never used as a target.
                        If UBound(LinhaVoltar) > 0 Then
                            EncontraCaixaTxtAtual(txtAtual)
                            With txtAtual

                                With .Selection
                                    ' The stored string is converted implicitly to the Integer
                                    ' line index that Place expects.
                                    .Start = New Place(0, LinhaVoltar(UBound(LinhaVoltar)))
                                End With

                                .DoSelectionVisible()
                                .Invalidate()
                                .Focus()
                                ' Pops the entry that was just restored.
                                ReDim Preserve LinhaVoltar(UBound(LinhaVoltar) - 1)
                            End With
                        End If
                    End If
                Case Else
                    ' Any non-right button clears every tooltip, so a help tip disappears on the
                    ' next left click.
                    .tipPrincipal.RemoveAll()
            End Select
        End With
    End Sub

    Public Sub AlterouTxt_SelectionChangedDelayed(sender As Object, e As EventArgs)
        Dim vetor() As Range
        Dim visibleText As FastColoredTextBox = New FastColoredTextBox
        EncontraCaixaTxtAtual(visibleText)

        ' Only an empty selection on an existing line is stamped. The bound check keeps the
        ' indexer within LinesCount.
        If visibleText.Selection.IsEmpty AndAlso visibleText.Selection.Start.iLine < visibleText.LinesCount Then
            If Not UltimaVisitaLinha = visibleText(visibleText.Selection.Start.iLine).LastVisit Then
                visibleText(visibleText.Selection.Start.iLine).LastVisit = Date.Now
                UltimaVisitaLinha = visibleText(visibleText.Selection.Start.iLine).LastVisit
            End If
        End If
        'remove highlighting from previous highlighted words
        visibleText.VisibleRange.ClearStyle({EstiloCorSelect})
        'highlight same words
        If visibleText.Selection.IsEmpty Then
            ' GetFragment("\w") expands from the caret over word characters. A caret on whitespace
            ' yields "", which returns after the old highlight has been cleared. The word contains
            ' only \w characters, so inserting it unescaped into the regex is harmless.
            Dim text As String = visibleText.Selection.GetFragment("\w").Text
            If text.Length = 0 Then Return
            'find and style same words
            vetor = visibleText.VisibleRange.GetRanges("\b" + text + "\b").ToArray

            ' A word is highlighted only when it appears at least twice in the visible range. A
            ' lone occurrence stays plain.
            If vetor.Length > 1 Then
                For Each r As Range In vetor
                    r.SetStyle(EstiloCorSelect)
                Next
            End If
        End If
    End Sub

    Public Sub AlterouTxt_TextChanged(sender As Object, e As EventArgs)

        Dim TextoAba As String

        With frmPrincipal
            ' The sender is ignored; the selected tab is assumed to be the one whose text changed.
            TextoAba = .tabCodigo.TabPages(.tabCodigo.SelectedIndex).Text

            ' The InStr check adds the "*" only once, so repeated edits never produce "**".
            If InStr(TextoAba, "*") = 0 Then
                .tabCodigo.TabPages(.tabCodigo.SelectedIndex).Text = TextoAba & "*"
            End If

            AtualizaStatusProjeto()

        End With

    End Sub
    Public Sub CodigoBreakpoint_Click(sender As Object, e As EventArgs)
        Dim sNome As String
        Dim theTextbox As FastColoredTextBoxNS.FastColoredTextBox
        Dim lLinha As Single
        Dim iVer As Integer

        ' The menu caption is expected to look like "[12] …": Mid takes the characters between the
        ' first character and "]". For "[12] x", "]" is at position 4, so Mid(s, 2, 2) gives "12",
        ' and the caret goes to line index 11.
        lLinha = Val(Mid(sender.ToString, 2, InStr(sender.ToString, "]") - 2))
        ' The sender's Tag holds the name of the target editor. Find searches all nested controls
        ' for it.
        theTextbox = frmPrincipal.Controls.Find(sender.Tag, True).FirstOrDefault

        With theTextbox
            .Selection.Start = New Place(0, CInt(lLinha - 1))
            .DoSelectionVisible()
            .Invalidate()
            .Focus()
        End With

        For iVer = 0 To frmPrincipal.tabCodigo.TabCount - 1
            ' Tab pages named "txtCodigoAba<n>" pair with editors named "txtCodigo<n>". For
            ' example, "txtCodigoAba3" becomes "txtCodigo3".
            sNome = "txtCodigo" & Val(Replace(frmPrincipal.tabCodigo.TabPages(iVer).Name, "txtCodigoAba", ""))
            If sNome = theTextbox.Name Then
                frmPrincipal.tabCodigo.SelectedIndex = iVer

                Exit For
            End If
        Next iVer
    End Sub

    Public Sub FocoTxt_Paint(sender As Object, e As EventArgs)

        ' The paint handler doubles as a tab-change detector: project parameters are refreshed
        ' only when the selected tab differs from AbaAtiva.
        If Not AbaAtiva = frmPrincipal.tabCodigo.SelectedIndex Then
            AtualizaParmsProjeto(2)
        End If

        If Control.IsKeyLocked(Keys.CapsLock) Then
            frmPrincipal.lblCapsLock.Visible = True
        Else
            frmPrincipal.lblCapsLock.Visible = False
        End If
    End Sub

    Public Sub MenuRecentesArqs_Click(sender As Object, e As EventArgs)
        Dim iVer As Integer
        Dim TextoMenu As String
        Dim CaminhoArq As String
        Dim iPosMenu As Integer = 6

        TextoMenu = sender.ToString
        ' The digit after the caption's first character selects the entry. Digits 1 to 9 map to
        ' dropdown indexes 6 to 14, and 0 (Val gives -1 + 6 = 5, below 6) maps to 15. Example:
        ' digit 3 gives 3 - 1 + 6 = 8.
        iVer = Val(Mid(TextoMenu, 2, 1)) - 1 + iPosMenu
        If iVer < iPosMenu Then
            iVer = 9 + iPosMenu
        End If

        ' Dropping the first four characters leaves the file name, trimmed of surrounding spaces.
        TextoMenu = Trim(Right(TextoMenu, Len(TextoMenu) - 4))

        ' The folder comes from the ToolTipText of the dropdown item at the computed index and is
        ' joined to the name with a backslash.
        CaminhoArq = frmPrincipal.menArqCodigo.DropDownItems.Item(iVer).ToolTipText & "\" & TextoMenu

        CriaTab(TextoMenu, CaminhoArq)
        AtualizaStatusProjeto()
    End Sub

    Public Sub MenuRecentesProj_Click(sender As Object, e As EventArgs)
        AbreProjeto(sender.ToString, sender.ToolTipText)
    End Sub

    Public Sub SpriteIconeAbaMove_Click(sender As Object, e As EventArgs)
        Dim picLocal As PictureBox
        Dim abaDestino As Object
        Dim TextoAba As String
        Dim vetorInfo() As String
        Dim iPosIcone(2) As Integer
        Dim iVer As Integer

        EncontraPicIconeAtual(picLocal)
        ' Field 2 of the icon Tag is the first row of its block and field 5 is the last; the row
        ' count is last - first + 1.
        vetorInfo = Split(picLocal.Tag, ";")
        iPosIcone(0) = CInt(Val(vetorInfo(2)))
        iPosIcone(1) = CInt(Val(vetorInfo(5)))
        iPosIcone(2) = iPosIcone(1) - iPosIcone(0) + 1
        Dim volta As Boolean
        Dim indice As Integer

        With frmPrincipal
            abaDestino = .Controls.Find(sender.Tag, True).FirstOrDefault
            TextoAba = .tabSpriteIcones.SelectedTab.Text
        End With

        volta = False
        ' The move happens only when VerificaLimiteSprites leaves volta True for the destination
        ' tab and this row count.
        VerificaLimiteSprites(abaDestino.Text, iPosIcone(1) - iPosIcone(0) + 1, volta)

        If volta Then
            With frmPrincipal
                For iVer = iPosIcone(0) To iPosIcone(1)
                    ' Replace with a count of 1 rewrites only the first ";oldTab" occurrence,
                    ' retagging each row to the destination tab.
                    .lstSpriteCaptura.Items.Item(iVer) = Replace(.lstSpriteCaptura.Items.Item(iVer), ";" & TextoAba, ";" & abaDestino.Text, 1)
                Next iVer

                ' Each pass appends the row at the block start and then removes it, so the block
                ' ends up at the tail in its original order. Example: for rows 4 to 6 of 10, row 4
                ' moves first and row 5 slides into index 4.
                For iVer = iPosIcone(0) To iPosIcone(1)
                    .lstSpriteCaptura.Items.Add(.lstSpriteCaptura.Items.Item(iPosIcone(0)))
                    .lstSpriteCaptura.Items.RemoveAt(iPosIcone(0))
                Next iVer

                .lstSpriteCapturaTemp.Items.Clear()

                ' Rebuilds the list grouped in tab order, keeping only rows whose suffix equals a
                ' tab name. Each tab's Tag receives its row count.
                For indice = 0 To .tabSpriteIcones.TabPages.Count - 1
                    iPosIcone(2) = 0

                    For iVer = 0 To .lstSpriteCaptura.Items.Count - 1
                        If .lstSpriteCaptura.Items.Item(iVer).EndsWith(.tabSpriteIcones.TabPages(indice).Text) Then
                            .lstSpriteCapturaTemp.Items.Add(.lstSpriteCaptura.Items.Item(iVer))
                            iPosIcone(2) = iPosIcone(2) + 1
                        End If
                    Next iVer

                    .tabSpriteIcones.TabPages(indice).Tag = iPosIcone(2)
                Next indice

                ' The grouped copy replaces the original list, so later index-based lookups follow
                ' tab order.
                .lstSpriteCaptura.Items.Clear()
                For iVer = 0 To .lstSpriteCapturaTemp.Items.Count - 1
                    .lstSpriteCaptura.Items.Add(.lstSpriteCapturaTemp.Items.Item(iVer))
                Next iVer
            End With

            SpriteIconeDesenha()
            DesHabBotoes(2)
            TelaAtualizaConstante()
            AtualizaStatusProjeto()
        End If
    End Sub

    Public Sub SpriteIconeClicou_DoubleClick(sender As Object, e As MouseEventArgs)
        Dim iRef As Integer
        Dim picSpriteIconeClicou As Object

        With frmPrincipal
            ' Double-click does nothing while the overlap button is checked.
            If Not .btnSpriteSobreposicao.Checked Then
                Select Case .tabSpriteTela.SelectedIndex
                    Case 0
                        EncontraPicIconeAtual(picSpriteIconeClicou)
                        ' The text after the last ";" in the icon Tag is the row index. For
                        ' example, "a;b;17" gives 17.
                        iRef = Val(Right(picSpriteIconeClicou.Tag, Len(picSpriteIconeClicou.Tag) - InStrRev(picSpriteIconeClicou.Tag, ";")))

                        ' This guards against icon slots whose index lies past the end of the
                        ' capture list.
                        If iRef < .lstSpriteCaptura.Items.Count Then
                            ' Only a row belonging to the currently selected icon tab is loaded
                            ' for editing.
                            If .lstSpriteCaptura.Items.Item(iRef).EndsWith(.tabSpriteIcones.SelectedTab.Text) Then
                                .btnSpriteInclui.Enabled = False
                                .btnSpriteExcluiTudo.Enabled = False
                                DesHabBotoes(2)
                                DesHabBotoes(5)
                                DesHabBotoes(17)

                                ' If any of the 64 characters starting at position 65 is not "0",
                                ' the row is opened in 8x16 mode; otherwise it uses 8x8.
                                If Not Replace(Mid(.lstSpriteCaptura.Items.Item(iRef), 65, 64), "0", "") = "" Then
                                    .btnSprite8x16.PerformClick()
                                Else
                                    .btnSprite8x8.PerformClick()
                                End If

                                SpriteDesenha(iRef, 0)
                                SpriteIconeCursor()
                                ' Characters 133 to 135 of the row, trimmed, become the constant
                                ' name shown for the sprite.
                                .txtSpriteConst.Text = Trim(Mid(.lstSpriteCaptura.Items.Item(iRef), 133, 3))
                            End If
                        End If
                    Case 1
                        ' On the second screen tab, a double-click acts as the import button, but
                        ' only while that button is enabled.
                        If .btnSpriteLibImportar.Enabled Then
                            .btnSpriteLibImportar.PerformClick()
                        End If
                End Select
            End If
        End With
    End Sub

End Module
