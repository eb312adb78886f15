' Turns sprite definitions typed in the code editor into 128-character bit strings kept in list
' boxes. It also paints those sprites on the editing grid, the overlay preview and the icon
' chooser. SpriteCaptura scans the current editor text and stores each sprite as
' bits;color;tag;index;name. The other routines read the bits with Mid from position 1 and the
' two-digit color from position 130. SpriteDesenha repaints the 8-by-16 grid of 20-pixel cells,
' then calls SpritePreviewPrepara, which rebuilds the preview from a blank image through
' SpritePreviewDesenha. SpriteEscolhaDesenha lays out all captured sprites as 54-pixel icons, and
' SpriteEscolhaIconeCursor marks the chosen icon and its color using the picture box Tag.
Partial Module modPrincipal
    ''' <summary>
    ''' Origem 0 fills the main form list and Origem 1 fills the chooser list. Origem is ByRef: it
    ''' comes back as -1 when the text held no sprite line, and otherwise keeps its value.
    ''' </summary>
    Public Sub SpriteCaptura(ByRef Origem As Integer)
        '-----------------------------------------------------------------------------------------
        'Entrada da sequencia de captura de sprites pelo menu principal
        'Pode receber instrucao de uma entrada no editor de codigo ou de um lsbox (biblioteca de sprites)
        '-----------------------------------------------------------------------------------------
        Dim SpriteAnt As Boolean
        Dim Resultado As MsgBoxResult, Mensagem(1) As String
        Dim SpriteLinha(2) As String
        Dim BancoNovoSalva As Integer, SpriteLimite As Boolean
        Dim txt As New FastColoredTextBoxNS.FastColoredTextBox
        Dim SpriteNome As String
        Dim aValoresHex() As String

        'Identifica texto atual
        EncontraCaixaTxtAtual(txt)

        Select Case Origem
            Case 0 'sprite captura (entrada por menu principal, com possibilidade de editar os sprites identificados)
                ' The prompt appears only when captured sprites already exist. Yes replaces them,
                ' No appends to them and Cancel aborts. With an empty list, BancoNovoSalva stays
                ' 0, so sprites are appended without asking.
                If frmPrincipal.lstSpriteCaptura.Items.Count > 0 Then
                    '-Mensagem de alerta
                    Mensagem(0) = "510"
                    MensagemBusca(Mensagem(0))
                    Mensagem(1) = "511"
                    MensagemBusca(Mensagem(1))
                    Resultado = MsgBox(Mensagem(0), MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, Mensagem(1))
                    Select Case Resultado
                        Case MsgBoxResult.Cancel
                            Exit Sub
                        Case MsgBoxResult.No
                            BancoNovoSalva = 0
                        Case MsgBoxResult.Yes
                            BancoNovoSalva = 2
                    End Select
                End If
            Case 1 'sprite captura lista (inclusao de lista por icones)
                'limpa caixa de listagem com sprites identificados
                frmSpriteEscolha.lstSpriteCaptura.Items.Clear()
        End Select

        'Leitura e formatacao de codigo digitado
        With txt
            For SpriteContador = 0 To .LinesCount - 1
                'Verifica se existe nome de sprite
                If .Lines(SpriteContador).EndsWith(":") Then
                    ' The label text minus its trailing colon. SpriteNome is never reset, so one
                    ' label names every following sprite until the next label.
                    SpriteNome = Trim(.Lines(SpriteContador))
                    SpriteNome = Microsoft.VisualBasic.Left(SpriteNome, Len(SpriteNome) - 1)
                End If
                'Verifica se e linha sprite
                If Trim(.Lines(SpriteContador)).StartsWith("bitmap """, StringComparison.InvariantCultureIgnoreCase) And
                    Not Trim(.Lines(SpriteContador)).StartsWith("'", StringComparison.InvariantCultureIgnoreCase) And
                    Not Trim(.Lines(SpriteContador)).StartsWith("rem ", StringComparison.InvariantCultureIgnoreCase) Or
                    Trim(.Lines(SpriteContador)).StartsWith("data $", StringComparison.InvariantCultureIgnoreCase) Then 'verifica se existe comentario nesta linha
                    ' Reached for trimmed lines starting with bitmap " or data $, ignoring case.
                    ' BancoNovoSalva steps from 0 to 1 (append) or from 2 to 3 (replace) on the
                    ' first such line, so the old list is cleared only once a sprite line is
                    ' actually found.
                    If BancoNovoSalva = 2 Then
                        BancoNovoSalva = 3 'Ajusta flag de banco novo. 3 indica que um banco novo foi salvo. Agora, pode-se sobrepor banco novo sem mensagem de alerta
                        frmPrincipal.lstSpriteCaptura.Items.Clear() 'apaga sprites existentes. FLAG DE NOVO BANCO DE SPRITES
                    ElseIf BancoNovoSalva = 0 Then
                        BancoNovoSalva = 1
                    End If
                    If Origem = 0 Then 'verifica limite de sprites
                        SpriteLimite = False
                        ' Capture stops unless VerificaLimiteSprites sets SpriteLimite to True.
                        ' Sprites added before that point stay in the list.
                        VerificaLimiteSprites(SpriteNome, 1, SpriteLimite)
                        If SpriteLimite = False Then
                            Exit Sub
                        End If
                    End If
                    ' Example: bitmap "__##xx.." becomes 00111100. Here x and # mean a set pixel,
                    ' and _ and . mean a clear one.
                    If InStr(.Lines(SpriteContador), "$") = 0 Then
                        'Sprite no formato assembly (bitmap "______###")
                        SpriteLinha(0) = Replace(LCase(Trim(.Lines(SpriteContador))), "bitmap """, "")
                        SpriteLinha(0) = Replace(SpriteLinha(0), """", "")
                        SpriteLinha(0) = Replace(SpriteLinha(0), " ", "")
                        SpriteLinha(0) = Replace(SpriteLinha(0), "x", "1")
                        SpriteLinha(0) = Replace(SpriteLinha(0), "#", "1")
                        SpriteLinha(0) = Replace(SpriteLinha(0), "_", "0")
                        SpriteLinha(0) = Replace(SpriteLinha(0), ".", "0")
                        ' Only the first 8 cells of a row are kept, since a row is 8 pixels wide.
                        If Len(SpriteLinha(0)) > 8 Then
                            SpriteLinha(0) = Microsoft.VisualBasic.Left(SpriteLinha(0), 8)
                        End If
                        SpriteLinha(1) = SpriteLinha(1) & SpriteLinha(0)
                        SpriteAnt = True
                    Else
                        'Sprite no formato assembly (data $______,$###)
                        SpriteLinha(0) = Replace(LCase(Trim(.Lines(SpriteContador))), "data ", "")
                        SpriteLinha(0) = Replace(SpriteLinha(0), "$", "")
                        aValoresHex = Split(SpriteLinha(0), ",")
                        ' Only a line with exactly four comma-separated words is used. Any other
                        ' data line adds nothing and leaves SpriteAnt unchanged. A word that is
                        ' not valid hex makes Convert.ToInt32 throw.
                        If UBound(aValoresHex) = 3 Then
                            SpriteLinha(0) = ""
                            ' Each 16-bit word becomes 16 binary digits with its low byte first.
                            ' Example: 0F80 gives 0000111110000000, stored as 10000000 followed by
                            ' 00001111. Four words give 64 bits, which is 8 rows.
                            For Count = 0 To UBound(aValoresHex)
                                '1. Converte de hexadecimal para binario 
                                SpriteLinha(2) = Convert.ToString(Convert.ToInt32(aValoresHex(Count), 16), 2).PadLeft(16, "0")
                                '2. Ajusta Nibbles
                                SpriteLinha(0) = SpriteLinha(0) & Microsoft.VisualBasic.Right(SpriteLinha(2), 8) & Microsoft.VisualBasic.Left(SpriteLinha(2), 8)
                            Next
                            SpriteLinha(1) = SpriteLinha(1) & SpriteLinha(0)
                            SpriteAnt = True
                        End If
                    End If
                End If
                'verifica se sprite foi completado corretamente
                If SpriteAnt = True And _
                    (Trim(.Lines(SpriteContador)) = "" Or _
                    SpriteContador = .LinesCount - 1 Or _
                    Len(SpriteLinha(0)) = 64 Or Len(SpriteLinha(1)) >= 128) Then
                    ' A sprite closes on a blank line, on the last line, when a data line has just
                    ' produced 64 bits, or once it holds 16 rows, so further rows start the next
                    ' sprite. It is then padded with zeros to (or cut at) 128 characters, which is
                    ' 16 rows of 8. A single data line therefore fills only the top half.
                    SpriteLinha(1) = Strings.Left(SpriteLinha(1) & New String("0", 128), 128) 'completa sprite quando faltar dados
                    SpriteIconeConstante(1)
                    If Origem = 0 Then
                        ' Entry layout is 128 bits, then ";" at position 129 and the color "00" at
                        ' 130-131, which is where the drawing routines read the color. The index
                        ' is the main list count minus one, taken before the Add, so the first
                        ' entry gets -1.
                        frmPrincipal.lstSpriteCaptura.Items.Add(SpriteLinha(1) & ";" & "00" & ";" & frmPrincipal.lstSpriteCaptura.Tag & _
                                                            ";" & frmPrincipal.lstSpriteCaptura.Items.Count - 1 & ";" & SpriteNome) 'apresenta sprite definido na lista de sprites
                    Else
                        ' Same layout, but added to the chooser list. The tag and index still come
                        ' from the main form list.
                        frmSpriteEscolha.lstSpriteCaptura.Items.Add(SpriteLinha(1) & ";" & "00" & ";" & frmPrincipal.lstSpriteCaptura.Tag & _
                                                            ";" & frmPrincipal.lstSpriteCaptura.Items.Count - 1 & ";" & SpriteNome) 'apresenta sprite definido na lista de sprites
                    End If
                    ' Clears the accumulated rows so the next sprite starts empty.
                    SpriteLinha(1) = ""
                    SpriteAnt = False
                End If
            Next
        End With

        ' A value of 0 or 2 means no sprite line was found at all. The error message is shown, and
        ' the -1 reaches the caller through the ByRef Origem.
        If BancoNovoSalva = 0 Or BancoNovoSalva = 2 Then
            Mensagem(0) = "544"
            MensagemBusca(Mensagem(0))
            MsgBox(Mensagem(0), MsgBoxStyle.Critical, "")
            Origem = -1
        End If

        ' The list buttons are refreshed only for the main list and only when it now holds
        ' sprites.
        If Origem = 0 And frmPrincipal.lstSpriteCaptura.Items.Count > 0 Then
            frmPrincipal.btnCodigoSpriteLista.Enabled = True
            SpriteAtualizaBotoes(0)
        End If
    End Sub

    ''' <summary>
    ''' Origem 2 only blanks the grid. Origem 0 marks the sprite's color on the palette and paints
    ''' sprite NumSprite on the grid. Nothing is drawn while the main list is empty.
    ''' </summary>
    Public Sub SpriteDesenha(ByVal NumSprite As Integer, ByVal Origem As Integer)
        Dim SpriteCor As String
        Dim Graficos As Object, Tabuleiro As Integer
        Dim TabuleiroX1 As Object, TabuleiroY1 As Object
        Dim SpriteInicial As Integer, SpriteFinal As Integer
        Dim tmp0() As Integer, tmpY As Integer
        Dim Pincel As Brush
        Dim tmpColor As Color = Nothing
        Dim SpriteCor1 As Integer
        Dim tmp1 As Graphics

        If frmPrincipal.lstSpriteCaptura.Items.Count = 0 Then
            Exit Sub
        ElseIf Origem = 2 Then
            Graficos = frmPrincipal.picSprite.CreateGraphics
            'redefine grade do fundo vazio do tabuleiro
            For Tabuleiro = 0 To 127
                ' Cell n sits in column n mod 8 and row n \ 8, each 20 pixels apart. Cell 13 goes
                ' to x 100, y 20. Filling 19 by 19 from +1 leaves a one-pixel grid line.
                TabuleiroX1 = (Tabuleiro - (Tabuleiro \ 8) * 8) * 20
                TabuleiroY1 = (Tabuleiro \ 8) * 20
                Graficos.FillRectangle(Brushes.Beige, TabuleiroX1 + 1, TabuleiroY1 + 1, 19, 19)
            Next
        Else
            If Origem = 0 Then
                With frmPrincipal
                    ' The two characters at position 130 hold the sprite's color number.
                    SpriteCor1 = Val(Mid(.lstSpriteCaptura.Items(NumSprite), 130, 2))
                    ReDim tmp0(1)
                    With .picSpriteCor
                        .Refresh()
                        .Tag = SpriteCor1
                        ' The palette is laid out as 8 columns of 20 pixels. Colors 0-7 are in the
                        ' first row and 8-15 in the second, so color 11 is outlined at x 60, y 20.
                        tmp0(0) = IIf(SpriteCor1 < 8, SpriteCor1 * 20, (SpriteCor1 - 8) * 20)
                        tmp0(1) = (SpriteCor1 \ 8) * 20
                        tmp1 = .CreateGraphics
                        tmp1.DrawRectangle(Pens.Purple, tmp0(0), tmp0(1), 19, 19)
                    End With
                End With
            End If
            If Origem = 0 Then
                SpriteInicial = NumSprite
                SpriteFinal = NumSprite
                Graficos = frmPrincipal.picSprite.CreateGraphics
            End If
            With frmPrincipal
                For tmpSprite = SpriteInicial To SpriteFinal 'define a quantidade de sprites a serem carregadas
                    ' Only the pass with Acao 0 paints anything. Acao 1 just yields to the message
                    ' loop and leaves. tmpY stays 0, so the sprite read is always tmpSprite.
                    For Acao = 0 To 1 'carrega na atualizacao sem alteracao de posicao, acao inicial carrega na posicao presente. quando for 1, atualiza posicao do tabuleiro
                        If Acao = 1 Then
                            tmpY = 0
                            System.Windows.Forms.Application.DoEvents()
                            Exit For
                        End If
                        tmpY = 0 'reinicia contador de atualizacao de tabuleiro
                        SpriteCor1 = Val(Mid(.lstSpriteCaptura.Items(tmpSprite + tmpY), 130, 2))
                        DefineCor(SpriteCor1, SpriteCor, Pincel, tmpColor)
                        For Tabuleiro = 0 To 127
                            TabuleiroX1 = (Tabuleiro - (Tabuleiro \ 8) * 8) * 20
                            TabuleiroY1 = (Tabuleiro \ 8) * 20
                            ' Set bits use the brush from DefineCor, and clear bits are painted
                            ' beige. The previous sprite is therefore fully overwritten, not
                            ' merged.
                            If Mid(.lstSpriteCaptura.Items(tmpSprite + tmpY), Tabuleiro + 1, 1) = "1" Then
                                Graficos.FillRectangle(Pincel, TabuleiroX1 + 1, TabuleiroY1 + 1, 19, 19)
                            ElseIf Acao = 0 Then
                                Graficos.FillRectangle(Brushes.Beige, TabuleiroX1 + 1, TabuleiroY1 + 1, 19, 19)
                            End If
                        Next
                        System.Windows.Forms.Application.DoEvents()
                    Next
                Next
                ' The preview is rebuilt after the grid so both show the same sprite.
                SpritePreviewPrepara(NumSprite) 'atualiza preview com sobreposicao
            End With
        End If
    End Sub

    ''' <summary>
    ''' The preview always restarts from the empty resource image. Sprites are then layered so that
    ''' SpriteAtual, drawn last, sits on top of any overlay range.
    ''' </summary>
    Public Sub SpritePreviewPrepara(ByRef SpriteAtual As Integer)
        Dim varsText As String()
        Dim varCount As Double
        With frmPrincipal.picSpriteSobreposicao
            .Image = My.Resources.SpriteVazio
            If frmPrincipal.btnSpriteSobreposicao.Checked = True Then
                varsText = Split(.Tag, ";")
                ' When overlay is on, the picture box Tag holds "first;last" and every sprite
                ' index in that inclusive range is drawn.
                For varCount = Val(varsText(0)) To Val(varsText(1))
                    SpritePreviewDesenha(varCount)
                Next
            End If
        End With
        ' Pass -1 to show only the overlay range, or a blank preview when overlay is off.
        If SpriteAtual > -1 Then
            SpritePreviewDesenha(SpriteAtual)
        End If
    End Sub

    ''' <summary>
    ''' Draws onto a copy of the current preview image, so earlier sprites stay underneath. The copy
    ''' is assigned back at the end.
    ''' </summary>
    Public Sub SpritePreviewDesenha(ByRef NumSprite As Integer)
        Dim Corx As String, Res As Object
        Dim SpriteCorAtual As Integer
        Dim Pincel As Brush
        Dim SpriteCorCodigo As Object

        Dim bmpSobreposicao As New Bitmap(frmPrincipal.picSpriteSobreposicao.Image)
        Dim tmp1 As Graphics = Graphics.FromImage(bmpSobreposicao)

        Dim AlturaLinha As Integer
        Dim Tabuleiro As Integer, TabuleiroX As Integer
        With frmPrincipal
            'captura cor
            SpriteCorAtual = Val(Mid(.lstSpriteCaptura.Items(NumSprite), 130, 2))

            ' If bits 65-128 are all zero, the sprite uses only its top 8 rows, and each row is
            ' drawn 8 pixels high. Otherwise 16 rows of 4 pixels are drawn. Both cases fill 64
            ' pixels of height, with columns 8 pixels wide.
            If Trim(Replace(Mid(.lstSpriteCaptura.Items(NumSprite), 65, 64), "0", "")) = "" Then
                AlturaLinha = 8
            Else
                AlturaLinha = 4
            End If
            ' Tabuleiro walks the 1-based start of each 8-character row. Row 3 with 4-pixel rows
            ' is drawn at y 12.
            For Tabuleiro = 1 To 128 Step 8
                For TabuleiroX = 0 To 7
                    If Mid(.lstSpriteCaptura.Items(NumSprite), Tabuleiro + TabuleiroX, 1) = "1" Then
                        DefineCor(SpriteCorAtual, Corx, Pincel, SpriteCorCodigo)
                        ' Res starts as Nothing, which late-bound arithmetic treats as 0. Row n is
                        ' drawn at y = n * AlturaLinha.
                        tmp1.FillRectangle(Pincel, TabuleiroX * 8, Res * AlturaLinha, 8, AlturaLinha)
                    End If
                Next
                Res += 1
            Next
            ' Assigning the new bitmap makes the picture box show the added sprite.
            .picSpriteSobreposicao.Image = bmpSobreposicao
        End With
    End Sub

    ''' <summary>
    ''' Each icon cell is 54 pixels: 48 for the sprite plus a 3-pixel margin on each side. Cells
    ''' fill the picture box width row by row.
    ''' </summary>
    Public Sub SpriteEscolhaDesenha()
        Dim IniciaCooX As Integer, IniciaCooY As Integer
        Dim SpriteLoop As Integer, SpriteCor1 As Integer
        Dim SpriteAtualY As Integer, SpriteAtualX As Integer
        Dim tmp2 As Bitmap, tmp1 As Graphics, SpritesColuna As Integer, SpritesLinha As Integer, SpriteTamanho As Integer, TamanhoIcone(2) As Integer
        Dim SpriteLarguraTamanho As Integer, SpriteAlturaTamanho As Integer
        Dim SpriteCor As String, Pincel As Brush
        Dim SpriteSobraY As Object
        Dim tmpColor As Color = Nothing
        Dim Margem As Integer = 3

        'variaveis de posicionamento, tamanho e cor
        SpriteTamanho = 48 + (Margem * 2)

        ' Icons per row follow the current box width. A 300-pixel box holds 5.
        SpritesLinha = frmSpriteEscolha.picSpriteEscolhaIcones.Width \ SpriteTamanho

        'define tratamento visual para icones de sprites
        For Count = 0 To 2
            TamanhoIcone(Count) = 6
        Next

        With frmSpriteEscolha
            IniciaCooX = 0
            IniciaCooY = 0
            ' Rounds the row count up. With 12 sprites and 5 per row, 12 \ 5 is 2, and since 2 is
            ' less than 2.4 the result is 3, so the bitmap is 270 by 162.
            SpritesColuna = Val(.lstSpriteCaptura.Items.Count) \ SpritesLinha
            If SpritesColuna < Val(.lstSpriteCaptura.Items.Count) / SpritesLinha Then
                SpritesColuna += 1
            End If
            SpriteLarguraTamanho = SpritesLinha * SpriteTamanho
            SpriteAlturaTamanho = SpritesColuna * SpriteTamanho
            ' With no sprites the height would be 0, which Bitmap rejects, so it becomes 1.
            If SpriteAlturaTamanho = 0 Then
                SpriteAlturaTamanho = 1
            End If
            tmp2 = New Bitmap(SpriteLarguraTamanho, SpriteAlturaTamanho)
            tmp1 = Graphics.FromImage(tmp2)
            'captura sprite a localizar na lista de sprites, acao sobre totalidade de pixels alocados no sprite
            For SpriteLoop = 0 To .lstSpriteCaptura.Items.Count - 1
                ' Pixels are 6 wide. Their height is 6 for an 8-row sprite or 3 when the bottom
                ' half has bits, so both fit 48 pixels.
                TamanhoIcone(2) = TamanhoIcone(1)
                If Not Replace(Mid(.lstSpriteCaptura.Items(SpriteLoop), 65, 64), "0", "") = "" Then
                    TamanhoIcone(2) = TamanhoIcone(1) \ 2
                End If
                SpriteCor1 = Val(Mid(.lstSpriteCaptura.Items(SpriteLoop), 130, 2))
                For SpriteAtualY = 1 To 128 Step 8
                    For SpriteAtualX = 0 To 7
                        If Mid(.lstSpriteCaptura.Items(SpriteLoop), SpriteAtualY + SpriteAtualX, 1) = "1" Then
                            DefineCor(SpriteCor1, SpriteCor, Pincel, tmpColor)
                            ' SpriteSobraY starts as Nothing, which late-bound arithmetic treats
                            ' as 0. It counts rows within the current icon.
                            tmp1.FillRectangle(Pincel, SpriteAtualX * TamanhoIcone(0) + Margem + IniciaCooX, _
                                               (SpriteSobraY * TamanhoIcone(2)) + Margem + IniciaCooY, _
                                               TamanhoIcone(0), TamanhoIcone(2))
                        End If
                    Next
                    SpriteSobraY += 1
                Next
                ' A gray frame outlines the full 54-pixel cell.
                tmp1.DrawRectangle(Pens.Gray, IniciaCooX, IniciaCooY, SpriteTamanho - 1, SpriteTamanho - 1)


                ' Resets the row counter so the next icon starts at its own top.
                SpriteSobraY = 0

                IniciaCooX = IniciaCooX + SpriteTamanho
                ' Moves to the next icon row once the x position reaches the bitmap width.
                If IniciaCooX >= tmp2.Width Then
                    IniciaCooX = 0
                    IniciaCooY = IniciaCooY + SpriteTamanho
                End If
            Next

            'redimensiona imagens no picturebox
            With .picSpriteEscolhaIcones
                ' The box is resized to the bitmap, so a surrounding container can scroll it.
                .Image = tmp2
                .Width = tmp2.Width
                .Height = tmp2.Height
            End With
        End With
    End Sub

    ''' <summary>
    ''' The icon box Tag holds "column;row;index". An empty Tag means nothing is selected, so
    ''' nothing is drawn.
    ''' </summary>
    Public Sub SpriteEscolhaIconeCursor()
        With frmSpriteEscolha
            If .picSpriteEscolhaIcones.Tag = "" Then Exit Sub
            Dim SpriteCor As Integer
            Dim tmp4 As Integer = 54
            Dim tmp2() As String
            tmp2 = Split(.picSpriteEscolhaIcones.Tag, ";")
            ' The color is read from the selected sprite's entry at position 130.
            SpriteCor = Val(Mid(.lstSpriteCaptura.Items(Val(tmp2(2))), 130, 2))
            Dim tmp6(1) As Integer, SpriteX As Integer, SpriteY As Integer
            SpriteX = Val(tmp2(0))
            SpriteY = Val(tmp2(1))

            'Redefine icones
            Dim Caneta As New Pen(Color.DarkMagenta, 3)
            ' Drawing through CreateGraphics is not kept on repaint, so both boxes are refreshed
            ' first to erase the previous marks. The 3-pixel frame sits 1 pixel inside the
            ' 54-pixel cell. Column 2, row 1 is framed at 109, 55 with size 52.
            .picSpriteEscolhaIcones.Refresh()
            .picSpriteEscolhaCor.Refresh()

            'Desenha o icone
            .picSpriteEscolhaIcones.CreateGraphics.DrawRectangle(Caneta, SpriteX * tmp4 + 1, SpriteY * tmp4 + 1, tmp4 - 2, tmp4 - 2)

            'Desenha a cor
            tmp6(0) = IIf(SpriteCor < 8, SpriteCor * 20, (SpriteCor - 8) * 20)
            ' Uses the same palette layout as SpriteDesenha: 8 columns per row, 20 pixels per
            ' cell.
            tmp6(1) = (SpriteCor \ 8) * 20
            Dim GrafCor As Graphics

            GrafCor = .picSpriteEscolhaCor.CreateGraphics
            GrafCor.DrawRectangle(Pens.Purple, tmp6(0), tmp6(1), 19, 19)
        End With
    End Sub
End Module
