Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.Reflection
Imports System.IO
Partial Module modPrincipal

#Region "Burger Time"
    Public Sub BurgerTelaDesenhaMapa(ByVal NumTela As Integer, ByVal CursorX As Integer, ByVal CursorY As Integer)
        Dim n, x, y, TelaNF, NumSprite, PosChar, QtdeSprites As Integer, LinhaT As String
        Dim MapaImg As New Bitmap(frmPrincipal.picTelaBurger.Width, frmPrincipal.picTelaBurger.Height)
        Dim grafico As Graphics = Graphics.FromImage(MapaImg)
        Dim ImagemLinha() As String, Pixel As Integer
        Dim tmp1, tmp2 As Integer, SpriteCor As String, objBrush As Brush, TelaNFbloco As Integer
        Dim Zoom As Integer = 25, Cor As Object
        Dim NumSpriteChar As Object

        ' Each screen line is 180 two-digit cells, 18 per row and 10 rows. Walking backwards
        ' paints lower-numbered cells last, so they cover any overlap from later cells.
        For PosChar = 359 To 1 Step -2
            If NumTela >= 0 Then     'exibir sprite e fundo da tela
                ' A negative NumTela draws the line held in the Tag instead of a screen. A cell
                ' value of 0 means empty and gives TelaNF -1.
                TelaNF = Val(Mid(frmPrincipal.lstTelaBurger.Items(NumTela), PosChar, 2)) - 1
            Else
                TelaNF = Val(Mid(frmPrincipal.lstTelaBurgerSpriteLibTemp.Tag, PosChar, 2)) - 1
            End If

            If TelaNF >= 0 Then                 'se possuir fase nessa tela
                Select Case TelaNF
                    Case 0
                        TelaNFbloco = 1
                    Case 1
                        TelaNFbloco = 13
                    Case 2, 3
                        TelaNFbloco = 3
                    Case 4
                        TelaNFbloco = 11
                    Case 5
                        TelaNFbloco = 5
                    Case 6
                        TelaNFbloco = 2
                    Case 7
                        TelaNFbloco = 6
                    Case 8
                        TelaNFbloco = 16
                End Select
                DefineCor(TelaNFbloco, SpriteCor, objBrush, Cor)    'cor de fundo do bloco

                ' TelaNF is a zero-based index into the library loaded from BurgerTime.tls.
                LinhaT = frmPrincipal.lstTelaBurgerSpriteLibTemp.Items(TelaNF)         'carrega linha do paramtro relacionado
                ImagemLinha = Split(LinhaT, ";")
                ' More than three fields means a group of three sprites; fields 2 and 3, counted
                ' from zero, are the one-based library lines of the second and third sprites.
                If UBound(ImagemLinha) > 2 Then     'se possuir paramtros de sprites alem de class e tamTela
                    QtdeSprites = 3
                Else
                    QtdeSprites = 1
                End If

                tmp2 = 0   'usado para salvar referencias conf

                For NumSprite = 1 To QtdeSprites    '+1 pois irá nas linhas seguintes do arquivo para ler as info de cada sprite 
                    If NumSprite > 1 Then
                        LinhaT = frmPrincipal.lstTelaBurgerSpriteLibTemp.Items(CInt(ImagemLinha(NumSprite)) - 1)
                        ' tmp2 shifts the cell. For char 1, tmp2 values of 0, 2 and 3 give
                        ' (1+0)\2=0, (1+2)\2=1 and (1+3)\2=2, so the group fills three adjacent
                        ' cells.
                        tmp2 = NumSprite
                    End If
                    LinhaT = Strings.Right(LinhaT, Len(LinhaT) - InStr(LinhaT, ";"))                'elimina aintes dos primeiros sprites: class, tamTela, SpriteCharFrase

                    ' The pixel data is 16 rows of 8 characters, and any digit above 0 draws a 3
                    ' by 3 block.
                    For Pixel = 1 To 128 Step 8       'acha o ultimo caractere de uma linha
                        For n = 0 To 7
                            If Val(Mid(LinhaT, Pixel + n, 1)) > 0 Then
                                'calculos simples de conversão da posição do SpriteMapa para a posição X e Y do sprite
                                tmp1 = (PosChar + tmp2) \ 2
                                ' Example: char 37 with tmp2 0 gives tmp1 18, so y is 1 and x is
                                ' 0.
                                y = tmp1 \ 18
                                x = tmp1 - (y * 18)

                                ' Cells are Zoom (25) pixels apart. NumSpriteChar counts sprite
                                ' rows and starts as Nothing, which += treats as 0.
                                grafico.FillRectangle(objBrush, (n * 3) + (x * Zoom), ((NumSpriteChar * 3) + (y * Zoom)), 3, 3)
                            End If
                        Next
                        NumSpriteChar += 1
                    Next
                    ' Reset so the next sprite of a group starts at its top row.
                    NumSpriteChar = 0
                Next
            End If
        Next PosChar

        frmPrincipal.picTelaBurger.Image = MapaImg
    End Sub

    Public Sub BurgerTelaPreparaMapa(ByRef PosX As Integer, ByRef PosY As Integer, ByRef Botao As String, ByRef Shift As Boolean)
        Dim NumTela, i, j, ii As Integer, TamTela As Object, Parms() As String, ParmsTela() As String
        Dim Parms2() As String, Sprite As Integer, LinhaTB As String, v As String
        Dim tmp1, tmp2, tmp3, tmp4 As Integer

        NumTela = frmPrincipal.cmbTelaBurgerNome.SelectedIndex

        Parms2 = Split(frmPrincipal.picTelaBurgerIcones.Tag, ";")

        If Botao = "R" Then
            Sprite = 0
        Else
            Sprite = Parms2(2)
            Parms = Split(frmPrincipal.lstTelaBurgerSpriteLibTemp.Items(Sprite - 1), ";")
            ' A three-sprite group covers PosX to PosX+2, so clamping to 15 keeps it inside the 18
            ' columns.
            If UBound(Parms) > 2 And PosX > 15 Then PosX = 15
        End If
        If Sprite = 8 Then
            LinhaTB = frmPrincipal.lstTelaBurger.Items(NumTela)
            ' Sprite 8 may appear once per screen, so any existing 08 is cleared before the new
            ' one is written.
            If InStr(LinhaTB, "08") > 0 Then
                frmPrincipal.lstTelaBurger.Items(NumTela) = Replace(LinhaTB, "08", "00")
            End If
        End If

        If Sprite = 0 Then   'apaga sprite
            Mid(frmPrincipal.lstTelaBurger.Items(NumTela), ((PosX + PosY * 18 + TamTela) * 2) + 1, 2) = Format(Sprite, "00")
        Else
            ' Cell offset example: PosX 2 and PosY 1 give char (2+18)*2+1 = 41.
            Mid(frmPrincipal.lstTelaBurger.Items(NumTela), ((PosX + PosY * 18) * 2) + 1, 2) = Format(Sprite, "00")
        End If

        ' Shift fills the rectangle between this click and the previous one saved in
        ' picTelaBurger.Tag.
        If Shift Then       'desenha quadrado
            Dim Celulas(17, 9) As String

            i = 0
            j = 0
            For TamTela = 1 To 360 Step 2
                Celulas(i, j) = Mid(frmPrincipal.lstTelaBurger.Items(NumTela), TamTela, 2)

                i += 1
                If i = 18 Then i = 0 : j += 1
            Next
            ParmsTela = Split(frmPrincipal.picTelaBurger.Tag, ";")

            tmp1 = PosX : tmp2 = Val(ParmsTela(0))
            tmp3 = PosY : tmp4 = Val(ParmsTela(1))
            ' The XOR swaps put the smaller coordinate first so the loops run upward.
            If tmp1 > tmp2 Then tmp1 = tmp1 Xor tmp2 : tmp2 = tmp1 Xor tmp2 : tmp1 = tmp1 Xor tmp2
            If tmp3 > tmp4 Then tmp3 = tmp3 Xor tmp4 : tmp4 = tmp3 Xor tmp4 : tmp3 = tmp3 Xor tmp4
            For j = tmp1 To tmp2
                For ii = tmp3 To tmp4
                    Celulas(j, ii) = Format(Sprite, "00")
                Next
            Next

            ' Rebuilt row by row so the line keeps its 18-cells-per-row order.
            For TamTela = 0 To 9
                For i = 0 To 17
                    v += Celulas(i, TamTela)
                Next
            Next
            frmPrincipal.lstTelaBurger.Items(NumTela) = v
        End If

        BurgerTelaDesenhaMapa(NumTela, 0, 0)

        ' Saved as the corner for the next Shift click.
        frmPrincipal.picTelaBurger.Tag = PosX & ";" & PosY

    End Sub

    Public Sub BurgerTelaSpriteCarrega()
        Dim ListaLinha As Object, NumArq As Integer

        With frmPrincipal
            NumArq = FreeFile()
            Dim FileMap As String

            FileMap = CaminhoAppData & "BurgerTime.tls"

            .lstTelaBurgerSpriteLibTemp.Items.Clear()

            ' Each line becomes one library entry, and screen cells refer to these by one-based
            ' position.
            FileOpen(NumArq, FileMap, OpenMode.Input)
            Do While Not EOF(NumArq)
                ListaLinha = LineInput(NumArq)
                .lstTelaBurgerSpriteLibTemp.Items.Add(ListaLinha)
            Loop
            FileClose(NumArq)
        End With

    End Sub

    Public Sub BurgerTesta(ByVal TipoTeste As Integer, ByVal NomeArqBin As String)
        Dim Parms(5), Partes(8) As String, P As Process, NomeArq As String
        Dim BtEditExe As String, BurgerInt As String, Retorno As Boolean, Msg As String, ParmsJzInt() As String, TxtBox As Object
        Dim i As Integer, si As Object, Texto(2) As String, ParmsCodigo() As String

        On Error GoTo Erro

        BtEditExe = CaminhoLib & "\bt_edit.exe"
        BurgerInt = CaminhoLib & "\BurgerTime.int"
        NomeArq = CaminhoLib & "\jzintv.exe"

        ' Screens 1 to 8 must each hold at least one nonzero cell, so the list needs at least
        ' eight lines.
        For i = 0 To 7
            If Replace(frmPrincipal.lstTelaBurger.Items(i), "0", "") = "" Then ' se alguma linha não tem sprites
                Texto(0) = "564" : MensagemBusca(Texto(0))
                MsgBox(Texto(0), MsgBoxStyle.Critical, "") 'exibe menssagem de erro
                Exit Sub
            End If
        Next

        Parms(0) = CaminhoAppData & "Temp_BT_newlevels.txt" 'nome do arquivo temporario gerado para teste
        Parms(1) = CaminhoAppData & "Temp_BT_newlevels.out"     'arquivo de saida do BT_Edit
        Parms(2) = CaminhoAppData & "Temp_BT_newlevels.bin"     'arquivo binario de saida do BT_Edit

        BurgerVerifica(Retorno)     'verifica se possui portas e só salver arquivo se retorno = Verdadeiro
        If Retorno = False Then Exit Sub

        BurgerSalva(2)   'Salva sprites no mapa

        ' cmd /c runs bt_edit with stdout and stderr sent to the .out file, which is read back as
        ' the log.
        Partes(0) = " /c > """ & Parms(1) & """ """ & BtEditExe & Chr(34) & " -w """ & BurgerInt & Chr(34) & " """ & Parms(0) & Chr(34) & " """ & Parms(2) & Chr(34) & " 2>&1"    'MontaString chamada arquivo
        Partes(1) = "BT_EDIT" & vbCrLf & New String("─"c, 7)

        si = New ProcessStartInfo("cmd.exe", Replace(Partes(0), "\", "/"))
        si.WindowStyle = ProcessWindowStyle.Minimized

        'Executa comando Dos
        P = Process.Start(si)
        ' Waiting makes sure the log is complete before it is read.
        P.WaitForExit()     'espera proceso ser finalizado

        Partes(2) = System.IO.File.ReadAllText(Parms(1))   'Le os dados do arquivo de log gerada pelo BTEdit

        With frmPrincipal
            .txtBurgerLog.Text = Partes(1) & vbCrLf & Partes(2) & vbCrLf

            ' The build counts as good only if the log contains "success!"; otherwise nothing is
            ' saved or started.
            If InStr(Partes(2), "success!") > 0 Then
                .tabBurgerLog1.BackColor = Color.Transparent
            Else
                .tabBurgerLog1.BackColor = Color.Red
                Exit Sub
            End If
        End With

        If TipoTeste = 1 Then
            With frmPrincipal.dlgSaveFile       'Abre dialogo save file para Jogador selecionar diretorio
                Texto(0) = "527" : MensagemBusca(Texto(0))
                Texto(1) = "504" : MensagemBusca(Texto(1))
                Texto(2) = "518" : MensagemBusca(Texto(2))
                .Title = Texto(0)
                .Filter = Texto(1) & "|*.bin;*.int|" & Texto(2) & "|*.*"
                ' The suggested name gets a .bin extension, replacing .txt in any letter case.
                NomeArqBin = Replace(NomeArqBin, ".txt", ".bin", , , CompareMethod.Text)
                If InStr(NomeArqBin, ".bin") = 0 Then NomeArqBin = NomeArqBin & ".bin"
                .FileName = NomeArqBin

                If .ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

                ' An existing file at the chosen path is overwritten.
                My.Computer.FileSystem.CopyFile(Parms(2), .FileName, True)   'salva
            End With
        End If

        If TipoTeste = 0 Then
            ParmsJzInt = Split(frmPrincipal.lstParms.Items(3), ";") 'pega parammtros do codigo default do jznitv
            If frmPrincipal.tabCodigo.TabCount > 0 Then
                EncontraCaixaTxtAtual(TxtBox)
                ParmsCodigo = Split(TxtBox.Parent.Tag, ";")
            Else
                ' Default fields used when no code tab is open; indexes 4 to 8 feed the options
                ' below.
                ParmsCodigo = Split(ParmsProjetoPadrao, ";")
            End If

            Partes(0) = Chr(34) & NomeArq & Chr(34) & " "   'carrega String lincha JzInt
            Partes(2) = ""
            ' This is the same path as Parms(2), the binary bt_edit just wrote.
            Partes(1) = Chr(34) & Strings.Left(Parms(0), Len(Parms(0)) - 3) & "bin" & Chr(34)

            If ParmsCodigo(6) = "0" Then Partes(3) = " -a0"                  'som desligado

            Partes(4) = " -z" & ParmsJzInt(1) & " -f" & ParmsJzInt(2) & " -v" & ParmsCodigo(4) & " -s" & ParmsCodigo(5) & " -e " & Chr(34) & Strings.Left(NomeArq, InStrRev(NomeArq, "\")) & "exec.bin" & Chr(34) 'resolução, tela cheia, voz, ECS, caminho do exec.bin

            Partes(5) = " -g " & Chr(34) & Strings.Left(NomeArq, InStrRev(NomeArq, "\")) & "grom.bin" & Chr(34)

            Partes(6) = " -E " & Chr(34) & Strings.Left(NomeArq, InStrRev(NomeArq, "\")) & "ecs.bin" & Chr(34)

            'carrega codigo de teclas especiais no mapa
            If ParmsCodigo(7) = "0" Then Partes(7) = "" Else Partes(7) = " --kbdhackfile=" & Chr(34) & Strings.Left(NomeArq, InStrRev(NomeArq, "\")) & "kbdhackfile" & Chr(34)

            Partes(8) = " -c" & ParmsJzInt(3)                  'cache

            If Trim(ParmsCodigo(8)) <> "" And frmPrincipal.btnCodigoParmJzParms.Checked = True Then
                Partes(8) = Partes(8) & " " & ParmsCodigo(8)    'se permitir parms inseridos no codigo
            End If

            Partes(0) = Partes(0) & Partes(1) & Partes(2) & Partes(3) & Partes(4) & Partes(5) & Partes(6) & Partes(7) & Partes(8)  'monta linha de  chamda
            ' Shell does not wait, so the emulator runs on its own.
            Shell(Replace(Partes(0), "\", "/"), AppWinStyle.NormalFocus)
        End If

        Exit Sub
Erro:
        ' Any runtime error, such as a missing log file or a failed process start, ends here with
        ' message 553 and the error number.
        Msg = "553" : MensagemBusca(Msg)
        MsgBox(Msg & Err.Number & vbCr & Err.Description, MsgBoxStyle.Critical, "")  'se houver erro exibe menssagem
        Err.Clear()

    End Sub

    Public Sub BurgerVerifica(ByRef Retorno As Boolean)
        Dim x, y, xSub As Integer
        Dim Porta1, Porta2 As Integer, LstBurger As ListBox, Msg As String, i As Integer, x2 As Integer
        LstBurger = frmPrincipal.lstTelaBurger

        For y = 0 To LstBurger.Items.Count - 1
            ' Char 297 is cell 148 (row 8, column 4) and char 333 is cell 166 (row 9, column 4).
            ' Screens 1 to 7 need a 01 at the first or a 02 at the second; the eighth screen is
            ' exempt.
            If Mid(LstBurger.Items(y), 297, 2) <> "01" And Mid(LstBurger.Items(y), 333, 2) <> "02" And y < 7 Then 'Porta1 existe e não está na ultima tela
                Msg = "548" : MensagemBusca(Msg)
                MsgBox(Msg & y + 1 & ".", MsgBoxStyle.Critical, "")   'Msg de erro caso porta1 foi deletada
                Retorno = False
                Exit Sub
            End If

            For x = 1 To 359 Step 2
                ' Values 3 to 7 are wall pieces, and each one is checked against the door cells.
                If Val(Mid(LstBurger.Items(y), x, 2)) >= 3 And Val(Mid(LstBurger.Items(y), x, 2)) <= 7 Then     'verifica se parede está obstruindo as 2 portas
                    If y = 0 Then
                        For i = 0 To 2
                            ' x - x \ 36 * 36 is the wall's character offset within its row, so
                            ' Porta1 is the same column in row 8 and Porta2 in row 9. A wall at
                            ' char 41 (row 1, column 2) checks chars 293, 295, 297 and 329, 331,
                            ' 333.
                            Porta1 = 288 + (x - (x \ 36) * 36) + (i * 2) : Porta2 = Porta1 + 36
                            If (Val(Mid(LstBurger.Items(y), Porta1, 2)) >= 1 And Val(Mid(LstBurger.Items(y), Porta1, 2)) <= 2) Or (Val(Mid(LstBurger.Items(y), Porta2, 2)) >= 1 And Val(Mid(LstBurger.Items(y), Porta2, 2)) <= 2) Then    'verifica se porta tem algo em cima dela
                                Msg = "550" : MensagemBusca(Msg)
                                MsgBox(Msg, MsgBoxStyle.Critical, "")   'Msg de erro caso alguma parede intercepta a porta1 mais de uma vez (é possivel apos recuar o parm para um valor abaixo)
                                Retorno = False
                                Exit Sub
                            End If
                        Next
                    End If
                    'se não possuir porta exibe msg. erro, caso não testará a proxima tela da sub se ela contiver porta encolher especificada.
                    x2 = x + 36
                    For xSub = 0 To 2
                        If Val(Mid(LstBurger.Items(y), x2 + (xSub * 2), 2)) <> 1 And Val(Mid(LstBurger.Items(y), x2 + (xSub * 2), 2)) <> 2 Then
                            Msg = "551" : MensagemBusca(Msg)
                            MsgBox(Msg & y + 1 & ".", MsgBoxStyle.Critical, "")   'Msg de erro caso Porta não esteja no cominho definido pelo parm da porta1
                            Retorno = False
                            Exit Sub
                        End If
                    Next

                End If
            Next
        Next

        LstBurger = Nothing
        ' Reached only when every screen passes; every failure sets False before leaving.
        Retorno = True
    End Sub
#End Region

    Public Class CustomRenderer
        Inherits System.Windows.Forms.ToolStripProfessionalRenderer

        Protected Overrides Sub OnRenderButtonBackground(ByVal e As System.Windows.Forms.ToolStripItemRenderEventArgs)
            If TypeOf e.Item Is ToolStripButton Then
                Dim button As ToolStripButton = e.Item
                If button.Checked Then
                    Dim r As Rectangle = _
                         New Rectangle(0, 0, e.Item.Width, e.Item.Height)
                    ' Checked buttons get a Bisque fill, and the base renderer still runs
                    ' afterwards.
                    e.Graphics.FillRectangle(Brushes.Bisque, r)
                End If
            End If

            MyBase.OnRenderButtonBackground(e)
        End Sub

    End Class

    Partial Public Class ExecutaComando
        Implements IDisposable

        Public Event OutputRead As OutputReadEventHandler

        Private DisposedValue As Boolean = False

        Sub New()

        End Sub

    End Class
End Module
