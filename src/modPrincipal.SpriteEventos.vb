Imports FastColoredTextBoxNS
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices

Partial Module modPrincipal

    '************************************************************************************
    ' #### Sprite ####

    Sub SpriteIconeClicou_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        ' esta Rotina com o botão do mouse apenas pressionado, pode:

        '   sobrepor cada icone de destino ao unico icone fonte (modo spsobreposição)

        '       deve funcionar no modo normal, quanto no modo "toque e selecione" (Selecter)
        '           se existe qualquer icone de destino selecionado: substitui primeiro o 1o celecionado, 
        '           senão, substitui apenas o último 

        '   desselecionar fontes (modo normal ou "toque e selecione" (Selecter) - bem como SHIFT)
        '   selecionar múltiplos icones de destino para serem substituidos pelo fonte (Selecter)
        '       se, depois de selecionados, houver 1+ selecção na tabela-destino: substitui a partir do 1o selecionado
        '           uma mensagem facultativa deve informar quantos icones sobrepostos
        '   executar intercâmbio de icones (SHIFT)

        Dim picIcones As Object
        Dim intLin As Integer
        Dim intPosic
        Dim intPosX As Integer ' coordenadas em pixel convertidas em coordenadas de icones
        Dim intPosY As Integer ' coordenadas em pixel convertidas em coordenadas de icones
        Dim intIndice As Integer ' indice do icone relativamente ao sprite inteiro
        Dim intSpriteAtual As Integer ' sprite aberto, ou -1 (só a sobreposição)
        Dim strAltStr As String
        Dim lstSPR() As String ' lista de propriedades do sprite: Sequencia, Indice
        Dim strArmaz() As String ' lista de propriedades do sprite: Sequencia, Indice
        Dim intPassoIcone As Integer

        ' With no captured sprites, the click is ignored and import is disabled.
        If frmPrincipal.lstSpriteCaptura.Items.Count = 0 Then
            frmPrincipal.btnSpriteLibImportar.Enabled = False
            Exit Sub
        End If

        intPassoIcone = 54
        intPosX = e.X \ intPassoIcone
        intPosY = e.Y \ intPassoIcone

        Call EncontraPicIconeAtual(picIcones)

        ' The grid uses 54-pixel cells. For example, with a width of 540 (10 columns), a click at
        ' (120, 60) gives column 2, row 1, so index 12.
        intIndice = (intPosY * (picIcones.Width \ intPassoIcone)) + intPosX

        With frmPrincipal
            ' encontra nome com entrada nº. Algoritmo posterior deve ser mais rápido

            intPosic = -1

            ' Counts only items ending with the current tab's text, starting from -1 so that the
            ' first match is 0. This maps the grid position to a position in lstSpriteCaptura.
            For intLin = 0 To .lstSpriteCaptura.Items.Count - 1
                If .lstSpriteCaptura.Items(intLin).EndsWith(.tabSpriteIcones.TabPages(.tabSpriteIcones.SelectedIndex).Text) Then intPosic += 1

                If intIndice = intPosic Then
                    intIndice = intLin
                    ' trabalha com o icone de destino
                    Exit For
                End If

            Next

        End With

        ' The loop ran to the end when no icon of this tab is under the click (past the last one).
        ' The stored selection is cleared and the click ends here.
        If intLin = frmPrincipal.lstSpriteCaptura.Items.Count Then

            ' With the overlay on, the selection is the open sprite, which Ok and Cancelar write back.
            If frmPrincipal.btnSpriteSobreposicao.Checked Then Exit Sub
            picIcones.Tag = "" '\\\\\\\\\\\\\\\\\\\\\\\\\\\\\ comando definitivo

            Call SpriteIconeCursor()
            frmPrincipal.btnSpriteInverterCor.Enabled = False
            Call DesHabBotoes(2)
            Exit Sub

        End If

        ' digamos então que o utilizador substitua unicamente um icone de cada vez, e só pára assim que o botão do mouse ser levantado

        If frmPrincipal.btnSpriteSobreposicao.Checked = True Then

            ' se estiver a sobrepor 1+ icones e estando com shift ligado intercambia os dois ultimos: as coordenadas (arbitrariamente) do primeiro e as coordenadas do segundo

            lstSPR = Split(CType(frmPrincipal.btnSpriteSobreposicao.Tag, String), ";")

        Else

            ' se estiver a substituir um de cada vez intercambia o 1o e o segundo: as coordenadas do 2o para o icone fonte - o indice de qualquer um deles é o "icone fonte"
            ' as coordenadas do sprite fonte e de destino só são conhecidas no fim: onde foi largado o ponteiro do mouse, e é definido pela corrente linha da "lstSpriteVis"

            lstSPR = Split(picIcones.Tag, ";")

        End If

        ' Equality means Shift alone; Shift combined with Ctrl or Alt does not enter swap mode.
        If Control.ModifierKeys = Keys.Shift Then
            ' modo Intercâmbio
            ' se está em modo intercâmbio: será que está com funções de "sobreposição" ligadas?
            ' An empty Tag (nothing selected yet) has no start either, like "-".
            If lstSPR(0) = "-" Or lstSPR(0) = "" Then ' caso não esteja a executar operações de sobreposição - caso contrário está no modo "Selecter"
                ' se não está ligado: delibera tomando o indice Icone de intercambio.

                strAltStr = intPosX & ";" & intPosY & ";" & intIndice & ";" & intPosX & ";" & intPosY & ";" & intIndice
            Else
                ' está no modo Selecter. prepara: coordenadas X Y do sprie do dado fonte e coordenadas x y do sprite de destino

                strAltStr = lstSPR(0) & ";" & lstSPR(1) & ";" & lstSPR(2) & ";" & intPosX & ";" & intPosY & ";" & intIndice
            End If

        Else

            ' modo sobreposição ou substituição ou início de sobreposição, com shift na tecla

            ' caso 1: estava no modo sobreposição e continua a estar: salva o ponteiro e aumenta o nº de icones modificados

            strAltStr = intPosX & ";" & intPosY & ";" & intIndice & ";" & intPosX & ";" & intPosY & ";" & intIndice

        End If

        With frmPrincipal

            If .btnSpriteSobreposicao.Checked Then
                ' se está no modo Selecter: salva no botão com que está ligado; caso contrário, salva no picture box com o cursor

                .btnSpriteSobreposicao.Tag = strAltStr

                ' tudo feito, o código volta a ficar sensivel
                lstSPR = Split(strAltStr, ";")

                ' Keeps only the two indices, fields 2 and 5.
                .picSpriteSobreposicao.Tag = lstSPR(2) & ";" & lstSPR(5) ' só as coordenadas do icone fonte ; sprite de destino

            Else
                picIcones.Tag = strAltStr

            End If

        End With

        With frmPrincipal

            ' tabSpriteIcones da má informação quando os tabs têm nomes duplicados (caso do "Todos" que acontece depois de 1+ grupos)

            If .lstSpriteCaptura.Items(intIndice).EndsWith(.tabSpriteIcones.TabPages(.tabSpriteIcones.SelectedIndex).Text) Then

                Call SpriteIconeCursor()
                Call DesHabBotoes(3)

                .btnSpriteInverterCor.Enabled = True

                If .btnSpriteSobreposicao.Checked = False Then
                    ' Reads the 3 characters at position 133, subtracts one and pads the result to
                    ' 3 digits. For example, "005" shows as "004".
                    .txtSpriteConst.Text = Format(Val(Mid(.lstSpriteCaptura.Items(intIndice), 133, 3)) - 1, "000")

                End If

            End If

            If .btnSpriteSobreposicao.Checked Then
                ' Field 2 of the picture's Tag is the open sprite; with an empty Tag (no icon
                ' selected on this tab) only the overlay is drawn. Val of a non-numeric field
                ' gives 0.
                strArmaz = Split(picIcones.Tag, ";")
                intSpriteAtual = If(picIcones.Tag = "", -1, Val(strArmaz(2)))

                Call SpritePreviewPrepara(intSpriteAtual)

            End If

            .btnSpriteLibImportar.Enabled = True

        End With

    End Sub

    Sub SpriteLibLista_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim strItemSPR As String
        Dim strItem As String
        Dim strCaminho As String
        Dim intArquivo As Integer
        Dim intDefItem As Integer

        ' carrega lista de sprites da libreria clicada

        intDefItem = Val(Right(sender.Name, 2))

        For Each objItem In frmPrincipal.btnSpriteLibLibs.DropDownItems
            If objItem.GetType.Name = "ToolStripMenuItem" Then
                If Not Val(Right(objItem.Name, 2)) = intDefItem Then
                    objItem.Checked = False
                Else
                    objItem.Checked = True
                    strItemSPR = objItem.Text

                End If

            End If

        Next

        With frmPrincipal

            intArquivo = FreeFile()

            ' If no menu item matched, strItemSPR is Nothing and the path is just the folder.
            strCaminho = CaminhoAppData & strItemSPR

            ' The list is cleared before the file is opened, so if the open fails the list stays
            ' empty.
            .lstSpriteLibTemp.Items.Clear()

            Call FileOpen(intArquivo, strCaminho, OpenMode.Input)

            Do While Not EOF(intArquivo)

                strItem = LineInput(intArquivo)

                .lstSpriteLibTemp.Items.Add(strItem)

            Loop

            FileClose(intArquivo)

            .txtSpriteLibIcone.Text = "" 'força apresentar ...
            .picSpriteLibIcone.Tag = ""
            Call SpriteLibDesenha()

            Call DesHabBotoes(6)

        End With

    End Sub

    Sub SpriteListaInserir_Click(ByVal sender As Object, ByVal e As EventArgs)

        ' escreve a linha de texto para indicar as substituições de letras e converte icones a definições do sprite
        ' directamente para o ficheiro ou guarda para o escrever no RTB completo?

        Dim strSPR() As String
        Dim intBytes As Integer
        Dim intPos As Integer
        Dim objItem As ToolStripMenuItem
        Dim strVariaveis() As String
        Dim intDefStart() As Integer
        Dim intDefEnd() As Integer ' posso apenas usar uma que quarda o final, se premitir mudar a posicao inicial
        Dim intDefInicio As Integer
        Dim intVar As Integer
        Dim intDefCount As Integer
        Dim strDefine As String
        Dim boolDefEncontrado As Boolean
        Dim intLin1 As Integer
        Dim intLin As Integer
        Dim intParam As Integer
        Dim strTemp As Object
        Dim rtbSel As FastColoredTextBox

        ' The first four drop-down entries are fixed commands, and sprite entries start at index
        ' 4.
        If frmPrincipal.btnCodigoSpriteLista.DropDownItems.Count <= 4 Then
            ' sem sprites...
            Exit Sub

        End If

        rtbSel = New FastColoredTextBox ' este é o primeiro a ser necessario, a medida em que vai encontrando cada definição ...

        ReDim strVariaveis(0)

        ReDim strSPR(2)

        ReDim intDefStart(1)
        ReDim intDefEnd(1)
        intDefStart(0) = -1

        For intLin = 4 To frmPrincipal.btnCodigoSpriteLista.DropDownItems.Count - 1

            objItem = frmPrincipal.btnCodigoSpriteLista.DropDownItems(intLin)

            If objItem.Checked Then

                boolDefEncontrado = True

                With frmPrincipal.lstSpriteCaptura.Items

                    intPos = 0
                    strSPR(2) = vbCrLf & strSPR(2) & objItem.Text & ":" & vbCrLf & vbCrLf

                    For intLin1 = 0 To .Count - 1

                        strSPR(0) = .Item(intLin1)

                        If strSPR(0).EndsWith(objItem.Text) Then

                            ' Characters 65 to 128 all zero means a single 8-row icon (64 bits).
                            ' Anything else is treated as 16 rows (128 bits).
                            If Replace(Mid(strSPR(0), 65, 64), "0", "") = "" Then
                                intBytes = 64
                            Else
                                intBytes = 128
                            End If

                            For intParam = 1 To intBytes Step 8
                                ' Each 8 characters become one row: "00111100" gives BITMAP
                                ' "..####..". The digit 1 is replaced after quoting, which is
                                ' harmless because the keyword contains no 1.
                                strSPR(1) = "BITMAP """ & Replace(Mid(strSPR(0), intParam, 8), "0", ".") & """"
                                strSPR(1) = Replace(strSPR(1), "1", "#")
                                strSPR(2) = strSPR(2) & strSPR(1) & vbCrLf

                            Next

                            strSPR(2) = strSPR(2) & vbCrLf
                            ' intPos counts 8-row units per sprite, and intDefInicio carries the running
                            ' start. Example: a 128-bit icon and a 64-bit icon give intPos 3 and
                            ' "DEFINE 0,3, name: WAIT", and the next sprite starts at 3.
                            intPos += 1

                            If intBytes = 128 Then
                                intPos += 1

                            End If

                        End If

                    Next

                    ' The array always keeps one empty slot at the end, so the loops stop at
                    ' UBound - 1.
                    strVariaveis(UBound(strVariaveis)) = objItem.Text
                    ReDim Preserve strVariaveis(UBound(strVariaveis) + 1)

                    strDefine = strDefine & "DEFINE " & intDefInicio & "," & intPos & ", " & objItem.Text & ": WAIT" & vbCrLf

                    intDefInicio += intPos

                End With

            End If

        Next

        ' Nothing checked: the editor is never touched.
        If Not boolDefEncontrado Then
            Exit Sub
        End If

        Call EncontraCaixaTxtAtual(rtbSel)

        For intLin = 4 To frmPrincipal.btnCodigoSpriteLista.DropDownItems.Count - 1

            objItem = frmPrincipal.btnCodigoSpriteLista.DropDownItems(intLin)

            If objItem.Checked Then

                With rtbSel

                    intDefStart(1) = -1 ' encontra o inicio e no final, se necesario, o final do bloco de substituições anterior

                    For intLin1 = 0 To .LinesCount - 1

                        ' encontra a primeira linha de substituições da sessão

                        For intVar = 0 To UBound(strVariaveis) - 1
                            ' Like treats the sprite name as a pattern, so any "[", "?" or "#" in
                            ' a name acts as a wildcard. The match is case-insensitive and finds
                            ' the name anywhere after DEFINE.
                            If Trim(UCase(.Lines(intLin1))) Like "DEFINE *" & UCase(strVariaveis(intVar)) & "*" Then
                                ' Takes the first argument of the existing DEFINE line (the text
                                ' between DEFINE and the first comma) and swaps it into the first
                                ' argument of this sprite's line of the new DEFINE text (intParam
                                ' is where that line starts). For example, an existing
                                ' "DEFINE 10,2, BOLA: WAIT" turns a new "DEFINE 0,3, BOLA: WAIT"
                                ' into "DEFINE 10,3, BOLA: WAIT". A matched line with no comma
                                ' makes Left get a negative length, which throws.
                                strTemp = Trim(Replace(Left(UCase(.Lines(intLin1)), InStr(UCase(.Lines(intLin1)), ",") - 1), "DEFINE", ""))
                                intParam = InStrRev(strDefine, "DEFINE ", InStr(strDefine, ", " & strVariaveis(intVar) & ": WAIT"))
                                strDefine = Left(strDefine, intParam + 6) & strTemp & Mid(strDefine, InStr(intParam, strDefine, ","))

                                If intDefStart(0) = -1 Then
                                    intDefStart(0) = intLin1
                                    intDefEnd(0) = intLin1
                                Else
                                    intDefEnd(0) = intLin1
                                End If

                                intDefCount += 1

                            End If
                        Next

                        If Trim(LCase(.Lines(intLin1))) = Trim(LCase(objItem.Text)) & ":" Then intDefStart(1) = intLin1
                        If Not intDefStart(1) = -1 Then
                            ' A block ends at the first line after the label that is neither blank
                            ' nor a BITMAP row, or at the last line of the text. And binds tighter
                            ' than Or here.
                            If (Not Trim(LCase(.Lines(intLin1))) = Trim(LCase(objItem.Text)) & ":") And _
                               ((Not Trim(.Lines(intLin1)) = "") And _
                               Not (Trim(UCase(.Lines(intLin1))).StartsWith("BITMAP """)) _
                               Or (intLin1 = .LinesCount - 1)) Then

                                intDefEnd(1) = intLin1

                                ' When the block runs to the last line, a line break is added so
                                ' that a place exists after the last BITMAP row. Without it the
                                ' final row would not be deleted.
                                If intLin1 = .LinesCount - 1 And Trim(UCase(.Lines(intLin1))).StartsWith("BITMAP """) Then
                                    intDefEnd(1) = intDefEnd(1) + 1
                                    .GoEnd()
                                    .InsertText(vbCr)
                                End If

                                ' Column 0 on both places, so the deletion removes whole lines,
                                ' from the label up to but not including the ending line.
                                .Selection.Start = New Place(0, intDefStart(1))

                                .Selection.End = New Place(0, intDefEnd(1))

                                .SelectedText = ""

                                Exit For
                            End If
                        End If

                    Next

                End With

            End If

        Next

        With rtbSel
            If intDefCount > 0 Then
                ' Deletes the matched DEFINE lines, from the last one up, and keeps any other
                ' lines between them. The caret is then left at the first, so the new DEFINE
                ' lines take its place.
                For intLin1 = intDefEnd(0) To intDefStart(0) Step -1
                    For intVar = 0 To UBound(strVariaveis) - 1
                        If Trim(UCase(.Lines(intLin1))) Like "DEFINE *" & UCase(strVariaveis(intVar)) & "*" Then
                            .Selection.Start = New Place(0, intLin1)
                            .Selection.End = New Place(0, intLin1 + 1)
                            .SelectedText = ""
                            Exit For
                        End If
                    Next
                Next
                .Selection.Start = New Place(0, intDefStart(0))
            End If

            .InsertText(strDefine) ' o final do texto de substituição ...

        End With

        With rtbSel
            ' Only the label position of the last checked sprite survives, because the value is
            ' reset for each sprite. It is clamped because the deletions may have shortened the
            ' text.
            If intDefStart(1) = -1 Then
            Else
                If intDefStart(1) >= .LinesCount Then intDefStart(1) = .LinesCount - 1
                .Selection.Start = New Place(0, intDefStart(1))
            End If
            .InsertText(strSPR(2))
        End With

        frmPrincipal.tabGeral.SelectedIndex = 0

    End Sub

    Sub SpriteListaNenhum_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim objItens As ToolStripItemCollection
        Dim intLin As Integer

        objItens = frmPrincipal.btnCodigoSpriteLista.DropDownItems

        If objItens.Count <= 4 Then
            ' sem sprites...
        Else
            ' Every entry from index 4 must be a ToolStripMenuItem, or CType throws.
            For intLin = 4 To objItens.Count - 1
                CType(objItens(intLin), ToolStripMenuItem).Checked = False
            Next
        End If

        SpriteListaRefresh_Click(sender, e)

    End Sub

    Sub SpriteListaRefresh_Click(ByVal sender As Object, ByVal e As EventArgs)


        ' Shows the drop-down again after the check marks change; Mono closes it after a clicked
        ' item's handler has run, so it is shown once that is done.
        frmPrincipal.BeginInvoke(New MethodInvoker(AddressOf frmPrincipal.btnCodigoSpriteLista.DropDown.Show))


    End Sub

    Sub SpriteListaTodos_Click(ByVal sender As Object, ByVal e As EventArgs)


        Dim objItens As ToolStripItemCollection
        Dim intLin As Integer


        objItens = frmPrincipal.btnCodigoSpriteLista.DropDownItems


        If objItens.Count <= 4 Then
            ' sem sprites...
        Else
            For intLin = 4 To objItens.Count - 1
                CType(objItens(intLin), ToolStripMenuItem).Checked = True
            Next
        End If


        SpriteListaRefresh_Click(sender, e)


    End Sub

End Module
