' Manages the sprite icon tabs on the main form, using lstSpriteCaptura as the single store. Each
' list item is a ";"-separated record: the first 128 characters are bit characters (16 rows of 8),
' characters 130–131 are a colour code, field 2 is a constant, field 3 is a sprite number, and the
' last field is the name of the tab the sprite belongs to. Each tab page is named
' "tabSpriteIcones" plus a number, and its picture box is named "picSpriteIcones" plus the same
' number; the code pairs them only through that shared number. Each page's Tag holds its sprite
' count. SpriteIconeContador sets these counts, and SpriteIconeDesenha and SpriteIconeInsereNovo
' rely on them. SpriteIconeCursor draws selection rectangles over the bitmaps that
' SpriteIconeDesenha renders.
Partial Module modPrincipal
    
    '=================================================================================================================
    '= Cria Aba para Sprite =
    '=================================================================================================================
    Public Sub SpriteIconeAbaCria(ByRef NumAba As Integer, ByVal NomeAba As String)
        Dim Pag As TabPage
        Dim Quadro As PictureBox
        Dim Tab As TabControl
        ' The ";" on both sides lets InStr match whole numbers only: with pages 0 and 12, ";1;" is
        ' not found in ";0;12;", so 1 is free.
        Dim TodosIndices As String = ";"
        
        Tab = frmPrincipal.tabSpriteIcones
        For K = 0 To Tab.TabPages.Count - 1
            TodosIndices &= Replace(Tab.TabPages(K).Name, "tabSpriteIcones", "") & ";"
        Next
        
        ' NumAba is ByRef, so the caller gets back the first unused number at or above the value
        ' passed in; with pages 0, 1 and 3 and NumAba = 1, the result is 2.
        Do While True
            If InStr(TodosIndices, ";" & NumAba & ";") = 0 Then Exit Do
            NumAba += 1
        Loop
            
        Tab = Nothing
        Pag = New TabPage
        With Pag
            .Name = "tabSpriteIcones" & NumAba
            ' Setting Parent places the page in tabSpriteIcones, so no separate Add call is made.
            .Parent = frmPrincipal.tabSpriteIcones
            .AutoScroll = True
            .Text = NomeAba
            .BackColor = Color.Beige
        End With

        Quadro = New PictureBox
        With Quadro
            ' The picture box shares the page's number. SpriteIconeDesenha and
            ' SpriteIconeAbaOrganiza find it by rebuilding this name from the page name, so the
            ' two names must stay in step.
            .Name = "picSpriteIcones" & NumAba
            .Parent = Pag
            .Left = 0
            .Top = 0
            .SizeMode = PictureBoxSizeMode.Normal
            AddHandler .MouseDown, AddressOf SpriteIconeClicou_MouseDown
            AddHandler .DoubleClick, AddressOf SpriteIcone_DoubleClick
        End With

    End Sub
    
    '=================================================================================================================
    '= 14/11/2015
    '= Sub Lista aba para poder mover
    '=================================================================================================
    Sub SpriteIconeAbaListaMover()
        Dim itmAba As ToolStripItem
            
        With frmPrincipal
            ' The menu is rebuilt on each call. Each item's Tag carries the page Name rather than
            ' its caption, for use by SpriteIconeAbaMove_Click.
            .btnSpriteMover.DropDownItems.Clear()
            For K = 0 To .tabSpriteIcones.TabCount - 1
                ' Pages are compared by caption, so any page whose caption matches the selected
                ' page's caption is left out as well.
                If .tabSpriteIcones.TabPages(K).Text <> .tabSpriteIcones.SelectedTab.Text Then
                    itmAba = .btnSpriteMover.DropDownItems.Add(.tabSpriteIcones.TabPages(K).Text)
                    itmAba.Tag = .tabSpriteIcones.TabPages(K).Name
                    AddHandler itmAba.Click, AddressOf SpriteIconeAbaMove_Click
                End If
            Next
        End With
    End Sub

    '=================================================================================================================
    '= 03/10/2014
    '= Add-on para identificar o num da Tab que deve conter o Sprite, organiza apos excluir alguma aba.
    '=================================================================================================================
    Sub SpriteIconeAbaOrganiza()
        Dim SpriteIcone As PictureBox
        Dim Abas As TabControl
        
        Abas = frmPrincipal.tabSpriteIcones
        ' Renumbers each page and its picture box to the page's position, so pages numbered 0, 2
        ' and 3 become 0, 1 and 2. The picture is looked up under the page's current number before
        ' either of them is renamed.
        For K = 0 To Abas.TabCount - 1
            SpriteIcone = Abas.Controls.Find("picSpriteIcones" & Val(Replace(Abas.TabPages(K).Name, "tabSpriteIcones", "")), True).FirstOrDefault()
            SpriteIcone.Name = "picSpriteIcones" & K
            Abas.TabPages(K).Name = "tabSpriteIcones" & K
        Next
    End Sub

    '=================================================================================================================
    '= 02/11/2014
    '= Re num os Sprites
    '=================================================================================================================
    Sub SpriteIconeAtualizaNumSprite()
        Dim Atributo() As String
        Dim Texto As String
        Dim Conta As Integer
        
        ' Conta counts the earlier sprites that use the second half of their bits. Each such
        ' sprite takes two numbers: with A short, B tall and C after them, A gets 0, B gets 1 and
        ' C gets 3.
        Conta = 0
        With frmPrincipal.lstSpriteCaptura
            For K = 0 To .Items.Count - 1
                ' The record is split and rejoined with ";", and the trailing ";" is removed, so
                ' the item keeps the same field count with only field 3 replaced.
                Atributo = Split(.Items(K), ";")
                Atributo(3) = K + Conta
                Texto = ""
                For X = 0 To UBound(Atributo)
                    Texto &= Atributo(X) & ";"
                Next
                .Items(K) = Microsoft.VisualBasic.Left(Texto, Len(Texto) - 1)
                ' If anything is left after zeros are removed and spaces trimmed, characters
                ' 65–128 hold a set bit.
                If Trim(Replace(Microsoft.VisualBasic.Right(Atributo(0), 64), "0", "")) <> "" Then Conta += 1
            Next
        End With
    End Sub

    '=================================================================================================================
    '= 14/11/2015
    '= Cria constante
    '=================================================================================================================
    Sub SpriteIconeConstante(ByVal Parm As Integer)
        Dim NumConst As String
        Dim I As Object
        Dim Atributo() As String
        
        With frmPrincipal.lstSpriteCaptura
            If .Items.Count > 0 Then
                Atributo = Split(.Items(I), ";")
                If UBound(Atributo) > 0 Then
                    For I = 0 To .Items.Count - 1
                        Atributo = Split(.Items(I), ";")
                        ' Field 2 is compared as text, so the maximum is correct only while
                        ' constants are zero-padded to the same width.
                        If Atributo(2) > NumConst Then NumConst = Atributo(2)
                    Next
                End If
            End If
            
            ' NumConst starts unassigned, so when no constant is read the result is "001".
            If Trim(NumConst) = "" Then NumConst = "001"
            frmPrincipal.lstSpriteCaptura.Tag = NumConst
        End With
        If Parm = 0 Then Exit Sub
        ' When Parm is non-zero, Tag holds the next constant instead of the highest one, e.g.
        ' "007" becomes "008".
        NumConst = Format(Val(NumConst) + 1, "000")
        ' With an empty list and a non-zero Parm, the "001" default is also incremented, so Tag
        ' ends as "002".
        frmPrincipal.lstSpriteCaptura.Tag = NumConst
    End Sub

    '=================================================================================================================
    '= 27/08/2013
    '= Mapa Icone troca o contador de icones e Cria o Contador de Abas
    '=================================================================================================================
    Public Sub SpriteIconeContador()
        Dim NomeTela As String
        Dim Tela, NumAba As Integer
        Dim TodasAbas As String = "|"
        
        ' Page Tags are reset to "" so the recount starts from zero, since Val("") is 0.
        With frmPrincipal
            For Tela = 0 To .tabSpriteIcones.TabCount - 1
                TodasAbas = TodasAbas & .tabSpriteIcones.TabPages(Tela).Text & "|"
                .tabSpriteIcones.Controls(Tela).Tag = ""
            Next
            ' NumAba starts at the current page count. SpriteIconeAbaCria moves it past any number
            ' already taken, and it is then raised by one for the next new page.
            NumAba = .tabSpriteIcones.TabCount
            For Tela = 0 To .lstSpriteCaptura.Items.Count - 1
                ' The tab name is the trimmed text after the item's last ";"; for example,
                ' "...;05;Fundo" gives "Fundo".
                NomeTela = Trim(Microsoft.VisualBasic.Right(CStr(.lstSpriteCaptura.Items(Tela)), Len(.lstSpriteCaptura.Items(Tela)) - InStrRev(CStr(.lstSpriteCaptura.Items(Tela)), ";")))
                ' The "|" delimiters make this a whole-name match, so a name contained inside
                ' another name does not count as present.
                If InStr(TodasAbas, "|" & NomeTela & "|") = 0 Then
                    SpriteIconeAbaCria(NumAba, NomeTela)
                    NumAba += 1
                    TodasAbas = TodasAbas & NomeTela & "|"
                End If
                ' A TabControl's Controls are its pages. The first page whose caption matches has
                ' its count raised by one.
                For K = 0 To .tabSpriteIcones.TabCount - 1
                    If .tabSpriteIcones.Controls(K).Text = NomeTela Then
                        .tabSpriteIcones.Controls(K).Tag = Val(.tabSpriteIcones.Controls(K).Tag) + 1
                        Exit For
                    End If
                Next
            Next
            If .tabSpriteIcones.TabCount > 0 Then DesHabBotoes(1)
        End With
    End Sub

    '=================================================================================================================
    '= 02/10/2016
    '= Add-on Desenhar o Cursor de sobreposicao
    '=================================================================================================================
    Public Sub SpriteIconeCursor()
        Dim xIni, yIni, xFin, yFin, Quadrado As Integer
        Dim Inicio, Fim As Integer
        Dim jX, jY, Cont As Object
        Dim Coordenada() As String
        Dim Caneta As System.Drawing.Pen
        Dim SpriteIcone As PictureBox
        
        ' 54 is the cell size that SpriteIconeDesenha uses (48 plus a 3-pixel margin on each
        ' side), so the rectangles line up with the cells.
        Quadrado = 54
        EncontraPicIconeAtual(SpriteIcone)
        
        ' The selection is read from the picture's Tag, or from the button's Tag when overlay mode
        ' is checked. An empty picture Tag means no selection, so the picture is only redrawn.
        If frmPrincipal.btnSpriteSobreposicao.Checked = False Then
            If SpriteIcone.Tag = "" Then
                SpriteIconeDesenha()
                Exit Sub
            End If
            ' The format is xStart;yStart;indexStart;xEnd;yEnd;indexEnd, where x is the column
            ' (0–7) and y is the row.
            Coordenada = Split(SpriteIcone.Tag, ";")
        Else
            Coordenada = Split(frmPrincipal.btnSpriteSobreposicao.Tag, ";")
        End If
        
        xIni = Val(Coordenada(0))
        yIni = Val(Coordenada(1))
        xFin = Val(Coordenada(3))
        yFin = Val(Coordenada(4))
        
        ' Puts the start before the end in reading order, row first and then column. For example,
        ' start (1,1,9) and end (6,0,6) become start (6,0,6) and end (1,1,9). Field 0 serves as
        ' the temporary for swapping indexes 2 and 5 because its value is already in xIni.
        If yIni > yFin Or yIni = yFin And xIni > xFin Then
            yIni = yIni Xor yFin
            yFin = yIni Xor yFin
            yIni = yIni Xor yFin
            xIni = xIni Xor xFin
            xFin = xIni Xor xFin
            xIni = xIni Xor xFin
            Coordenada(0) = Coordenada(2)
            Coordenada(2) = Coordenada(5)
            Coordenada(5) = Coordenada(0)
        End If
        
        If frmPrincipal.btnSpriteSobreposicao.Checked = False Then
            ' The normalised selection is written back, so later calls see the start first.
            SpriteIcone.Tag = Trim(xIni) & ";" & Trim(yIni) & ";" & Trim(Coordenada(2)) & ";" & Trim(xFin) & ";" & Trim(yFin) & ";" & Trim(Coordenada(5))
        Else
            frmPrincipal.btnSpriteSobreposicao.Tag = Trim(xIni) & ";" & Trim(yIni) & ";" & Trim(Coordenada(2)) & ";" & Trim(xFin) & ";" & Trim(yFin) & ";" & Trim(Coordenada(5))
        End If
        ' Refresh repaints the image and removes rectangles from earlier calls, because drawing
        ' through CreateGraphics is not kept.
        SpriteIcone.Refresh()
        
        Caneta = New System.Drawing.Pen(Color.DarkMagenta, 3)
        
        jX = xIni
        jY = yIni
        Inicio = Val(Coordenada(2))
        Fim = Val(Coordenada(5))
        Cont = Inicio
        
        frmPrincipal.picSpriteSobreposicao.Tag = Inicio & ";" & Fim
        ' Walks the cells in reading order, wrapping at column 8, and draws one rectangle for each
        ' index from Inicio to Fim. Start (6,0) with indexes 6 to 9 draws (6,0), (7,0), (0,1) and
        ' (1,1). Do...Loop While draws at least one cell.
        Do
            With SpriteIcone.CreateGraphics
                .DrawRectangle(Caneta, (jX * Quadrado) + 1, (jY * Quadrado) + 1, Quadrado - 2, Quadrado - 2)
            End With
            If jX + 1 < 8 Then
                jX += 1
            Else
                jX = 0
                jY += 1
            End If
            Cont += 1
        Loop While Cont <= Fim
    End Sub

    '=================================================================================================================
    '= 03/10/2014
    '= Add-on desenhar sob demanda na Tab
    '=================================================================================================================
    Public Sub SpriteIconeDesenha()
        Dim Margem As Integer = 3
        Dim QtPorLinha As Integer = 8 'quantidade de icones por linha
        
        Dim SpriteCor1, Tela As Integer
        Dim Neste As Integer
        Dim LarguraBitmap, AlturaBitmap As Integer
        Dim Y, ZZ As Integer
        Dim QtColuna As Integer
        Dim PicBitmap As Bitmap
        Dim Grafico As Graphics
        Dim Tamanho As Integer
        Dim Pincel As Brush
        Dim P As Integer
        Dim Cor As Color
        Dim Aux As Object
        Dim NomeCor As String
        Dim Pic As PictureBox
        
        ' Each cell is 54 pixels: 8 bits of 6 pixels make 48, plus a 3-pixel margin on each side.
        Tamanho = 48 + (Margem * 2)
        Dim ValorBit(2) As Integer
        
        For K = 0 To 2
            ValorBit(K) = 6
        Next K
        
        With frmPrincipal
            For Tela = 0 To .tabSpriteIcones.Controls.Count - 1
                Neste = 0
                Y = 0
                ' The row count is the page's sprite count divided by 8 and rounded up. A count of
                ' 9 gives 9\8 = 1, which is less than 1.125, so 2 rows and a 432×108 bitmap.
                QtColuna = Val(.tabSpriteIcones.Controls(Tela).Tag) \ QtPorLinha
                If QtColuna < Val(.tabSpriteIcones.Controls(Tela).Tag) / QtPorLinha Then
                    QtColuna += 1
                End If
                LarguraBitmap = QtPorLinha * Tamanho
                AlturaBitmap = QtColuna * Tamanho
                ' A Bitmap needs a positive height, so an empty page gets an image 1 pixel high.
                If AlturaBitmap = 0 Then AlturaBitmap = 1
                PicBitmap = New Bitmap(LarguraBitmap, AlturaBitmap)
                Grafico = Graphics.FromImage(PicBitmap)
                
                ' The whole list is scanned, and this page's sprites are placed in list order,
                ' left to right, eight per row.
                For ZZ = 0 To .lstSpriteCaptura.Items.Count - 1
                    If Microsoft.VisualBasic.Right(CStr(.lstSpriteCaptura.Items(ZZ)), Len(.lstSpriteCaptura.Items(ZZ)) - InStrRev(CStr(.lstSpriteCaptura.Items(ZZ)), ";")) = .tabSpriteIcones.Controls(Tela).Text Then
                        ' Character 129 is the ";" after the 128 bits, so characters 130–131 hold
                        ' the colour code.
                        SpriteCor1 = Val(Mid(CStr(.lstSpriteCaptura.Items(ZZ)), 130, 2))
                        ' Rows are normally 6 pixels high. When bits 65–128 contain a set bit, the
                        ' sprite uses all 16 rows, so the height is halved to 3 to fit 48 pixels
                        ' and the cell gets a Moccasin background.
                        ValorBit(2) = ValorBit(1)
                        If Replace(Mid(CStr(.lstSpriteCaptura.Items(ZZ)), 65, 64), "0", "") <> "" Then
                            ValorBit(2) = ValorBit(1) \ 2
                            Grafico.FillRectangle(Brushes.Moccasin, Neste, Y, Tamanho - 1, Tamanho - 1)
                        End If
                        Grafico.DrawRectangle(Pens.Gray, Neste, Y, Tamanho - 1, Tamanho - 1)
                        ' K steps through 16 groups of 8 characters, and Aux is the row, starting
                        ' from the unassigned Object's 0. A bit at row 10, column 2 of a
                        ' 3-pixel-row sprite in the cell at Neste = 54, Y = 0 fills a 6×3
                        ' rectangle at (69, 33).
                        For K = 1 To 128 Step 8
                            For P = 0 To 7
                                If Mid(CStr(.lstSpriteCaptura.Items(ZZ)), K + P, 1) = "1" Then
                                    ' The brush comes from DefineCor for the sprite's colour code.
                                    DefineCor(SpriteCor1, NomeCor, Pincel, Cor)
                                    Grafico.FillRectangle(Pincel, (P * ValorBit(0)) + Margem + Neste, (Aux * ValorBit(2)) + Margem + Y, ValorBit(0), ValorBit(2))
                                End If
                            Next P
                            Aux += 1
                        Next K
                        
                        Aux = 0
                        Neste += Tamanho
                        ' After eight cells Neste reaches 432, the bitmap width, and wraps to the
                        ' next row of cells.
                        If Neste >= PicBitmap.Width Then
                            Neste = 0
                            Y += Tamanho
                        End If
                    End If
                Next ZZ
                
                Pic = frmPrincipal.Controls.Find("picSpriteIcones" & Val(Replace(.tabSpriteIcones.Controls(Tela).Name, "tabSpriteIcones", "")), True).FirstOrDefault()
                With Pic
                    .Image = PicBitmap
                    .Width = PicBitmap.Width
                    .Height = PicBitmap.Height
                    ' Clearing Tag drops the picture's selection, which SpriteIconeCursor reads.
                    .Tag = ""
                End With
            Next Tela
        End With
    End Sub

    '=================================================================================================================
    '= 03/10/2014
    '= Trabalha o Sprite Icone
    '=================================================================================================================
    Public Sub SpriteIconeInsereNovo(ByRef NumSprite As Integer)
        
        With frmPrincipal
            ' NumSprite becomes the 1-based position just after the selected page's last sprite.
            ' This assumes the list is grouped by page in tab order and the page Tags hold the
            ' counts. With counts 3 and 2 and the first page selected, NumSprite is 4, entries 3–4
            ' move to 4–5, and the caller writes index 3.
            NumSprite = 0
            For K = 0 To .tabSpriteIcones.SelectedIndex
                NumSprite += Val(.tabSpriteIcones.TabPages(K).Tag)
            Next
            ' The selected page's count already includes the new sprite.
            .tabSpriteIcones.SelectedTab.Tag = Val(.tabSpriteIcones.SelectedTab.Tag) + 1
            NumSprite += 1
            .lstSpriteCaptura.Items.Add("")
            ' The entries from the new position on move down one, and the new position keeps a
            ' copy of a neighbour until the caller writes the new entry at NumSprite - 1. With only
            ' the new item, there is nothing to shift; K stops at 1, as there is no entry above 0.
            If .lstSpriteCaptura.Items.Count > 1 Then
                For K = .lstSpriteCaptura.Items.Count - 1 To Math.Max(NumSprite - 1, 1) Step -1
                    .lstSpriteCaptura.Items(K) = .lstSpriteCaptura.Items(K - 1)
                Next
            End If
        End With
    End Sub

    '=================================================================================================================
    '= 09/03/2015
    '= Trabalha o Sprite Icone
    '=================================================================================================================
    Public Sub SpriteIconeOrdena()
        Dim NumAux, XItemAtual As String
        Dim Atributo() As String
        Dim Nome As String
        Dim Contr, X, Y As Integer
        
        With frmPrincipal
            .lstTemp.Items.Clear()
            ' Contr increases each time the trimmed tab name differs from the previous item's, so
            ' each run of same-name items gets its own group number.
            For K = 0 To .lstSpriteCaptura.Items.Count - 1
                XItemAtual = Trim(Microsoft.VisualBasic.Right(CStr(.lstSpriteCaptura.Items(K)), Len(.lstSpriteCaptura.Items(K)) - InStrRev(CStr(.lstSpriteCaptura.Items(K)), ";")))
                If Nome <> XItemAtual Then
                    Contr += 1
                    Nome = XItemAtual
                End If
                ' Puts a key of group number, name and four-digit list index before a "|"; for
                ' example, index 2 in the second group named "Fundo" gives "2Fundo-0002|" followed
                ' by the record.
                .lstTemp.Items.Add(Contr & XItemAtual & "-" & Format(K, "0000") & "|" & .lstSpriteCaptura.Items(K))
            Next
            .lstTemp.Refresh()
            
            ' Only when cmbTelaNome is empty, field 3 is set to the numeric value of field 2
            ' ("007" gives 7), and only fields 0–4 are kept, so any later field is dropped.
            If .cmbTelaNome.Items.Count = 0 Then
                For X = 0 To .lstTemp.Items.Count - 1
                    NumAux = ""
                    Atributo = Split(CStr(.lstTemp.Items(X)), ";")
                    Atributo(3) = Val(Atributo(2))
                    For Y = 0 To 4
                        NumAux &= Atributo(Y) & ";"
                    Next
                    NumAux = Microsoft.VisualBasic.Left(NumAux, Len(NumAux) - 1)
                    .lstTemp.Items(X) = NumAux
                Next
            End If
            .lstSpriteCaptura.Items.Clear()
            For K = 0 To .lstTemp.Items.Count - 1
                ' Everything up to the first "|" is cut off, returning each record without its
                ' key, in lstTemp's order.
                .lstSpriteCaptura.Items.Add(Microsoft.VisualBasic.Right(CStr(.lstTemp.Items(K)), Len(CStr(.lstTemp.Items(K))) - InStr(CStr(.lstTemp.Items(K)), "|")))
            Next
        End With
    End Sub
    
End Module
