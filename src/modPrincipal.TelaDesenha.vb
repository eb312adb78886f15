' Handles clicks on the screen map editor and redraws the map. TelaClick turns pixel coordinates
' into a map cell and, according to Parm, edits the map, changes bit14/bit15 flags or marks every
' cell sharing a sprite, and TelaDesenha repaints. Both read the map from lstTela and its flags
' from lstTelaBit14 at the index selected in cmbTelaNome, so those lists must stay aligned with
' the combo. A map string holds four characters per cell (CW digit, CQ digit, two hex sprite
' digits) and the flag string holds one digit per cell, in rows of picTelaHScroll.Maximum + 17
' cells.
Option Strict Off
Option Explicit On

Imports System.Math
Imports System.Drawing.Drawing2D

Partial Module modPrincipal

    ''' <summary>
    ''' Parm selects the action: 0 edits the map or picks a two-click range, 1 and 2 update the flag
    ''' string, and 3 marks flags on every matching cell. X and Y are pixel coordinates in the
    ''' picture.
    ''' </summary>
    Public Sub TelaClick(ByRef Parm As Integer, ByRef X As Integer, ByRef Y As Integer, ByVal Botao As String, ByRef Shift As Boolean)
        With frmPrincipal
            'Se não há mapa, retorna
            If .tabSpriteIcones.TabCount = 0 Then Exit Sub

            ' Editing is refused while the map name combo is disabled. Code 556 is passed to
            ' MensagemBusca and the resulting text is shown as an error.
            If Not (.cmbTelaNome.Enabled) Then
                Dim linhas(1) As String
                linhas(0) = "556"
                MensagemBusca(linhas(0))

                MsgBox(linhas(0), MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "")
                Exit Sub
            End If
            'Obtem coordenadas do Quad clicado na tela
            Dim ttx As Single = X \ 24 + .picTelaHScroll.Value
            Dim tty As Single = Y \ 24 + .picTelaVScroll.Value
            ' Row width is picTelaHScroll.Maximum + 17 cells. For example, Maximum 23 gives 40
            ' cells per row, so column 2, row 1 is cell 1 * 40 + 2 = 42.
            Dim cQuad As Single = tty * (.picTelaHScroll.Maximum + 17) + ttx

            Select Case Parm
                Case 0
                    Dim tmpSLT As String = CStr(.lstTela.Items(.cmbTelaNome.SelectedIndex))

                    ' With no edit option pending in the tag, the click changes the cell directly.
                    If .btnTelaEdicaoOpcoes.Tag = "" Then
                        TelaAtualizaMapa(ttx, tty, tmpSLT, Botao, Shift)
                        Exit Sub
                    End If

                    ' A pending option needs two clicks: the first stores the start cell in the
                    ' tags and status label, and the second appends the end cell and runs
                    ' TelaEdicao.
                    If InStr(.btnTelaEdicaoOpcoes.Tag, ";") = 0 Then
                        .btnTelaEdicaoOpcoes.Tag = .btnTelaEdicaoOpcoes.Tag & ";" & ttx & ";" & tty
                        .btnTelaEdicaoCopiar.Tag = ttx & "/" & tty & "(" & cQuad & ")"
                        .lblTelaStatus5.Text = .lblTelaStatus5.Tag & " [" & .btnTelaEdicaoCopiar.Tag & "]"
                    Else
                        ' The dash check keeps the end coordinate from being appended twice.
                        If InStr(.btnTelaEdicaoCopiar.Tag, "-") = 0 Then
                            .btnTelaEdicaoCopiar.Tag = .btnTelaEdicaoCopiar.Tag & " - " & ttx & "/" & tty & "(" & cQuad & ")"
                        End If
                        TelaEdicao(ttx, tty)
                    End If
                Case 1, 2 'bit14 / bit15
                    Dim tBit14 As String

                    tBit14 = CStr(.lstTelaBit14.Items(.cmbTelaNome.SelectedIndex))
                    TelaAtualizaBit14(ttx, tty, tBit14, Botao, Shift)
                Case 3 'Marcar
                    Dim linhas() As String
                    Dim tBit14 As String
                    Dim sprite As String

                    ' Marking applies to every cell whose sprite, the last two of its four
                    ' characters, equals the clicked cell's sprite.
                    linhas = Split(CStr(.lstTela.Items(.cmbTelaNome.SelectedIndex)), ";")
                    tBit14 = CStr(.lstTelaBit14.Items(.cmbTelaNome.SelectedIndex))
                    sprite = Mid(linhas(0), cQuad * 4 + 1, 4)
                    For z = 1 To Len(linhas(0)) Step 4
                        If Mid$(linhas(0), z + 2, 2) = Mid$(sprite, 3, 2) Then
                            ' Colour filters: with neither box checked any colour matches, Cor1
                            ' alone compares the first character, Cor2 alone compares the second,
                            ' and both boxes compare the two characters together.
                            If (Not .chkTelaEdicaoBit14Cor1.Checked And Not .chkTelaEdicaoBit14Cor2.Checked) Or
                               (.chkTelaEdicaoBit14Cor1.Checked And .chkTelaEdicaoBit14Cor2.Checked And Mid$(linhas(0), z, 2) = Mid$(sprite, 1, 2)) Or
                               (.chkTelaEdicaoBit14Cor1.Checked And Not .chkTelaEdicaoBit14Cor2.Checked And Mid$(linhas(0), z, 1) = Mid$(sprite, 1, 1)) Or
                               (Not .chkTelaEdicaoBit14Cor1.Checked And .chkTelaEdicaoBit14Cor2.Checked And Mid$(linhas(0), z + 1, 1) = Mid$(sprite, 2, 1)) Then
                                ' z steps 1, 5, 9..., so z \ 4 + 1 gives flag positions 1, 2, 3...
                                ' Digit 0 means no flag, 1 means bit14, 3 means bit15 and 4 means
                                ' both.
                                Dim atual As Integer = CInt(Mid$(tBit14, z \ 4 + 1, 1))

                                ' A left click sets the chosen flag by adding 1 for bit14 or 3 for
                                ' bit15, and a right click clears it. The guards keep the digit
                                ' within 0, 1, 3 and 4, so a flag is never added or removed twice.
                                If Botao = "L" Then
                                    If .btnTelaEdicaoBit14MarcarSel.Checked Then
                                        If atual = 0 Or atual = 3 Then
                                            atual += 1
                                        End If
                                    Else
                                        If atual = 0 Or atual = 1 Then
                                            atual += 3
                                        End If
                                    End If
                                Else
                                    If .btnTelaEdicaoBit14MarcarSel.Checked Then
                                        If atual = 1 Or atual = 4 Then
                                            atual -= 1
                                        End If
                                    Else
                                        If atual = 3 Or atual = 4 Then
                                            atual -= 3
                                        End If
                                    End If
                                End If
                                Mid$(tBit14, z \ 4 + 1, 1) = CStr(atual)
                            End If
                        End If
                    Next
                    ' The updated flag string is written back before the redraw reads it.
                    .lstTelaBit14.Items(.cmbTelaNome.SelectedIndex) = tBit14
                    TelaDesenha()
            End Select
        End With
    End Sub

    'Desenha o estado atual do quad na picTela (picTela = PictureBox "Residente" em IntelliTool)
    'Mapa principal atual definido por .cmbTelaNome.text
    'Coordenada do canto sup.esquerdo visivel = picTelaHScroll.Value,picTelaVScroll.Value
    Public Sub TelaDesenha()
        Dim z As Integer
        Dim w As Integer
        Dim cz As Integer
        Dim nome As String
        Dim lx As Single
        Dim campos() As String
        Dim linha As Integer
        Dim p As Single
        Dim bmp As Bitmap
        Dim g As Graphics
        Dim G2 As Graphics
        Dim cX As Integer
        Dim cY As Integer
        Dim TamQuad As Integer

        Dim indice As Integer
        Dim nomeCor As String
        Dim posCampo As Integer
        Dim linhas() As String
        Dim idx As Object
        Dim tbrush As Brush
        Dim tBrush3x3 As Brush
        Dim tCQ As Object
        Dim tCW As Object

        'Se não há sprites cadastrados na tela, retorna
        If frmPrincipal.cmbTelaNome.Items.Count = 0 Then Exit Sub

        nome = ""

        'mantidas as proporções, dimensões 3x3
        TamQuad = 24
        ' The bitmap matches the picture size, and cells outside the scrolled window get
        ' coordinates beyond its edges, so they are clipped.
        bmp = New Bitmap(frmPrincipal.picTela.Width, frmPrincipal.picTela.Height)   'processar somente o q é visivel. Caso contrario, nao precisar criar um bitmap desnecessário, pois a area visel é sempre menor q o picTela

        g = Graphics.FromImage(bmp)    'G para referenciar os métodso do objeto BMP
        ' G2 draws on the same bitmap and is used for the flag overlays.
        G2 = Graphics.FromImage(bmp)
        With frmPrincipal
            linhas = Split(CStr(.lstTela.Items(.cmbTelaNome.SelectedIndex)), ";")
            ' p is the row width in cells, the same value TelaClick uses.
            p = .picTelaHScroll.Maximum + 17
            For z = 1 To Len(linhas(0)) Step 4
                ' cY is the zero-based cell index, and linha and cX turn it into a row and column
                ' relative to the scrolled view. For example, with p 40, horizontal scroll 3 and
                ' vertical scroll 2, cell 125 is row 3, column 5 and lands at linha 1, cX 2.
                cY = (z \ 4)
                linha = (cY \ p) - .picTelaVScroll.Value

                'calculo da coluna correta
                cX = (cY - .picTelaVScroll.Value * p - linha * p - .picTelaHScroll.Value)

                'tipo sprite da celula atual
                'lstSpriteCaptura=lista de sprites da tela
                lx = Val("&H" & Mid(linhas(0), z + 2, 2))
                ' Sprite id 0 means an empty cell, which is only filled with the CQ colour.
                If lx > 0 Then

                    ' Obtém sprite principal
                    For w = 0 To .lstSpriteCaptura.Items.Count - 1
                        ' The third field of a capture entry is its sprite id, and w stays on the
                        ' first match.
                        campos = Split(.lstSpriteCaptura.Items(w), ";")
                        'Se For o sprite procurado...
                        If Val(campos(2)) = lx Then Exit For 'Obtem w'
                    Next

                    'Aqui w=índice do sprite pra desenhar
                    indice = CInt(Val("&H" & Mid(linhas(0), z + 1, 1)))   'Indice do CQ a ser obtido
                    nomeCor = ""
                    ' The second character of the cell picks the background (CQ) colour that fills
                    ' the whole 24x24 cell.
                    DefineCor(indice, nomeCor, tbrush, tCQ)

                    g.FillRectangle(tbrush, cX * TamQuad, linha * TamQuad, 24, 24)

                    'desenha bloco 3x3 com CW
                    indice = CInt(Val("&H" & Mid(linhas(0), z, 1)))   'Indice do CW a ser obtido
                    nomeCor = ""
                    DefineCor(indice, nomeCor, tBrush3x3, tCW)

                    ' The first 64 characters of the sprite entry form an 8x8 grid. Each "1" is
                    ' painted as a 3x3 square in the CW colour, and idx counts the grid row.
                    For posCampo = 1 To 64 Step 8
                        'Laço interno do campo com 8 bytes
                        For cz = 0 To 7
                            'Se a cor da cel for 1 desenha 3x3
                            If Mid$(.lstSpriteCaptura.Items(w), posCampo + cz, 1) = "1" Then
                                g.FillRectangle(tBrush3x3, cz * 3 + cX * TamQuad, idx * 3 + linha * TamQuad, 3, 3)
                            End If
                        Next

                        idx += 1    'Aponta no bloco do campo de atr. para o atributo de cor a ser usado
                    Next
                    ' idx is reset so the next sprite starts at grid row 0.
                    idx = 0
                    ' Only the first drawn sprite's name, the text after its last semicolon, is
                    ' kept for picTelaGrade.Tag.
                    If nome = "" Then
                        nome = Right(.lstSpriteCaptura.Items(w), Len(.lstSpriteCaptura.Items(w)) - InStrRev(CStr(.lstSpriteCaptura.Items(w)), ";"))
                    End If
                Else
                    indice = CInt(Val("&H" & Mid(linhas(0), z + 1, 1)))   'Indice do CQ a ser obtido
                    nomeCor = ""
                    DefineCor(indice, nomeCor, tbrush, tCQ)
                    g.FillRectangle(tbrush, cX * TamQuad, linha * TamQuad, 24, 24)
                End If

            Next
        End With

        With frmPrincipal
            .picTela.Image = Nothing
            .picTela.Image = bmp

            .picTelaGrade.Tag = nome
            ' Fields 1 and 2 of the map entry are shown as width/height, followed by their
            ' product.
            .lblTelaStatus1.Text = linhas(1) & "/" & linhas(2) & "(" & CStr(CInt(linhas(1)) * CInt(linhas(2))) & ")"
            .lblTelaStatus2.Text = "0/0(0)"
            .lblTelaStatus3.Text = "0/0(0)"

            TelaPosicaoStatus()
        End With

        'Desenha bit14
        With frmPrincipal
            'Alguma opção usa bit14?
            linhas = Split(CStr(.lstTelaBit14.Items(.cmbTelaNome.SelectedIndex)), ";")
            ' The flag overlays read the one-digit-per-cell string, so the cell index is z - 1
            ' with no step of 4.
            If .btnTelaEdicaoBit14Marcar.Checked Or .btnTelaEdicaoBit14MarcarSel.Checked Then
                tBrush3x3 = New SolidBrush(Color.FromArgb(130, 190, 56, 243))
                For z = 1 To Len(linhas(0))
                    linha = ((z - 1) \ p) - .picTelaVScroll.Value
                    cX = ((z - 1) - .picTelaVScroll.Value * p - linha * p - .picTelaHScroll.Value)
                    ' Digits 1 and 4 carry bit14 and get a translucent purple square labelled 14.
                    If Mid$(linhas(0), z, 1) = "1" Or Mid$(linhas(0), z, 1) = "4" Then
                        G2.FillRectangle(tBrush3x3, cX * TamQuad, linha * TamQuad, 24, 24)
                        G2.DrawString("14", New Font("Arial", 10), New SolidBrush(Color.DarkBlue), cX * TamQuad + 2, linha * TamQuad + 2)
                    End If
                Next
                ' The overlay is drawn onto the same bitmap already assigned to picTela, and that
                ' bitmap is also given to picTelaBit14.
                .picTelaBit14.Image = bmp
            End If

            'Alguma opção usa bit15?
            If .btnTelaEdicaoBit15Marcar.Checked Or .btnTelaEdicaoBit15MarcarSel.Checked Then
                tBrush3x3 = New SolidBrush(Color.FromArgb(120, 96, 96, 96))
                For z = 1 To Len(linhas(0))
                    linha = ((z - 1) \ p) - .picTelaVScroll.Value
                    cX = ((z - 1) - .picTelaVScroll.Value * p - linha * p - .picTelaHScroll.Value)
                    ' Digits 3 and 4 carry bit15 and get a translucent grey square labelled 15.
                    If Mid$(linhas(0), z, 1) = "3" Or Mid$(linhas(0), z, 1) = "4" Then
                        G2.FillRectangle(tBrush3x3, cX * TamQuad, linha * TamQuad, 24, 24)
                        G2.DrawString("15", New Font("Arial", 10), New SolidBrush(Color.DarkBlue), cX * TamQuad + 2, linha * TamQuad + 2)
                    End If
                Next
                .picTelaBit14.Image = bmp
            End If
        End With
    End Sub


End Module
