' Renders one screen from the screen list into a bitmap of 8×8 pixel tiles. Depending on Modo, it
' then writes the bitmap to a given path (0 and 2), to a path chosen in a save dialog (1), or
' hands it to the intycolor converter for a preview (3). Each screen entry is
' "tiles;width;height", and every tile is four hex characters: foreground colour, background
' colour and a two-digit sprite code looked up in lstSpriteCaptura. For the preview, the
' converter's log and BASIC output fill the two log boxes, and on success txtTilesLog2.Tag gets
' the line indexes that TelaInserir reads. Any runtime error jumps to a single handler that shows
' a localized message.
Imports System.IO

Partial Module modPrincipal

    ''' <summary>
    ''' NomeArqBmp is never reassigned here: Modos 0 and 2 save to it, Modo 1 only uses it to seed
    ''' the dialog, and Modo 3 ignores it.
    ''' </summary>
    Sub TelaDesenhaIntycolor(ByVal Modo As Integer, ByVal NumTela As Integer, ByRef NomeArqBmp As String)

        ' Every failure below, including file, process and list index errors, lands in trata_erro,
        ' which reports it and leaves the sub.
        On Error GoTo trata_erro

        Dim Y, X As Integer
        Dim CodSprite
        Dim Defc As Integer
        Dim Cor1 As Brush, Cor2 As Brush
        Dim DefCor2
        Dim Ini, PosTile, i, j As Integer
        Dim t() As String
        Dim cont

        Dim retorno_Txt(1) As String
        Dim Arqs(5) As String

        Dim Tela() As String
        ' Tela(0) holds the tile string, Tela(1) the width and Tela(2) the height in tiles, so
        ' 32×24 tiles give a 256×192 bitmap.
        Tela = Split(frmPrincipal.lstTela.Items.Item(NumTela), ";")

        Dim bmp As New Bitmap(CInt(Tela(1)) * 8, CInt(Tela(2)) * 8)
        Dim f_bmp As Graphics = Graphics.FromImage(bmp)

        Dim retorno As Integer
        With frmPrincipal
            ' Ini walks the 1-based string four characters at a time, one tile per step.
            For Ini = 1 To Len(Tela(0)) Step 4

                CodSprite = Val("&H" & Mid$(Tela(0), Ini + 2, 2))
                PosTile = Ini \ 4     ' posição do tile no início da letra
                ' Ini \ 4 maps 1, 5, 9 to tiles 0, 1, 2; with width 20, Ini 85 is tile 21, which
                ' is row 1, column 1.
                Y = PosTile \ CInt(Tela(1)) ' posição linha  do tile 
                X = PosTile - Y * CInt(Tela(1)) 'posição coluna do tile 
                ' The second character of the group is the background colour, which fills the
                ' whole cell before any sprite pixels are drawn.
                Defc = Val("&H" & Mid$(Tela(0), Ini + 1, 1))
                DefineCor(Defc, "", Cor1, DefCor2)
                f_bmp.FillRectangle(Cor1, X * 8, Y * 8, 8, 8)

                If CodSprite > 0 Then
                    ' The first character is the foreground colour, used only when a sprite is
                    ' drawn; code 00 leaves the cell as plain background.
                    Defc = Val("&H" & Mid$(Tela(0), Ini, 1))
                    DefineCor(Defc, "", Cor2, DefCor2)
                    ' Linear search on the third field of each captured sprite; the first match
                    ' wins and retorno keeps its index.
                    For retorno = 0 To .lstSpriteCaptura.Items.Count - 1
                        t = Split(.lstSpriteCaptura.Items.Item(retorno), ";")
                        If Val(t(2)) = CodSprite Then
                            Exit For
                        End If
                    Next

                    ' The first 64 characters of the sprite entry are read as 8 rows of 8. i is
                    ' the row start (1, 9 … 57) and j the column, and each "1" sets one pixel.
                    ' cont counts rows and is reset after the cell.
                    For i = 1 To 64 Step 8
                        For j = 0 To 7
                            If Mid$(.lstSpriteCaptura.Items.Item(retorno), i + j, 1) = "1" Then
                                f_bmp.FillRectangle(Cor2, j + X * 8, cont + Y * 8, 1, 1)
                            End If
                        Next
                        cont = cont + 1
                    Next

                    cont = 0
                End If
            Next
        End With

        Select Case Modo

            Case 0, 2 ' EXPORTAR bmp arq  ou SALVAR TODOS BMP
                If Trim(NomeArqBmp) <> "" Then
                    ' Backslashes become forward slashes and a blank name skips saving. Modo 0
                    ' confirms with a message, while Modo 2 stays silent and appends the path plus
                    ' ";" to btnTelaSalvarTodos.Tag, collecting each path written.
                    bmp.Save(Replace(NomeArqBmp, "\", "/"), System.Drawing.Imaging.ImageFormat.Bmp)
                    If Modo = 0 Then
                        retorno_Txt(0) = CStr(542)
                        MensagemBusca(retorno_Txt(0))
                        MsgBox(retorno_Txt(0) & vbCr & NomeArqBmp, MsgBoxStyle.Information, "")
                    Else
                        frmPrincipal.btnTelaSalvarTodos.Tag = frmPrincipal.btnTelaSalvarTodos.Tag & NomeArqBmp & ";"
                    End If
                End If

            Case 1 ' EXPORTAR bmp
                Dim FileDlgSaveImage1 As System.Windows.Forms.SaveFileDialog

                ' The form's shared save dialog is reused, so its title, filter, folder and name
                ' are overwritten on every call.
                FileDlgSaveImage1 = frmPrincipal.dlgSaveFile

                retorno_Txt(0) = CStr(527)
                ' 527=Salvar imagem Bmp como
                MensagemBusca(retorno_Txt(0))
                FileDlgSaveImage1.Title = retorno_Txt(0)

                retorno_Txt(0) = CStr(505)
                ' bmp 
                MensagemBusca(retorno_Txt(0))
                retorno_Txt(1) = CStr(518)
                ' Todos (*.*)
                MensagemBusca(retorno_Txt(1))
                FileDlgSaveImage1.Filter = retorno_Txt(0) & "|*.bmp|" & retorno_Txt(1) & "|*.*"

                If Trim(NomeArqBmp) <> "" Then
                    ' The folder keeps its trailing backslash and the file name is whatever
                    ' follows it; with no path given, the folder comes from the form's Tag and the
                    ' name from the screen name.
                    FileDlgSaveImage1.InitialDirectory = Left$(NomeArqBmp, InStrRev(NomeArqBmp, "\"))
                    FileDlgSaveImage1.FileName = Right$(NomeArqBmp, Len(NomeArqBmp) - InStrRev(NomeArqBmp, "\"))
                Else
                    FileDlgSaveImage1.InitialDirectory = Left$(CStr(frmPrincipal.Tag), InStrRev(frmPrincipal.Tag, "\"))
                    FileDlgSaveImage1.FileName = frmPrincipal.cmbTelaNome.Text & ".bmp"
                End If
                ' Cancelling leaves before anything is written.
                If FileDlgSaveImage1.ShowDialog() = DialogResult.Cancel Then Exit Sub
                bmp.Save(FileDlgSaveImage1.FileName, System.Drawing.Imaging.ImageFormat.Bmp)

                retorno_Txt(0) = CStr(542)
                ' Arquivo salvo
                MensagemBusca(retorno_Txt(0))
                MsgBox(retorno_Txt(0) & vbCr & FileDlgSaveImage1.FileName, MsgBoxStyle.Information, "")
                FileDlgSaveImage1 = Nothing


            Case 3 ' PRÉVIA BMP

                Dim StartPar As String
                Dim h_proc As Process
                Dim h_procStart
                Dim ret_string, ret_string2 As String
                Dim ret_f1, ret_f2

                ' Fixed names in the app data folder mean each preview overwrites the previous
                ' run's input, log, BASIC output and report files.
                Arqs(0) = CaminhoLib & "\intycolor.exe"
                Arqs(1) = CaminhoAppData & "Temp_IntelliTool.out"
                Arqs(2) = CaminhoAppData & "Temp_IntelliTool-IC.bmp"
                Arqs(3) = CaminhoAppData & "Temp_IntelliTool-IC.bas"
                Arqs(4) = CaminhoAppData & "Temp_IntelliTool-ICreport.bmp"
                Arqs(5) = CaminhoAppData & "Temp_IntelliTool-ICclue.txt"

                bmp.Save(Replace(Arqs(2), "\", "/"), System.Drawing.Imaging.ImageFormat.Bmp)

                With frmPrincipal

                    ' Each checked toggle appends one converter option. The offset text follows -o
                    ' with no space, and the free-text field is appended as typed.
                    If .btnTelaParmIntycolorBas.Checked Then StartPar = StartPar & " -b"
                    If .btnTelaParmIntycolorBitmap.Checked Then StartPar = StartPar & " -i"
                    If .btnTelaParmIntycolorPrint.Checked Then StartPar = StartPar & " -p"
                    If .btnTelaParmIntycolorStub.Checked Then StartPar = StartPar & " -n"
                    If .btnTelaParmIntycolorFlipX.Checked Then StartPar = StartPar & " -fx"
                    If .btnTelaParmIntycolorFlipY.Checked Then StartPar = StartPar & " -fy"
                    If .btnTelaParmIntycolorOffset.Checked Then StartPar = StartPar & " -o" & .btnTelaParmIntycolorOffsetTxt.Text
                    If .btnTelaParmIntycolorReport.Checked Then StartPar = StartPar & " -r " & Chr(34) & Arqs(4) & Chr(34)
                    If .btnTelaParmIntycolorParms.Checked Then StartPar = StartPar & " " & .btnTelaParmIntycolorParmsTxt.Text

                    ' The command is cmd /c with stdout redirected into the log file and stderr
                    ' merged into it. It is followed by the converter, its options, the input
                    ' bitmap, the BASIC output file and the library folder.
                    StartPar = " /c > " & Chr(34) & Arqs(1) & Chr(34) & " " & Chr(34) & Arqs(0) & Chr(34) & StartPar & " " & Chr(34) & Arqs(2) & Chr(34) & " " & Chr(34) & Arqs(3) & Chr(34) & " " & Chr(34) & CaminhoLib & Chr(34) & " 2>&1"

                    ' All backslashes in the command line, including those inside the quoted
                    ' paths, become forward slashes.
                    h_procStart = New ProcessStartInfo("cmd.exe", Replace(StartPar, "\", "/"))
                    h_procStart.WindowStyle = ProcessWindowStyle.Minimized
                    h_proc = Process.Start(h_procStart)
                    ' Waiting ensures the log and output files are complete before they are read;
                    ' the form is blocked meanwhile.
                    h_proc.WaitForExit()

                    ret_string = File.ReadAllText(Arqs(1))
                    frmPrincipal.txtTilesLog1.Text = ret_string & vbCrLf
                    ret_f1 = InStr(ret_string, vbLf)
                    ret_f2 = InStr(ret_f1 + 1, ret_string & vbLf, vbLf)
                    ' Takes the second line of the output, including its line feed (one is added
                    ' at the end, so a one-line log gives an empty line). The run
                    ' counts as successful only if that line starts with "Used".
                    ret_string2 = Mid$(ret_string, ret_f1 + 1, ret_f2 - ret_f1)

                    ' On success the BASIC output is loaded with every occurrence of the library
                    ' folder plus underscore removed. On failure the log tab turns red and is
                    ' selected, and txtTilesLog2 keeps its earlier text.
                    If ret_string2.StartsWith("Used") Then
                        .tabTilesLog1.BackColor = Color.Transparent
                        ret_string = File.ReadAllText(Arqs(3))
                        ret_string = Replace(ret_string, CaminhoLib & "_", "")
                        frmPrincipal.txtTilesLog2.Text = ret_string & vbCrLf
                    Else

                        .tabTilesLog1.BackColor = Color.Red        ' vermelho

                        .tabTilesLog.SelectedTab = .tabTilesLog1

                        .txtTilesLog1.SelectionLength = 0
                    End If
                    ' The preview shows the bitmap that was sent to the converter, and the report
                    ' image is shown only when -r was requested.
                    .picTelaPreview.ImageLocation = Replace(Arqs(2), "\", "/")
                    If .btnTelaParmIntycolorReport.Checked Then .picTelaReport.ImageLocation = Replace(Arqs(4), "\", "/")

                    .txtTilesLog2.Tag = ""
                    Dim lines() As String, tot As Integer, Banco As Integer
                    Dim ind1, ind2
                    Dim contL As Object
                    ' The converter's generic labels are renamed after the screen: "cards" becomes
                    ' the screen name and "bitmaps_0" becomes "bitmaps_" plus that name.
                    ret_string = Replace(.txtTilesLog2.Text, "cards", Trim(.cmbTelaNome.Text))
                    ret_string = Replace(ret_string, "bitmaps_0", "bitmaps_" & Trim(.cmbTelaNome.Text))
                    .txtTilesLog2.Text = ret_string

                    ' The tab colour set above serves as the success flag, so the line indexes
                    ' that Update (TelaInserir 0) reads are found only on a successful conversion;
                    ' the bank shift runs only with bit 14/15 on.
                    If .tabTilesLog1.BackColor = Color.Transparent Then

                        .lstTemp.Items.Clear()
                        ' lstTemp serves as an ordered line buffer, so sorting must be off before
                        ' lines are added; it is switched back on at the end.
                        .lstTemp.Sorted = False
                        cont = 0
                        ind1 = -1 : ind2 = -1

                        lines = Split(.txtTilesLog2.Text, vbLf)
                        ' The text ends with a line feed, so the last split piece is empty and
                        ' skipped. ind1 and retorno become the line after the last line starting
                        ' with the bitmap label or the screen label.
                        For tot = 0 To UBound(lines) - 1
                            If InStr(Trim(lines(tot)), "bitmaps_" & Trim(.cmbTelaNome.Text)) = 1 Then
                                ind1 = tot + 1
                            End If
                            If InStr(Trim(lines(tot)), Trim(.cmbTelaNome.Text)) = 1 Then
                                retorno = tot + 1
                            End If
                            .lstTemp.Items.Add(lines(tot))
                        Next
                        If ind1 > -1 Then
                            ind2 = ind1 - 1
                            ' ind2 extends over the consecutive lines after the bitmap label that
                            ' contain "data"; with ind1 at 10 and three such lines, ind2 is 12,
                            ' and with none it stays at ind1 - 1.
                            For contL = ind1 To (.lstTemp.Items.Count - 1)
                                If InStr(LCase(.lstTemp.Items.Item(contL)), "data") > 0 Then
                                    ind2 = ind2 + 1
                                Else
                                    Exit For
                                End If
                            Next

                        End If

                        ' reconstituicao dos destaques
                        If .btnTelaParmBit14.Checked Or .btnTelaParmBit15.Checked Then
                        ' From the screen label onward, every line containing "data" is rewritten.
                        ' cont was reset to 0 and now counts values across all of these lines,
                        ' picking the matching digit of the screen's lstTelaBit14 entry as that
                        ' value's bank.
                        For j = retorno To .lstTemp.Items.Count - 1

                            ret_string2 = ""

                            If InStr(LCase(.lstTemp.Items.Item(j)), "data") > 0 Then
                                StartPar = Replace(Replace(Replace(Trim(.lstTemp.Items.Item(j)), "DATA ", ""), vbTab, ""), vbCr, "")
                                lines = Split(StartPar, ",")
                                For i = 0 To UBound(lines)
                                    cont = cont + 1
                                    Banco = Mid$(.lstTelaBit14.Items.Item(.cmbTelaNome.SelectedIndex), cont, 1)
                                    lines(i) = Replace(lines(i), "$", "")
                                    ' Zero values become 0000. Others get bank × 16384 added, with
                                    ' banks above 2 first lowered by one, so $0807 becomes $4807
                                    ' in bank 1 and $8807 in bank 3.
                                    If Replace(Replace(lines(i), "0", ""), vbCr, "") <> "" Then
                                        If Banco > 2 Then Banco = Banco - 1
                                        lines(i) = Hex(CLng("&H" & lines(i)) + Banco * 16384)
                                    Else
                                        lines(i) = "0000"
                                    End If
                                    ' Only three-digit results get a leading zero, and the line is
                                    ' rebuilt as a tab, "DATA " and the values joined by commas.
                                    If Len(lines(i)) = 3 Then lines(i) = "0" & lines(i)
                                    ret_string2 = ret_string2 & "$" & lines(i) & ","
                                Next
                                .lstTemp.Items.Item(j) = vbTab & "DATA " & Left$(ret_string2, Len(ret_string2) - 1)
                            End If
                        Next
                        End If
                        ret_string2 = ""
                        ' The buffer is written back with CR removed and CRLF line ends, so the
                        ' indexes stored in the Tag refer to lines of this text.
                        For tot = 0 To .lstTemp.Items.Count - 1
                            ret_string2 = ret_string2 & Replace(.lstTemp.Items.Item(tot), vbCr, "") & vbCrLf
                        Next
                        .txtTilesLog2.Text = ret_string2
                        .txtTilesLog2.Tag = ind1 & ";" & ind2 & ";" & (retorno - 1) & ";" & .lstTemp.Items.Count
                        ' Campos do Tag (índices de linha, lidos por TelaInserir):
                        '  ind1 = primeira linha do BITMAP (-1 se não houver)
                        ' ind2= última linha do BITMAP
                        ' retorno - 1 primeira linha dos DATA (o rótulo da tela)
                        ' lstTemp.Items.Count última linha dos DATA (= total de linhas, o fim do texto)

                        .lstTemp.Items.Clear()
                        .lstTemp.Sorted = True
                    End If

                End With

        End Select
        ' Normal exit, so the handler below runs only after an error.
        Exit Sub

trata_erro:
        retorno_Txt(1) = CStr(553)
        ' "Atenção: Operação assembler não foi efetuada.; Erro"
        MensagemBusca(retorno_Txt(1))
        ' The error number follows the message text directly, then the description on a new line;
        ' Err.Clear resets the error before the sub returns.
        MsgBox(retorno_Txt(1) & Err.Number & vbCr & Err.Description, MsgBoxStyle.Critical, "")
        Err.Clear()

    End Sub

End Module
