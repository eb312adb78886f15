' Draws and edits the sprite library and the screen maps, which are held as strings in list boxes
' on frmPrincipal. The library is rendered into one bitmap of 54-pixel cells, eight per row, and
' the cursor routine outlines a selected run of those cells from the picture box's Tag. The list
' routine fills the library menu from .tls files. Screen editing writes into a screen's string at
' row-major offsets whose row width is the horizontal scroll maximum plus 17, keeps the last
' clicked cell in the picture's Tag so a Shift-click fills the rectangle to it, stores the string
' back in the selected screen's item and redraws. The renumbering routine keeps screen cells
' pointing at their sprites after sprite numbers change.
Imports System.IO

Partial Module modPrincipal

    ''' <summary>
    ''' Outlines the selected run of library cells. picSpriteLibIcone.Tag holds
    ''' "column;row;index;column;row;index" for the two ends; an empty Tag means no selection and
    ''' leaves the buttons unchanged.
    ''' </summary>
    Public Sub SpriteLibCursor()

        With frmPrincipal

            If .picSpriteLibIcone.Tag = "" Then
                Exit Sub
            End If

            .btnSpriteLibRenomear.Enabled = True
            .btnSpriteLibExcluir.Enabled = True
            If .tabSpriteIcones.TabPages.Count > 0 Then .btnSpriteLibExportar.Enabled = True

            ' Only tag(0), tag(1), tag(3) and tag(4) are read into integers, which frees tag(0) to
            ' act as the temporary in the index swap below.
            Dim tag As Object = Split(.picSpriteLibIcone.Tag, ";")
            Dim ini1 As Integer = Val(tag(0))
            Dim ini2 As Integer = Val(tag(1))
            Dim fim1 As Integer = Val(tag(3))
            Dim fim2 As Integer = Val(tag(4))
            ' 54 matches the cell size in SpriteLibDesenha, which is 48 plus a margin of 3 on each
            ' side.
            Dim tam As Integer = 54

            ' Puts the two ends in reading order, row first and then column, so the drawing loop
            ' can walk forward. Example: "5;0;5;2;0;2" becomes "2;0;2;5;0;5".
            If ini2 > fim2 Or (ini2 = fim2 And ini1 > fim1) Then
                ini2 = ini2 Xor fim2
                fim2 = ini2 Xor fim2
                ini2 = ini2 Xor fim2

                ini1 = ini1 Xor fim1
                fim1 = ini1 Xor fim1
                ini1 = ini1 Xor fim1

                tag(0) = tag(2)
                tag(2) = tag(5)
                tag(5) = tag(0)
            End If

            ' The normalized selection is written back so that later reads see the start before
            ' the end.
            .picSpriteLibIcone.Tag = Trim(CStr(ini1)) & ";" & Trim(CStr(ini2)) & ";" & Trim(CStr(tag(2))) & ";" & Trim(CStr(fim1)) & ";" & Trim(CStr(fim2)) & ";" & Trim(CStr(tag(5)))
            ' Refresh repaints the stored image, which erases outlines drawn earlier through
            ' CreateGraphics because the control does not keep them.
            .picSpriteLibIcone.Refresh()

            Dim linhaPen As New Pen(Color.DarkMagenta, 3)

            Dim icoAtualX As Integer = ini1
            Dim icoAtualY As Integer = ini2
            Dim icoAtualI As Integer = Val(tag(2))
            Dim icoAtualF As Integer = Val(tag(5))

            ' Walks the cells row-major across eight columns, one cell per index from start to end
            ' inclusive. Do...Loop While draws at least one cell even when the two indices are
            ' equal. Example: from (6,0) with index 6 up to index 9, it outlines (6,0), (7,0),
            ' (0,1) and (1,1).
            Do
                .picSpriteLibIcone.CreateGraphics.DrawRectangle(linhaPen, icoAtualX * tam + 1, icoAtualY * tam + 1, tam - 2, tam - 2)

                If icoAtualX + 1 < 8 Then
                    icoAtualX += 1
                Else
                    icoAtualX = 0
                    icoAtualY += 1
                End If

                icoAtualI += 1
            Loop While icoAtualI <= icoAtualF

            ' Shows the start item's name, which is the text before its first ";" with every "§"
            ' removed.
            .txtSpriteLibIcone.Text = Replace(Left(.lstSpriteLibTemp.Items(tag(2)), InStr(.lstSpriteLibTemp.Items(tag(2)), ";") - 1), "§", "")

        End With

    End Sub

    ''' <summary>
    ''' Renders the library items into a new bitmap, eight cells per row, then gives it to
    ''' picSpriteLibIcone and resizes the box to fit.
    ''' </summary>
    Public Sub SpriteLibDesenha()

        Dim Margem As Integer = 3
        Dim x As Integer
        Dim y As Integer
        Dim tam As Integer = 48 + (Margem * 2)
        Dim tamX As Integer = 8
        Dim tamY As Integer
        ' Index 0 is the pixel width, index 1 the default pixel height, and index 2 the height
        ' used for the current item.
        Dim TamanhoIcone(2) As Integer
        For c1 = 0 To 2
            TamanhoIcone(c1) = 6
        Next
        Dim Linha As Object
        Dim SpriteBits As String

        With frmPrincipal

            x = 0
            y = 0
            ' tamY is the row count rounded up: 17 items give 17 \ 8 = 2, and since 2 < 2.125 a
            ' third row is added.
            tamY = .lstSpriteLibTemp.Items.Count \ tamX
            If tamY < (.lstSpriteLibTemp.Items.Count / tamX) Then tamY += 1
            Dim visuLargura = tamX * tam
            Dim visuAltura = tamY * tam
            ' An empty list would give a zero-height bitmap, which the Bitmap constructor rejects.
            If visuAltura = 0 Then visuAltura = 1
            Dim imag As New Bitmap(visuLargura, visuAltura)
            Dim g = Graphics.FromImage(imag)

            For aa = 0 To .lstSpriteLibTemp.Items.Count - 1
                ' Items starting with "§§" are skipped and take no cell, so later items shift back
                ' by one cell.
                If Left(.lstSpriteLibTemp.Items(aa), 2) <> "§§" Then
                    TamanhoIcone(2) = TamanhoIcone(1)
                    ' The bits are everything after the first ";", with one "0" or "1" character
                    ' per pixel and eight characters per row.
                    SpriteBits = Right(.lstSpriteLibTemp.Items(aa), Len(.lstSpriteLibTemp.Items(aa)) - InStr(.lstSpriteLibTemp.Items(aa), ";"))

                    ' If any of characters 65 to 128 is not "0", the icon is 8 by 16. Its rows are
                    ' halved to 3 pixels so that 16 rows still fill 48, and the cell is shaded.
                    ' Otherwise rows stay 6 pixels high and only the first eight rows can hold set
                    ' bits.
                    If Replace(Mid(SpriteBits, 65, 64), "0", "") <> "" Then
                        TamanhoIcone(2) = TamanhoIcone(1) \ 2
                        g.FillRectangle(Brushes.Moccasin, x, y, tam - 1, tam - 1)
                    End If

                    g.DrawRectangle(Pens.Gray, x, y, tam - 1, tam - 1)

                    ' h steps through 1, 9, ..., 121, one row of 8 characters each. Linha counts
                    ' rows for the vertical offset and is reset after each item.
                    For h = 1 To 128 Step 8
                        For i = 0 To 7
                            If Mid(SpriteBits, h + i, 1) = "1" Then
                                g.FillRectangle(Brushes.Black, (i * TamanhoIcone(0)) + Margem + x, (Linha * TamanhoIcone(2)) + Margem + y, TamanhoIcone(0), TamanhoIcone(2))
                            End If
                        Next
                        Linha += 1
                    Next
                    Linha = 0

                    x += tam
                    ' Wraps after the eighth cell, because imag.Width is exactly eight cells wide.
                    If x >= imag.Width Then
                        x = 0
                        y += tam
                    End If
                End If
            Next

            With frmPrincipal.picSpriteLibIcone
                .Image = imag
                .Width = imag.Width
                .Height = imag.Height
            End With

        End With

    End Sub

    ''' <summary>
    ''' Rebuilds the library drop-down from the .tls files in CaminhoAppData, keeping its first two
    ''' entries.
    ''' </summary>
    Public Sub SpriteLibLista()

        With frmPrincipal.btnSpriteLibLibs.DropDownItems

            Dim itmNovo As ToolStripMenuItem
            Dim itmCount As Integer

            ' The bound is fixed when the loop starts, so repeatedly removing index 2 strips every
            ' entry after the first two. Afterwards itmCount holds the larger of 2 and the old
            ' count, and new names number on from it. With 5 entries before, the first file is
            ' named btnSpriteLibLibs06.
            For itmCount = 2 To .Count - 1
                .RemoveAt(2)
            Next

            For Each x In Directory.GetFiles(CaminhoAppData)
                x = Path.GetFileName(x)
                ' Any name that contains ".tls" counts, not only names that end in it.
                If InStr(x, ".tls") > 0 Then
                    itmCount += 1
                    itmNovo = .Add(x)
                    itmNovo.Name = "btnSpriteLibLibs" & Format(itmCount, "00")
                    itmNovo.CheckOnClick = True
                    AddHandler itmNovo.Click, AddressOf SpriteLibLista_Click
                    ' The file named intellitool.tls, in any letter case, is checked and clicked,
                    ' which runs SpriteLibLista_Click for it while the menu is being built.
                    If LCase(x) = "intellitool.tls" Then
                        itmNovo.Checked = True
                        itmNovo.PerformClick()
                    End If
                End If
            Next

        End With

    End Sub

    ''' <summary>
    ''' Renumbers the captured sprites 1, 2, 3 and so on by list position, then rewrites each screen
    ''' cell that used an old number so it uses the new one.
    ''' </summary>
    Public Sub TelaAtualizaConstante()

        With frmPrincipal
            Dim ConstAntiga As String
            Dim ConstNovaTexto As String
            Dim ConstNova As Integer

            For a = 0 To .lstSpriteCaptura.Items.Count - 1
                ' Characters 133 to 135 of a captured sprite hold its number as three decimal
                ' digits, while the screens refer to it as two hex digits.
                ConstAntiga = Mid(.lstSpriteCaptura.Items(a), 133, 3)
                ConstNova = a + 1
                ConstNovaTexto = Format(ConstNova, "000")
                Mid(.lstSpriteCaptura.Items(a), 133, 3) = ConstNovaTexto
                ConstAntiga = Hex(ConstAntiga)
                If Len(ConstAntiga) = 1 Then ConstAntiga = "0" & ConstAntiga
                For b = 0 To .cmbTelaNome.Items.Count - 1
                    ' The cells run up to the first ";" of the screen, four characters each; the
                    ' last two characters of a cell are the sprite number in hex.
                    For c = 1 To InStr(.lstTela.Items(b), ";") - 1 Step 4
                        If Right(Mid(.lstTela.Items(b), c, 4), 2) = ConstAntiga Then
                            ' The new number is written plus &H64 so that it cannot match an old
                            ' number handled later in the loop. Example: old 2 at position 0 and
                            ' old 1 at position 1. Cells "02" become "65", then cells "01" become
                            ' "66". Without the offset, the "01" written in the first step would
                            ' be changed again to "02".
                            Mid(.lstTela.Items(b), c + 2, 2) = Hex(ConstNova + &H64)
                        End If
                    Next
                Next
            Next

            ' The second pass removes the offset: "65" is 101, less 100 gives 1, which is written
            ' as "01".
            For b = 0 To .cmbTelaNome.Items.Count - 1
                For c = 1 To InStr(.lstTela.Items(b), ";") - 1 Step 4
                    ConstNova = Val("&H" & Mid(.lstTela.Items(b), c + 2, 2))
                    If ConstNova >= &H64 Then ConstNova -= &H64
                    ConstNovaTexto = Hex(ConstNova)
                    If Len(ConstNovaTexto) = 1 Then ConstNovaTexto = "0" & ConstNovaTexto
                    Mid(.lstTela.Items(b), c + 2, 2) = ConstNovaTexto
                Next
            Next

        End With

    End Sub

    ''' <summary>
    ''' Changes the digit of one cell, or of a rectangle on Shift, in a screen's per-cell string,
    ''' then saves the string into lstTelaBit14 for the selected screen and redraws. Only the "L"
    ''' and "R" buttons act.
    ''' </summary>
    Public Sub TelaAtualizaBit14(ByRef PosX As Single, ByRef PosY As Single, ByRef StringTela As String, ByVal Botao As String, ByRef Shift As Boolean)

        Dim inc1 As Object
        Dim iCor As Integer
        Dim tamX As Single
        Dim tag() As String
        Dim ini1, fim1 As Integer
        Dim ini2, fim2 As Integer

        If Botao <> "L" And Botao <> "R" Then Exit Sub

        With frmPrincipal

            ' Row width in cells; with a maximum of 15, a row is 32 cells.
            tamX = .picTelaHScroll.Maximum + 17

            If Shift = False Then
                ' One character per cell, counted from 1: cell (3,2) at width 32 is character
                ' 2*32+3+1 = 68.
                inc1 = (PosY * tamX) + PosX + 1
                iCor = Mid(StringTela, CInt(inc1), 1)
                ' The digit is the sum of two flags worth 1 and 3, so the handled values are 0, 1,
                ' 3 and 4. With Marcar checked, the left button sets the 1 flag and the right
                ' button clears it; unchecked, they set and clear the 3 flag. A digit already in
                ' the target state, or any other digit, is left as it is. Example: 3 with Marcar
                ' and the left button becomes 4.
                If Botao = "L" Then
                    If .btnTelaEdicaoBit14Marcar.Checked Then
                        If iCor = 0 Or iCor = 3 Then
                            iCor += 1
                        End If
                    Else
                        If iCor = 0 Or iCor = 1 Then
                            iCor += 3
                        End If
                    End If
                Else
                    If .btnTelaEdicaoBit14Marcar.Checked Then
                        If iCor = 1 Or iCor = 4 Then
                            iCor -= 1
                        End If
                    Else
                        If iCor = 3 Or iCor = 4 Then
                            iCor -= 3
                        End If
                    End If
                End If
                Mid(StringTela, inc1, 1) = iCor
            Else
                ' Shift fills the rectangle between this cell and the anchor stored by the
                ' previous click.
                tag = Split(.picTelaBit14.Tag, ";")
                ini1 = CInt(PosX)
                fim1 = Val(tag(0))
                ini2 = CInt(PosY)
                fim2 = Val(tag(1))

                ' Each axis is ordered with an XOR swap so the loops run from the smaller
                ' coordinate to the larger one.
                If ini1 > fim1 Then
                    ini1 = ini1 Xor fim1
                    fim1 = ini1 Xor fim1
                    ini1 = ini1 Xor fim1
                End If

                If ini2 > fim2 Then
                    ini2 = ini2 Xor fim2
                    fim2 = ini2 Xor fim2
                    ini2 = ini2 Xor fim2
                End If

                inc1 = (ini2 * tamX) + ini1 + 1
                For c2 = 0 To fim2 - ini2
                    For c1 = 0 To fim1 - ini1
                        iCor = Mid(StringTela, CInt(inc1 + c1 + (tamX * c2)), 1)
                        If Botao = "L" Then
                            If .btnTelaEdicaoBit14Marcar.Checked Then
                                If iCor = 0 Or iCor = 3 Then
                                    iCor += 1
                                End If
                            Else
                                If iCor = 0 Or iCor = 1 Then
                                    iCor += 3
                                End If
                            End If
                        Else
                            If .btnTelaEdicaoBit14Marcar.Checked Then
                                If iCor = 1 Or iCor = 4 Then
                                    iCor -= 1
                                End If
                            Else
                                If iCor = 3 Or iCor = 4 Then
                                    iCor -= 3
                                End If
                            End If
                        End If
                        Mid(StringTela, CInt(inc1 + c1 + (tamX * c2)), 1) = iCor
                    Next
                Next
            End If

            .lstTelaBit14.Items(.cmbTelaNome.SelectedIndex) = StringTela
            ' The current cell becomes the anchor for the next Shift click, including after a
            ' Shift fill.
            .picTelaBit14.Tag = PosX & ";" & PosY
            TelaDesenha()

        End With

    End Sub

    ''' <summary>
    ''' Sets one map cell, or a rectangle on Shift, in the selected screen's string in lstTela, then
    ''' redraws. Any button other than "R" places the current sprite, and "R" clears the cell.
    ''' </summary>
    Public Sub TelaAtualizaMapa(ByRef PosX As Single, ByRef PosY As Single, ByRef StringTela As String, ByVal Botao As String, ByRef Shift As Boolean)

        Dim picSpriteIconeAtual As Object
        Dim sSprite As String
        Dim inc1 As Integer
        Dim tag() As String
        Dim tamX As Single

        EncontraPicIconeAtual(picSpriteIconeAtual)
        ' When no sprite is selected, only clearing is possible.
        If Trim(picSpriteIconeAtual.Tag) = "" And Botao <> "R" Then Exit Sub

        tag = Split(picSpriteIconeAtual.Tag, ";")

        With frmPrincipal

            tamX = .picTelaHScroll.Maximum + 17

            ' Each cell is four characters: two single hex colour digits, then the sprite number
            ' as two hex digits. inc1 is the zero-based start, so cell (3,2) at width 32 begins
            ' after character 268 and its sprite number sits at characters 271 and 272.
            inc1 = ((PosY * tamX) + PosX) * 4
            If Botao = "R" Then
                sSprite = "000"
                Mid(StringTela, inc1 + 1, 4) = sSprite & "0"
            Else
                ' The sprite number comes from characters 133 to 135 of the captured sprite at
                ' index tag(2) of the current icon's Tag, converted to two hex digits.
                sSprite = Hex(Mid(.lstSpriteCaptura.Items(Val(tag(2))), 133, 3))
                If Len(sSprite) = 1 Then sSprite = "0" & sSprite
                Mid(StringTela, inc1 + 3, 2) = sSprite
                Mid(StringTela, inc1 + 1, 1) = Hex(.picSpriteCor2a.Tag)
                Mid(StringTela, inc1 + 2, 1) = Hex(.picSpriteCor2b.Tag)
            End If

            If Shift = True Then
                Dim tag2 = Split(.picTela.Tag, ";")
                Dim ini1 As Integer = CInt(PosX)
                Dim fim1 As Integer = Val(tag2(0))
                Dim ini2 As Integer = CInt(PosY)
                Dim fim2 As Integer = Val(tag2(1))

                If ini1 > fim1 Then
                    ini1 = ini1 Xor fim1
                    fim1 = ini1 Xor fim1
                    ini1 = ini1 Xor fim1
                End If

                If ini2 > fim2 Then
                    ini2 = ini2 Xor fim2
                    fim2 = ini2 Xor fim2
                    ini2 = ini2 Xor fim2
                End If

                ' inc1 is recomputed here as a cell index rather than a character offset; the loop
                ' multiplies by 4 for each cell.
                inc1 = (ini2 * tamX) + ini1
                For c2 = 0 To fim2 - ini2
                    For c1 = 0 To fim1 - ini1
                        ' The Mid statement replaces no more characters than the replacement has,
                        ' so "000" writes two zeros and a single colour digit changes only its own
                        ' position.
                        Mid(StringTela, ((inc1 + c1 + (tamX * c2)) * 4) + 3, 2) = sSprite
                        ' The right button clears the colours too, as its single click does.
                        Mid(StringTela, ((inc1 + c1 + (tamX * c2)) * 4) + 1, 2) = If(Botao = "R", "0", Hex(.picSpriteCor2a.Tag))
                        Mid(StringTela, ((inc1 + c1 + (tamX * c2)) * 4) + 2, 2) = If(Botao = "R", "0", Hex(.picSpriteCor2b.Tag))
                    Next
                Next
            End If

            .lstTela.Items(.cmbTelaNome.SelectedIndex) = StringTela
            ' Stores the current cell as the anchor for the next Shift click.
            .picTela.Tag = PosX & ";" & PosY
            TelaDesenha()

        End With

    End Sub

End Module
