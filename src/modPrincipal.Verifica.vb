' Checks and rewrites content held in frmPrincipal's controls. It annotates a memory-map listing,
' expands INCLUDE lines in a scratch code box, enforces a 16-sprite limit per tab, holds back a
' tab change while a sprite edit is pending, asks whether to save the project and rebuilds the
' sprite list menu. No state lives here: each method reads and writes the form's controls directly
' and reports back through ByRef parameters. Two methods share the sprite list box, and both read
' an item's owning tab as the text after its last ';'. Message texts are fetched by passing a code
' such as "545" to MensagemBusca and then using the same variable.
Imports FastColoredTextBoxNS

Partial Module modPrincipal

    ''' <summary>
    ''' Builds the text for txtCodigoLogCFG. It starts with a fixed table of seven ROM segments,
    ''' then adds the lines of TempTxt, extending each address line with a computed end and span and
    ''' flagging it when its third address falls in a gap between segments.
    ''' </summary>
    Public Sub TestarMemoria(ByVal TempTxt As String)
        Dim CMemoria() As String
        Dim vMemoParte(2) As String
        Dim Valor As Single
        Dim Linha As String
        Linha = "[42K ROM memory map]" & vbCrLf & "SEG ADDRESS-RANGE SIZE" & vbCrLf & "=== ============= ====" & vbCrLf _
              & " 0  $5000 - $6FFF 8K" & vbCrLf _
              & " 1  $A000 - $BFFF 8K" & vbCrLf _
              & " 2  $C040 - $FFFF 16K (use $C100)" & vbCrLf _
              & " 3  $2100 - $2FFF 4K" & vbCrLf _
              & " 4  $7100 - $7FFF 4K" & vbCrLf _
              & " 5  $4800 - $4FFF 2K (epilogue)" & vbCrLf _
              & " 6  $8040 - $9FFF 8K (use $8800)" & vbCrLf _
              & New String("─", 33) & vbCrLf & vbCrLf & "[mapping]" & vbCrLf
        Dim i As Integer
        With frmPrincipal

            'Separa os blocos de Memória
            CMemoria = Split(TempTxt, vbLf)

            'Efetua a Limpeza (Tudo o que já pode ter sido processado)
            For i = 1 To UBound(CMemoria) - 1
                ' The loop starts at 1 and stops before the last element, so the first line of
                ' TempTxt and whatever follows its last line feed are left out. Splitting on vbLf
                ' and then removing vbCr handles both CRLF and LF endings.
                CMemoria(i) = Replace(Replace(CMemoria(i), vbLf, ""), vbCr, "")

                'Atualiza o valor hex, decimal e tamanho
                If InStr(CMemoria(i), "$") > 0 Then
                    ' Each address line is read as 'start - end = third', with $ turned into &H so
                    ' CInt parses it as hex. Example: '$5000 - $5FFF = $5000' gives &H5000, then
                    ' &H5FFF (the text between '- ' and ' = '), then the five characters after '=
                    ' ', &H5000.
                    vMemoParte(0) = Trim(Replace(Left(CMemoria(i), InStr(CMemoria(i), " - ")), "$", "&H"))
                    vMemoParte(1) = Trim(Replace(Mid(CMemoria(i), InStr(CMemoria(i), "- ") + 2, InStr(CMemoria(i), " = ") - InStr(CMemoria(i), "- ") - 2), "$", "&H"))
                    vMemoParte(2) = Trim(Replace(Mid(CMemoria(i), InStr(CMemoria(i), "= ") + 2, 5), "$", "&H"))
                    If Trim(vMemoParte(1)) <> "" And Trim(vMemoParte(0)) <> "" Then
                        ' Appends the third address plus the span in hex, then the span in
                        ' decimal. For the example, &H5FFF - &H5000 = 4095 and &H5000 + 4095 =
                        ' &H5FFF, so ' - 5FFF [4095]' is added.
                        CMemoria(i) = CMemoria(i) & " - " & Hex(CInt(vMemoParte(1)) - CInt(vMemoParte(0)) + CInt(vMemoParte(2))) & " [" & CInt(vMemoParte(1)) - CInt(vMemoParte(0)) & "]"
                    End If

                    'Verifica se é válido
                    Valor = CInt(vMemoParte(2))
                    ' Only the third address is tested. The ranges are the gaps just below segment
                    ' starts in the header table: $7000-$70FF before $7100, $C000-$C03F before
                    ' $C040, $2000-$20FF before $2100, $8000-$803F before $8040, and $3000-$47FF
                    ' between $2FFF and $4800. And binds tighter than Or, so each pair forms one
                    ' range.
                    If (Valor >= &H7000 And Valor < &H7100 Or Valor >= &HC000 And Valor < &HC040 Or Valor >= &H2000 And Valor < &H2100 _
                            Or Valor >= &H8000 And Valor < &H8040 Or Valor >= &H3000 And Valor < &H4800) Then
                        CMemoria(i) = CMemoria(i) & " *** INVÁLIDO ***"
                    End If
                End If
                ' Lines without '$' are copied through unchanged.
                Linha = Linha & CMemoria(i) & vbCrLf
            Next

            'Monta o Resultado final
            .txtCodigoLogCFG.Text = Linha
        End With
    End Sub

    ''' <summary>
    ''' Walks every line of txtCodigoTemp and replaces each INCLUDE line. It uses the text of an
    ''' open code tab whose name or path matches; failing that, it writes an INCLUDE with the full
    ''' path of a file found in the folder of an open tab.
    ''' </summary>
    Public Sub VerificaIncludes()
        Dim vIncluido As Boolean
        Dim i As Integer = 0
        Dim aIncludeTxt(1) As String
        Dim Linha As String
        Dim aDirIncl(0) As String
        ' sDirIncl mirrors aDirIncl as ';DIR1;DIR2;' in upper case, so each folder is added once
        ' regardless of case. The delimiters stop one folder from matching inside another.
        Dim sDirIncl As String = ";"
        Dim a As Integer
        Dim b As Integer
        Dim Arquivo As String
        Dim txtCodigo As FastColoredTextBoxNS.FastColoredTextBox
        Dim aLinha() As String
        With frmPrincipal
            Do
                ' Upper-casing the line makes the INCLUDE test case-insensitive, and the extracted
                ' name is then compared upper-cased throughout.
                Linha = UCase(.txtCodigoTemp.Lines(i))
                If InStr(Linha, "INCLUDE ") > 0 Then
                    ' ASM INCLUDE is stripped before INCLUDE so that 'ASM INCLUDE "X"' leaves only
                    ' X once the quotes are removed.
                    aIncludeTxt(0) = Replace(Linha, "ASM INCLUDE ", "")
                    aIncludeTxt(0) = Replace(aIncludeTxt(0), "INCLUDE ", "")
                    aIncludeTxt(0) = Trim(Replace(aIncludeTxt(0), """", "")) 'Nome

                    For a = 0 To .tabCodigo.TabCount - 1
                        ' Each tab page's editor is found by the number in the page name: page
                        ' txtCodigoAba3 maps to control txtCodigo3.
                        txtCodigo = .Controls.Find("txtCodigo" & Val(Replace(.tabCodigo.TabPages(a).Name, "txtCodigoAba", "")), True).FirstOrDefault
                        If Trim(txtCodigo.Tag) <> "" Then
                            ' The Tag holds the file path after one leading character, which is
                            ' dropped. Arquivo then keeps the folder up to and including the last
                            ' backslash.
                            aIncludeTxt(1) = Right(CStr(txtCodigo.Tag), Len(txtCodigo.Tag) - 1) 'Nome Completo
                            Arquivo = Left(aIncludeTxt(1), InStrRev(aIncludeTxt(1), "\"))

                            'Adiciona o Diretório
                            If InStr(sDirIncl, ";" & UCase(Arquivo) & ";") = 0 Then
                                ' aDirIncl always keeps one empty slot at its end: the new folder
                                ' fills it and the array then grows by one, which is why the file
                                ' search stops at UBound - 1.
                                aDirIncl(UBound(aDirIncl)) = Arquivo
                                sDirIncl = sDirIncl & UCase(Arquivo) & ";"
                                ReDim Preserve aDirIncl(UBound(aDirIncl) + 1)
                            End If

                            If UCase(aIncludeTxt(0)) = UCase(.tabCodigo.TabPages(a).Text) Or UCase(aIncludeTxt(0)) = UCase(aIncludeTxt(1)) Then
                                ' Removes the include line; the tab's text is then inserted in its
                                ' place. The last line has no next line, so its own text is selected.
                                .txtCodigoTemp.Selection.Start = New Place(0, i)
                                .txtCodigoTemp.Selection.End = If(i < .txtCodigoTemp.LinesCount - 1, New Place(0, i + 1), New Place(Len(.txtCodigoTemp.Lines(i)), i))
                                .txtCodigoTemp.SelectedText = ""
                                ' For .asm files every line of the tab gets an 'ASM ' prefix. The
                                ' text is split on vbCr and stray vbLf characters are removed, so
                                ' the lines are rejoined with vbCr alone.
                                If InStr(LCase(aIncludeTxt(0)), ".asm") > 0 Then
                                    Arquivo = ""
                                    aLinha = Split(txtCodigo.Text, vbCr)
                                    For b = 0 To UBound(aLinha)
                                        aLinha(b) = "ASM " & Replace(aLinha(b), vbLf, "")
                                        Arquivo = Arquivo & aLinha(b) & vbCr
                                    Next
                                    .txtCodigoTemp.InsertText(Arquivo)
                                Else
                                    .txtCodigoTemp.InsertText(txtCodigo.Text & vbCr)
                                End If
                                vIncluido = True
                                ' Exit For also stops the folder collection, so when a tab
                                ' matches, the folders of later tabs are only gathered on a later
                                ' include line.
                                Exit For
                            End If
                        End If
                    Next
                    ' Reached only when no tab matched, so the tab loop has run in full and every
                    ' tab with a Tag has added its folder. The first folder holding the file wins.
                    If vIncluido = False Then
                        For a = 0 To UBound(aDirIncl) - 1
                            If System.IO.File.Exists(aDirIncl(a) & aIncludeTxt(0)) Then
                                If i < .txtCodigoTemp.LinesCount - 1 Then
                                    .txtCodigoTemp.Selection.Start = New Place(0, i)
                                    .txtCodigoTemp.Selection.End = New Place(0, i + 1)
                                    .txtCodigoTemp.SelectedText = ""
                                Else
                                    .txtCodigoTemp.Selection.Start = New Place(0, i)
                                    .txtCodigoTemp.Selection.End = New Place(Len(.txtCodigoTemp.Lines(i)), i)
                                End If
                                If InStr(LCase(aIncludeTxt(0)), ".asm") > 0 Then
                                    ' The rewritten line carries the full path. Since i then moves
                                    ' on by one, that line is not scanned again.
                                    .txtCodigoTemp.InsertText("ASM INCLUDE """ & aDirIncl(a) & aIncludeTxt(0) & """" & vbCr)
                                Else
                                    .txtCodigoTemp.InsertText("INCLUDE """ & aDirIncl(a) & aIncludeTxt(0) & """" & vbCr)
                                End If
                                Exit For
                            End If
                        Next
                    End If

                End If
                vIncluido = False
                ' After an expansion i still steps by only one, so the inserted lines below line i
                ' are scanned in later passes and includes inside them are expanded too.
                ' LinesCount is read afresh on each test, as the text grows.
                i = i + 1
            Loop While i < .txtCodigoTemp.LinesCount
        End With
    End Sub

    ''' <summary>
    ''' Sets Resultado to whether adding QtInserir sprites keeps the tab's total at 16 or fewer.
    ''' When AbaDestino is blank it is filled with the text of the current icon's parent, which the
    ''' caller then sees through ByRef.
    ''' </summary>
    Public Sub VerificaLimiteSprites(ByRef AbaDestino As String, ByVal QtInserir As Integer, ByRef Resultado As Boolean)
        Dim pSprite As PictureBox
        Dim vQtSprites As Integer
        Dim aMsg(1) As String
        If Trim(AbaDestino) = "" Then
            Call EncontraPicIconeAtual(pSprite)
            AbaDestino = pSprite.Parent.Text
        End If
        Dim i As Integer
        With frmPrincipal.lstSpriteCaptura
            For i = 0 To .Items.Count - 1
                ' A list item belongs to a tab when its text ends with ";" and the tab name.
                If .Items(i).EndsWith(";" & AbaDestino) = True Then vQtSprites = vQtSprites + 1
            Next
            ' Example: 14 items for the tab plus 3 to insert gives 17, which is refused with a
            ' message; 13 plus 3 gives 16 and passes.
            vQtSprites = vQtSprites + QtInserir
            If vQtSprites > 16 Then
                ' Codes 540 and 553 give the message body and the box title.
                aMsg(0) = "540" : Call MensagemBusca(aMsg(0))
                aMsg(1) = "553" : Call MensagemBusca(aMsg(1))
                MsgBox(aMsg(0), MsgBoxStyle.Critical, aMsg(1))
                Resultado = False
            Else
                Resultado = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Sets e.Cancel when a sprite edit still has its confirm button enabled and the requested page
    ''' is not the one for that edit. All three checks run even after an earlier one cancels, so
    ''' several button pairs can flash.
    ''' </summary>
    Public Sub VerificaOpcaoAberta(ByRef e As TabControlCancelEventArgs)
        Dim Inicio As Single
        ' Timer counts seconds since midnight, and this one start time serves all three waits.
        Inicio = DateAndTime.Timer
        With frmPrincipal
            If .btnSpriteAbaNomeOk.Enabled = True And .tabGeral.SelectedIndex <> 1 Then
                ' The tab change is refused while a confirm button is still enabled, unless it
                ' enters the page of that edit. Its buttons flash red as a hint. During Selecting,
                ' SelectedIndex is already the page asked for.
                e.Cancel = True
                .btnSpriteAbaNomeOk.BackColor = Color.Tomato
                .btnSpriteAbaNomeCancel.BackColor = Color.Tomato
                ' All three blocks time from the same start, so once one flash has waited 0.1 s,
                ' the later ones pass almost at once. The clock goes back to 0 at midnight, which
                ' also ends the wait (the Single start may be rounded a little past it).
                Do While Microsoft.VisualBasic.DateAndTime.Timer < Inicio + 0.1 And Microsoft.VisualBasic.DateAndTime.Timer > Inicio - 0.1
                    ' DoEvents lets the red colour be painted during the wait, before the
                    ' Gainsboro reset.
                    Application.DoEvents()
                Loop
                .btnSpriteAbaNomeOk.BackColor = Color.Gainsboro
                .btnSpriteAbaNomeCancel.BackColor = Color.Gainsboro
            End If
            ' The change edit is tied to page 0 of tabSpriteTela inside tabGeral page 1, and any
            ' other target is refused.
            If .btnSpriteAlteraOk.Enabled = True And (.tabGeral.SelectedIndex <> 1 Or .tabSpriteTela.SelectedIndex <> 0) Then
                e.Cancel = True
                .btnSpriteAlteraOk.BackColor = Color.Tomato
                .btnSpriteAlteraCancel.BackColor = Color.Tomato
                Do While Microsoft.VisualBasic.DateAndTime.Timer < Inicio + 0.1 And Microsoft.VisualBasic.DateAndTime.Timer > Inicio - 0.1
                    Application.DoEvents()
                Loop
                .btnSpriteAlteraOk.BackColor = Color.Gainsboro
                .btnSpriteAlteraCancel.BackColor = Color.Gainsboro
            End If
            ' Same rule for the library edit, which is tied to page 1 of tabSpriteTela.
            If .btnSpriteLibOk.Enabled = True And (.tabGeral.SelectedIndex <> 1 Or .tabSpriteTela.SelectedIndex <> 1) Then
                e.Cancel = True
                .btnSpriteLibOk.BackColor = Color.Tomato
                .btnSpriteLibCancelar.BackColor = Color.Tomato
                Do While Microsoft.VisualBasic.DateAndTime.Timer < Inicio + 0.1 And Microsoft.VisualBasic.DateAndTime.Timer > Inicio - 0.1
                    Application.DoEvents()
                Loop
                .btnSpriteLibOk.BackColor = Color.Gainsboro
                .btnSpriteLibCancelar.BackColor = Color.Gainsboro
            End If
        End With
    End Sub

    ''' <summary>
    ''' Asks only when the title is other than 'IntelliTool' or a code tab is open; otherwise
    ''' Retorno is left untouched. A title ending in '*' gets Yes/No/Cancel, where Cancel, or a save
    ''' that sets vMsgInd to -1, gives Retorno = 1. Without '*', answering No gives Retorno = 2.
    ''' </summary>
    Public Sub VerificaSalvaProjeto(ByRef Retorno As Integer)
        If Trim(frmPrincipal.Text) <> "IntelliTool" Or frmPrincipal.tabCodigo.TabCount > 0 Then
            Dim vRes As Object
            Dim vMsgInd As Integer
            Dim aMsg As String
            If frmPrincipal.Text.EndsWith("*") = True Then
                aMsg = "545" : Call MensagemBusca(aMsg)
                ' No leaves Retorno as the caller set it.
                vRes = MsgBox(aMsg, MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "")
                Select Case vRes
                    Case MsgBoxResult.Cancel : Retorno = 1 'Cancel

                    Case MsgBoxResult.Yes
                        ' vMsgInd starts at 0, so only a -1 set by SalvaProjeto counts as
                        ' cancelled.
                        vMsgInd = 0 : Call SalvaProjeto(vMsgInd)
                        If vMsgInd = -1 Then Retorno = 1 'Cancelado
                End Select
            Else
                aMsg = "526" : Call MensagemBusca(aMsg)
                vRes = MsgBox(aMsg, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "")
                If vRes = MsgBoxResult.No Then Retorno = 2
            End If
        End If
    End Sub

    ''' <summary>
    ''' Parm 0 rebuilds the sprite list drop-down and Parm 1 may resize the form. Any other value
    ''' only clears txtSpriteConst and calls DesHabBotoes(11), which the other cases also do unless
    ''' case 0 returns early.
    ''' </summary>
    Public Sub SpriteAtualizaBotoes(ByVal Parm As Integer)
        Dim aSprite(1) As String
        With frmPrincipal
            Select Case Parm
                Case 0
                    ' Returns early, so the constant text and buttons set after End Select stay as they are.
                    If .tabCodigo.TabCount = 0 Then Exit Sub
                    With .btnCodigoSpriteLista
                        Dim aMsg As String

                        ' The menu is rebuilt from scratch each time, so each new item gets its
                        ' handler once.
                        .DropDownItems.Clear()
                        ' The three command items and the separator appear only when the list has
                        ' entries.
                        If frmPrincipal.lstSpriteCaptura.Items.Count > 0 Then
                            aMsg = "533" : Call MensagemBusca(aMsg)
                            Dim Inserir As ToolStripMenuItem = .DropDownItems.Add(aMsg)
                            AddHandler Inserir.Click, AddressOf SpriteListaInserir_Click
                            aMsg = "531" : Call MensagemBusca(aMsg)
                            Dim TodosItens As ToolStripMenuItem = .DropDownItems.Add(aMsg)
                            AddHandler TodosItens.Click, AddressOf SpriteListaTodos_Click
                            aMsg = "532" : Call MensagemBusca(aMsg)
                            Dim DesmarcarTodos As ToolStripMenuItem = .DropDownItems.Add(aMsg)
                            AddHandler DesmarcarTodos.Click, AddressOf SpriteListaNenhum_Click
                            .DropDownItems.Add(New ToolStripSeparator)
                        End If
                        For i As Integer = 0 To frmPrincipal.lstSpriteCaptura.Items.Count - 1
                            aSprite(0) = frmPrincipal.lstSpriteCaptura.Items(i)
                            ' Keeps the text after the last ';', which is the tab name; with no
                            ' ';' the whole item stays. aSprite(1) collects names as ';A;;B;' so
                            ' each tab gets one checkable item. It starts as Nothing, which InStr
                            ' and & treat as empty.
                            aSprite(0) = Right(aSprite(0), Len(aSprite(0)) - InStrRev(aSprite(0), ";", -1, CompareMethod.Binary))
                            If InStr(aSprite(1), ";" & aSprite(0) & ";") = 0 Then
                                aSprite(1) = aSprite(1) & ";" & aSprite(0) & ";"
                                Dim SpriteItem As ToolStripMenuItem = .DropDownItems.Add(aSprite(0))
                                SpriteItem.CheckOnClick = True
                                AddHandler SpriteItem.Click, AddressOf SpriteListaRefresh_Click
                            End If
                        Next
                    End With

                Case 1
                    ' RedimensionaForm runs only while the change edit on sprite page 0 is
                    ' pending.
                    If .tabSpriteTela.SelectedIndex = 0 And .btnSpriteAlteraOk.Enabled = True Then
                        Call RedimensionaForm()
                    End If
            End Select
            .txtSpriteConst.Text = ""
            Call DesHabBotoes(11)
        End With
    End Sub

End Module
