' Edits a tile screen stored as one string per screen in lstTela, and writes generated code back
' into the active program editor. Each screen string holds four-character cells row after row,
' each row picTelaHScroll.Maximum + 17 cells wide. TelaEdicao reads its mode and second corner
' from btnTelaEdicaoOpcoes.Tag, changes the selected rectangle, stores the string back and redraws
' through TelaDesenha. TelaInserir replaces the screen's labelled blocks in the editor with text
' prepared in txtTilesLog2. TelaPosicaoMouse turns pixel positions into cell coordinates for the
' status labels, which TelaPosicaoStatus then places side by side.
Imports FastColoredTextBoxNS

Partial Module modPrincipal

    ''' <summary>
    ''' PosX and PosY are one corner in cells, and the Tag gives "mode;x;y". Mode 1 cuts, 2 copies,
    ''' 3 pastes, 4 flips horizontally and 5 flips vertically; any other value only stores and
    ''' redraws.
    ''' </summary>
    Public Sub TelaEdicao(ByRef PosX As Single, ByRef PosY As Single)
        With frmPrincipal
            Dim TelaLinha As String
            Dim TelaLinhaEditada As String
            TelaLinha = .lstTela.Items(.cmbTelaNome.SelectedIndex)
            Dim TelaLinhaMaximo As Single
            ' A maximum of 3 gives 20 cells per row, so cell (2, 1) has index 22 and starts at
            ' character 22 * 4 + 1 = 89.
            TelaLinhaMaximo = .picTelaHScroll.Maximum + 17
            Dim opcoesSplit() As String
            opcoesSplit = Split(.btnTelaEdicaoOpcoes.Tag, ";")
            Dim aInt As Integer, a1Int As Integer, bInt As Integer, b1Int As Integer
            aInt = PosX
            a1Int = Val(opcoesSplit(1))
            bInt = PosY
            b1Int = Val(opcoesSplit(2))
            ' XOR swap of the two values. With 5 and 2: 5 Xor 2 = 7, 7 Xor 2 = 5, 7 Xor 5 = 2.
            ' Rows get the same swap, so (aInt, bInt) ends up as the top-left corner.
            If aInt > a1Int Then
                aInt = aInt Xor a1Int
                a1Int = aInt Xor a1Int
                aInt = aInt Xor a1Int
            End If
            If bInt > b1Int Then
                bInt = bInt Xor b1Int
                b1Int = bInt Xor b1Int
                bInt = bInt Xor b1Int
            End If
            Dim QuadInicial As Object
            ' Linear index of the top-left cell; each offset below is index * 4 + 1 because Mid$
            ' counts from 1.
            QuadInicial = (bInt * TelaLinhaMaximo) + aInt
            Select Case Val(opcoesSplit(0))

                Case 1, 2
                    Dim TelaLinhaRecorte As String
                    Dim indexC1 As Integer, indexC2 As Integer
                    ' Rows of the clip end in "|", so a 2x2 selection gives 8 characters, "|", 8
                    ' characters, "|".
                    For indexC1 = 0 To b1Int - bInt
                        For indexC2 = 0 To a1Int - aInt
                            TelaLinhaRecorte &= Mid$(TelaLinha, ((((QuadInicial + indexC2 + (TelaLinhaMaximo * indexC1)) * 4) + 1)), 4)
                            If Val(opcoesSplit(0)) = 1 Then
                                Mid$(TelaLinha, ((((QuadInicial + indexC2 + (TelaLinhaMaximo * indexC1)) * 4) + 1)), 1) = Hex(.picSpriteCor2a.Tag)
                                Mid$(TelaLinha, ((((QuadInicial + indexC2 + (TelaLinhaMaximo * indexC1)) * 4) + 2)), 1) = Hex(.picSpriteCor2b.Tag)
                                ' A cut cell gets the two colours, a hex digit each, followed by "00".
                                Mid$(TelaLinha, ((((QuadInicial + indexC2 + (TelaLinhaMaximo * indexC1)) * 4) + 3)), 2) = "00"
                            End If
                        Next indexC2
                        TelaLinhaRecorte &= "|"
                    Next indexC1
                    ' The clip is kept in this button's Tag, where mode 3 reads it back.
                    .btnTelaEdicaoRecortar.Tag = TelaLinhaRecorte
                    If Val(opcoesSplit(0)) = 1 Then
                        .btnTelaEdicaoRecortar.PerformClick()
                    Else
                        .btnTelaEdicaoCopiar.PerformClick()
                    End If

                Case 3
                    Dim TelaLinhaRecorteColar() As String
                    ' The trailing "|" leaves an empty last item, which the loop to UBound - 1
                    ' skips.
                    TelaLinhaRecorteColar = Split(.btnTelaEdicaoRecortar.Tag, "|")
                    Dim indexC1 As Integer
                    Dim indexC2 As Single, indexC3 As Single
                    ' Paste mode stores -1;-1 as the other corner, so the swap above leaves the
                    ' clicked cell in (a1Int, b1Int): the paste starts there.
                    QuadInicial = (b1Int * TelaLinhaMaximo) + a1Int
                    For indexC1 = 0 To UBound(TelaLinhaRecorteColar) - 1
                        indexC2 = ((QuadInicial + (TelaLinhaMaximo * indexC1)) * 4) + 1
                        indexC3 = Len(TelaLinhaRecorteColar(indexC1))
                        ' Left up to the first ";" includes the separator, so its length bounds
                        ' the cell data: a row running past it is shortened to stop just before
                        ' the ";", and a row starting beyond it is dropped.
                        If (indexC2 + indexC3) > Len(Left(TelaLinha, InStr(TelaLinha, ";"))) Then
                            If Len(Left(TelaLinha, InStr(TelaLinha, ";"))) - indexC2 > 0 Then
                                TelaLinhaRecorteColar(indexC1) = Left(TelaLinhaRecorteColar(indexC1), Len(Left(TelaLinha, InStr(TelaLinha, ";"))) - indexC2)
                                indexC3 = Len(TelaLinhaRecorteColar(indexC1))
                                Mid$(TelaLinha, indexC2, indexC3) = TelaLinhaRecorteColar(indexC1)
                            End If
                        Else
                            ' Width is checked from PosX: with 20-cell rows, PosX 18 and a 4-cell
                            ' clip row, only (20 - 18) * 4 = 8 characters are written, so the row
                            ' does not wrap into the next one.
                            If (PosX + (indexC3 / 4)) > TelaLinhaMaximo Then
                                TelaLinhaRecorteColar(indexC1) = Left(TelaLinhaRecorteColar(indexC1), (TelaLinhaMaximo - PosX) * 4)
                                indexC3 = Len(TelaLinhaRecorteColar(indexC1))
                                Mid$(TelaLinha, indexC2, indexC3) = TelaLinhaRecorteColar(indexC1)
                            Else
                                Mid$(TelaLinha, indexC2, indexC3) = TelaLinhaRecorteColar(indexC1)
                            End If
                        End If
                    Next indexC1

                Case 4
                    Dim indexC1 As Integer, indexC2 As Integer
                    For indexC1 = 0 To b1Int - bInt
                        TelaLinhaEditada = ""
                        ' Reading cells from the right end down to 0 reverses the row; the result
                        ' has the same length, so writing it at the row start replaces exactly the
                        ' selection.
                        For indexC2 = a1Int - aInt To 0 Step -1
                            TelaLinhaEditada &= Mid$(TelaLinha, ((((QuadInicial + indexC2 + (TelaLinhaMaximo * indexC1)) * 4) + 1)), 4)
                        Next indexC2
                        Mid$(TelaLinha, ((((QuadInicial + (TelaLinhaMaximo * indexC1)) * 4) + 1)), Len(TelaLinhaEditada)) = TelaLinhaEditada
                    Next indexC1
                    .btnTelaEdicaoFlipX.PerformClick()

                Case 5
                    Dim TelaLinhaEditadaVetor() As String
                    ReDim TelaLinhaEditadaVetor(0)
                    Dim index As Integer
                    Dim indexC1 As Integer
                    ' Rows are gathered bottom first, so writing them back top-down mirrors the
                    ' rectangle. ReDim Preserve leaves one empty slot at the end, which the write
                    ' loop never reaches.
                    For indexC1 = b1Int - bInt To 0 Step -1
                        ReDim Preserve TelaLinhaEditadaVetor(index + 1)
                        TelaLinhaEditadaVetor(index) = Mid$(TelaLinha, ((((QuadInicial + (TelaLinhaMaximo * indexC1)) * 4) + 1)), (a1Int - aInt + 1) * 4)
                        index += 1
                    Next indexC1
                    For indexC1 = 0 To b1Int - bInt
                        Mid$(TelaLinha, ((((QuadInicial + (TelaLinhaMaximo * indexC1)) * 4) + 1)), Len(TelaLinhaEditadaVetor(indexC1))) = TelaLinhaEditadaVetor(indexC1)
                    Next indexC1
                    .btnTelaEdicaoFlipY.PerformClick()

            End Select
            .lstTela.Items(.cmbTelaNome.SelectedIndex) = TelaLinha
            Call TelaDesenha()
        End With
    End Sub

    ''' <summary>
    ''' Tipo 1 inserts the whole txtTilesLog2 text at the cursor; any other value replaces this
    ''' screen's bitmap and data blocks in the editor.
    ''' </summary>
    Public Sub TelaInserir(ByRef Tipo As Integer)
        'Linhas que serão inseridas no programa
        Dim Caixa As New FastColoredTextBox()
        Dim Linha_EDIT(3) As Integer
        Dim Linha_ADD(2) As String
        'Localiza a Caixa de Texto Ativa
        EncontraCaixaTxtAtual(Caixa)
        ' When both texts already include "constants.bas", the full text is saved and the INCLUDE
        ' line dropped so it is not added twice; the saved text is restored afterwards. Replace is
        ' case-sensitive, so only the exact spelling INCLUDE "constants.bas" is removed.
        If InStr(LCase(Caixa.Text), "include " & Chr(34) & "constants.bas" & Chr(34)) > 0 And InStr(LCase(frmPrincipal.txtTilesLog2.Text), "include " & Chr(34) & "constants.bas" & Chr(34)) > 0 Then
            Linha_ADD(2) = frmPrincipal.txtTilesLog2.Text
            frmPrincipal.txtTilesLog2.Text = Replace(frmPrincipal.txtTilesLog2.Text, "INCLUDE " & Chr(34) & "constants.bas" & Chr(34), "")
        End If
        If Tipo = 1 Then
            Caixa.InsertText(frmPrincipal.txtTilesLog2.Text)
            If Trim(Linha_ADD(2)) <> "" Then
                frmPrincipal.txtTilesLog2.Text = Linha_ADD(2)
            End If
        Else
            Dim txtLog As TextBox
            txtLog = frmPrincipal.txtTilesLog2
            Dim LogLinhas() As String
            LogLinhas = Split(txtLog.Text, vbLf)
            Dim OpcoesLinhas() As String
            ' Four line indexes into the split text: bitmap first and last, data first and last. A
            ' bitmap first index of -1 skips the bitmap block.
            OpcoesLinhas = Split(txtLog.Tag, ";")
            Dim BitmapIni As Object
            Dim DadosIni As Object, LinBitmap As Object
            Dim BitmapFim As Object
            Dim DadosFim As Object, LinDados As Object
            BitmapIni = CInt(OpcoesLinhas(0))
            BitmapFim = CInt(OpcoesLinhas(1))
            If BitmapIni > -1 Then
                For LinBitmap = BitmapIni To BitmapFim Step 1
                    Linha_ADD(0) &= LogLinhas(LinBitmap)
                Next LinBitmap
            End If
            DadosIni = CInt(OpcoesLinhas(2))
            DadosFim = CInt(OpcoesLinhas(3))
            For LinDados = DadosIni To DadosFim Step 1
                Linha_ADD(1) &= LogLinhas(LinDados)
            Next LinDados
            txtLog = Nothing
            With Caixa
                If BitmapIni > -1 Then
                    Linha_EDIT(0) = -1
                    Dim index As Integer
                    For index = 0 To .LinesCount - 1
                        ' The bitmap block starts on the line after "bitmaps_<screen name>:",
                        ' compared trimmed and case-insensitive.
                        If Trim(LCase(.Lines(index).ToString())) = "bitmaps_" & Trim(LCase(frmPrincipal.cmbTelaNome.Text)) & ":" Then Linha_EDIT(0) = index + 1
                        If Linha_EDIT(0) > -1 Then
                            ' The first later line that is not DATA, a ' comment or REM ends the
                            ' block, blank lines included; the last editor line ends it too.
                            ' Everything from block start up to that line is deleted and the new
                            ' bitmap text inserted in its place.
                            If (Trim(LCase(.Lines(index).ToString())) <> "bitmaps_" & Trim(LCase(frmPrincipal.cmbTelaNome.Text)) & ":") And ((Not UCase(.Lines(index).ToString()).Trim().StartsWith("DATA ") And Not UCase(.Lines(index).ToString()).Trim().StartsWith("'") And Not UCase(.Lines(index).ToString()).Trim().StartsWith("REM ")) Or index = .LinesCount - 1) Then
                                Linha_EDIT(1) = index
                                .Selection.Start = New Place(0, Linha_EDIT(0))
                                .Selection.End = New Place(0, Linha_EDIT(1))
                                .SelectedText = ""
                                ' Deleting can shorten the text, so the start is clamped to the
                                ' last existing line.
                                If Linha_EDIT(0) >= .LinesCount Then Linha_EDIT(0) = .LinesCount - 1
                                .Selection.Start = New Place(0, Linha_EDIT(0))
                                .InsertText(Linha_ADD(0))
                                Exit For
                            End If
                        End If
                    Next index
                End If
                Linha_EDIT(2) = -1
                Dim index2 As Integer
                For index2 = 0 To .LinesCount - 1
                    ' Here the block starts at the label line itself, so the label is replaced too
                    ' and the inserted data text has to carry it; blank lines stay part of this
                    ' block.
                    If Trim(LCase(.Lines(index2).ToString())) = Trim(LCase(frmPrincipal.cmbTelaNome.Text)) & ":" Then Linha_EDIT(2) = index2
                    If Linha_EDIT(2) <> -1 Then
                        If (Trim(LCase(.Lines(index2).ToString())) <> Trim(LCase(frmPrincipal.cmbTelaNome.Text)) & ":") And ((Trim(.Lines(index2).ToString()) <> "" And Not UCase(.Lines(index2).ToString()).Trim().StartsWith("DATA ") And Not UCase(.Lines(index2).ToString()).Trim().StartsWith("'") And Not UCase(.Lines(index2).ToString()).Trim().StartsWith("REM ")) Or index2 = .LinesCount - 1) Then
                            Linha_EDIT(3) = index2
                            ' A selection ending at column 0 leaves that line out, so when the
                            ' last line is DATA a line break is added and the end moved down one
                            ' line to remove it too.
                            If index2 = .LinesCount - 1 And UCase(.Lines(index2).ToString()).Trim().StartsWith("DATA ") Then
                                Linha_EDIT(3) += 1
                                .GoEnd()
                                .InsertText(vbCr)
                            End If
                            .Selection.Start = New Place(0, Linha_EDIT(2))
                            .Selection.End = New Place(0, Linha_EDIT(3))
                            .SelectedText = ""
                            If Linha_EDIT(2) >= .LinesCount Then Linha_EDIT(2) = .LinesCount - 1
                            .Selection.Start = New Place(0, Linha_EDIT(2))
                            .InsertText(Linha_ADD(1))
                            Exit For
                        End If
                    End If
                Next index2
                ' With no data label for this screen, the whole text goes in at the cursor.
                If Linha_EDIT(2) = -1 Then .InsertText(frmPrincipal.txtTilesLog2.Text)
                If Trim(Linha_ADD(2)) <> "" Then
                    frmPrincipal.txtTilesLog2.Text = Linha_ADD(2)
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Cells are 24 pixels square. With PosX 50, PosY 30, scroll values 3 and 2 and 20-cell rows:
    ''' status2 shows 5/3(65), status3 2/1(22) using a 20-cell visible row, and status4 24/16 from
    ''' cell * 8 + 8.
    ''' </summary>
    Public Sub TelaPosicaoMouse(ByRef PosX As Single, ByRef PosY As Single)
        With frmPrincipal
            If .cmbTelaNome.Text = "" Then Exit Sub
            Dim LinMaxTela As Single
            LinMaxTela = .picTelaHScroll.Maximum + 17
            Dim XScroll As Integer
            XScroll = (PosX \ 24) + .picTelaHScroll.Value
            Dim YScroll As Integer
            YScroll = (PosY \ 24) + .picTelaVScroll.Value
            .lblTelaStatus2.Text = XScroll & "/" & YScroll & "(" & XScroll + (YScroll * LinMaxTela) & ")"
            .lblTelaStatus3.Text = (PosX \ 24) & "/" & (PosY \ 24) & "(" & (PosX \ 24) + ((PosY \ 24) * 20) & ")"
            .lblTelaStatus4.Text = ((PosX \ 24) * 8) + 8 & "/" & (((PosY \ 24) * 8) + 8)
            TelaPosicaoStatus()
        End With
    End Sub

    ''' <summary>
    ''' Each label starts where the previous one ends, beginning two pixels past lblTelaStatus1, so
    ''' the positions follow the labels' current widths.
    ''' </summary>
    Public Sub TelaPosicaoStatus()
        With frmPrincipal
            .lblTelaStatus0a.Left = .lblTelaStatus1.Width + 2
            .lblTelaStatus2.Left = .lblTelaStatus0a.Left + .lblTelaStatus0a.Width
            .lblTelaStatus0b.Left = .lblTelaStatus2.Left + .lblTelaStatus2.Width
            .lblTelaStatus3.Left = .lblTelaStatus0b.Left + .lblTelaStatus0b.Width
            .lblTelaStatus0c.Left = .lblTelaStatus3.Left + .lblTelaStatus3.Width
            .lblTelaStatus4.Left = .lblTelaStatus0c.Left + .lblTelaStatus0c.Width
        End With
    End Sub

End Module
