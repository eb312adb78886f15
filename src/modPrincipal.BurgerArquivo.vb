' Loads, converts, clears and saves level screens, each held in lstTelaBurger as a 360-digit
' string: ten rows of 18 cells, with two digits per cell. BurgerAbre parses a text file whose rows
' use the symbols in Segmento and turns them into those codes. BurgerExtrai runs bt_edit.exe to
' write such a text file into AppData, then passes it to BurgerAbre. BurgerSalva writes screens 0
' to 7 back out. For each screen flagged "1" in btnBurgerTelaAtalho.Tag, which
' BurgerTelaAtalhoMarca builds, it writes the template from BurgerTelaAtalhoCria instead. A "*" in
' the file name box or its Tag marks unnamed or unsaved work, and both open paths ask before
' discarding it.
Imports System.IO

Partial Module modPrincipal

#Region "BurgerTime"
    Public Sub BurgerAbre(Parm As Integer, NomeArq As String)
        ' Linha(0) is the line just read, Linha(1) is its letter form, and Linha(2) collects the
        ' screen being built. Codigos(1) is a copy of the digit string in which each row number
        ' already read is overwritten with "X".
        Dim Linha(2) As String, Texto(1) As String, Codigos(1) As String, NumArq As Integer, CodInserido As Integer, NomeArquivo As String, Retorno As Object
        Codigos(0) = "0123456789"
        Codigos(1) = Codigos(0)

        ' Parm 0 is the interactive path. Any other value skips both the prompt and the dialog and
        ' loads NomeArq as given, which is how BurgerExtrai uses it.
        If Parm = 0 Then
            If frmPrincipal.txtTelaBurgerArquivo.Tag = "*" Or InStr(frmPrincipal.txtTelaBurgerArquivo.Text, "*") > 0 Then
                Texto(0) = 530 : MensagemBusca(Texto(0))
                Retorno = MsgBox(Texto(0), vbYesNo + vbQuestion, "")
                If Retorno = vbNo Then Exit Sub
            End If
        End If

        If Parm = 0 Then
            With frmPrincipal.dlgOpenFile
                .Multiselect = False
                Texto(0) = 503 : MensagemBusca(Texto(0))
                Texto(1) = 518 : MensagemBusca(Texto(1))
                .Filter = Texto(0) & "|*.txt|" & Texto(1) & "|*.*"
                .FileName = ""
                .ShowDialog()
                If Trim(.FileName) = "" Then Exit Sub
                ' Forward slashes are turned into backslashes so that the InStrRev below finds the
                ' last folder separator.
                .FileName = Replace(.FileName, "/", "\")
                NomeArq = .FileName
            End With
        End If

        ' For example, "C:\lv\a.txt" gives "a.txt" for display, while the Tag keeps the full path
        ' that BurgerSalva later writes to.
        NomeArquivo = Trim(Right(NomeArq, Len(NomeArq) - InStrRev(NomeArq, "\")))
        With frmPrincipal
            .lstTelaBurger.Items.Clear()
            .txtTelaBurgerArquivo.Text = NomeArquivo
            .txtTelaBurgerArquivo.Tag = NomeArq

            NumArq = FreeFile()
            FileOpen(NumArq, NomeArq, OpenMode.Input)
            ' An empty file has no header line and is refused as any other.
            If EOF(NumArq) Then Linha(0) = "" Else Linha(0) = LineInput(NumArq)
            ' Two headers are accepted, case-insensitively and ignoring outer spaces: the
            ' ";BTLEVELEDIT" that BurgerSalva writes, or ";" plus a space and 52 "=" signs.
            If Trim(UCase(Linha(0))) <> ";BTLEVELEDIT" And Trim(UCase(Linha(0))) <> "; " & StrDup(52, "=") Then
                FileClose(NumArq)
                Texto(0) = 549 : MensagemBusca(Texto(0))
                Texto(1) = 553 : MensagemBusca(Texto(1))
                MsgBox(Texto(0) & vbCrLf & NomeArquivo, vbCritical, Texto(1))
            Else
                Do While Not EOF(NumArq)
                    Linha(0) = LineInput(NumArq)
                    If Len(Trim(Linha(0))) > 0 Then
                        ' The row number is taken from the first two characters. For example, "3
                        ' |..." gives "3", found at position 4, so the fourth digit is marked. A
                        ' number already marked is not found again, so a repeated row is ignored.
                        CodInserido = InStr(Codigos(1), Trim(Left(Linha(0), 2)))
                        If CodInserido > 0 Then
                            Mid(Codigos(1), CodInserido, 1) = "X"
                            Linha(0) = RTrim(Right(Linha(0), Len(Linha(0)) - 2))
                            ' A row holds 18 cells after its two-character row number; shorter
                            ' rows are padded with spaces to exactly 18, and longer ones cut.
                            Linha(0) = Left(Linha(0) & StrDup(18, " "), 18)
                            Linha(1) = Linha(0)
                            Linha(1) = Replace(Linha(1), "|", "A")
                            Linha(1) = Replace(Linha(1), "=", "B")
                            Linha(1) = Replace(Linha(1), "1", "C")
                            Linha(1) = Replace(Linha(1), "5", "D")
                            Linha(1) = Replace(Linha(1), "2", "E")
                            Linha(1) = Replace(Linha(1), "3", "F")
                            Linha(1) = Replace(Linha(1), "4", "G")
                            Linha(1) = Replace(Linha(1), "P", "H")
                            Linha(1) = Replace(Linha(1), "*", "I")
                            Linha(2) = Linha(2) & Linha(1)
                        End If
                        ' A screen is complete after rows 0 to 9. It is also complete after rows 0
                        ' to 8 when seven screens are already listed, so the eighth screen may
                        ' lack row 9. A full screen is 10 rows × 18 cells × 2 digits = 360
                        ' characters.
                        If Codigos(1) = StrDup(10, "X") Or (Codigos(1) = StrDup(9, "X") & "9" And frmPrincipal.lstTelaBurger.Items.Count = 7) Then
                            ' The code values match Segmento in BurgerSalva: a space gives "00",
                            ' "|" (A) gives "01", and so on up to "*" (I), which gives "09". This
                            ' lets a saved file load back to the same codes.
                            Linha(2) = Replace(Linha(2), Space(1), "00")
                            Linha(2) = Replace(Linha(2), "A", "01")
                            Linha(2) = Replace(Linha(2), "B", "02")
                            Linha(2) = Replace(Linha(2), "C", "03")
                            Linha(2) = Replace(Linha(2), "D", "04")
                            Linha(2) = Replace(Linha(2), "E", "05")
                            Linha(2) = Replace(Linha(2), "F", "06")
                            Linha(2) = Replace(Linha(2), "G", "07")
                            Linha(2) = Replace(Linha(2), "H", "08")
                            Linha(2) = Replace(Linha(2), "I", "09")
                            frmPrincipal.lstTelaBurger.Items.Add(Linha(2))
                            ' Resetting both the marks and the accumulator starts the next screen
                            ' cleanly.
                            Codigos(1) = Codigos(0)
                            Linha(2) = ""
                        End If
                    End If
                Loop
                FileClose(NumArq)
                ' Selecting index 1 and then 0 forces a real selection change even when index 0
                ' was already selected. This makes the change handling run for the newly loaded
                ' screens.
                .cmbTelaBurgerNome.SelectedIndex = 1
                .cmbTelaBurgerNome.SelectedIndex = 0
                .picTelaBurgerIcones.Tag = "0;0;1"
                ' The icon selection Tag is reset and the cursor frame is drawn around the first
                ' icon.
                BurgerTelaCursor(1)
            End If
        End With
    End Sub
    Public Sub BurgerExtrai()
        Dim FileExec As String, Texto(1) As String, Retorno As Object, Comando(2) As String, BT_Arquivos(1) As String, ArquivoOrigem As String

        FileExec = CaminhoLib & "\bt_edit.exe"
        ' Both temporary files live in AppData. BurgerSalva with mode 2 also writes to the ".txt"
        ' name.
        BT_Arquivos(0) = CaminhoAppData & "Temp_BT_newlevels.txt"
        BT_Arquivos(1) = CaminhoAppData & "Temp_BT_newlevels.out"
        If frmPrincipal.txtTelaBurgerArquivo.Tag = "*" Or InStr(frmPrincipal.txtTelaBurgerArquivo.Text, "*") > 0 Then
            Texto(0) = 530 : MensagemBusca(Texto(0))
            Retorno = MsgBox(Texto(0), vbYesNo + vbQuestion, "")
            If Retorno = vbNo Then Exit Sub
        End If

        With frmPrincipal.dlgOpenFile
            .Multiselect = False
            Texto(0) = 504 : MensagemBusca(Texto(0))
            Texto(1) = 518 : MensagemBusca(Texto(1))
            .Filter = Texto(0) & "|*.bin;*.int|" & Texto(1) & "|*.*"
            .FileName = ""
            .ShowDialog()
            If Trim(.FileName) = "" Then Exit Sub
            ArquivoOrigem = .FileName
        End With

        ' Builds an argument list of the form /c > "out" "bt_edit.exe" -e "source" "txt" 2>&1.
        ' Standard output is redirected to the ".out" file, and 2>&1 merges error output into it.
        Comando(0) = " /c > " & Chr(34) & BT_Arquivos(1) & Chr(34) & " " & Chr(34) & FileExec & Chr(34) & " -e " & Chr(34) & ArquivoOrigem & Chr(34) & " " & Chr(34) & BT_Arquivos(0) & Chr(34) & " 2>&1"
        Comando(1) = "BT_EDIT" & vbCrLf & StrDup(7, "─")
        ' Every backslash in the argument string is turned into a forward slash, including those
        ' inside the quoted paths.
        Dim startInfo As Object = New ProcessStartInfo("cmd.exe", Replace(Comando(0), "\", "/"))
        startInfo.WindowStyle = ProcessWindowStyle.Minimized

        Dim processo As Process = Process.Start(startInfo)
        ' Waiting for the process to exit means the ".out" file has been fully written before it
        ' is read below.
        processo.WaitForExit()

        Comando(2) = File.ReadAllText(BT_Arquivos(1))
        With frmPrincipal
            .txtBurgerLog.Text = Comando(1) & vbCrLf & Comando(2) & vbCrLf

            ' A failure is detected either by the text "this is not" in the tool output or by a
            ' non-zero exit code from cmd.exe. In that case the log is tinted and nothing is
            ' loaded.
            If InStr(Comando(2), "this is not") > 0 Or processo.ExitCode <> 0 Then
                .txtBurgerLog.BackColor = Color.Bisque
            Else
                .txtBurgerLog.BackColor = Color.White
                BurgerAbre(1, BT_Arquivos(0))
            End If
        End With
    End Sub
    Public Sub BurgerLimpaVariaveis(Parm As Integer, ByRef Retorno As Boolean)
        Dim Texto As String, NumTela As Integer
        Dim Resposta

        ' Parm 0 asks about clearing the current screen (message 523). Any other value asks about
        ' clearing all eight screens (message 524).
        If Parm = 0 Then Texto = 523 Else Texto = 524
        MensagemBusca(Texto)
        ' vbDefaultButton2 makes "No" the default answer.
        Resposta = MsgBox(Texto, vbYesNo + vbQuestion + vbDefaultButton2, "")
        ' Retorno tells the caller whether anything was cleared.
        If Resposta = vbNo Then Retorno = False : Exit Sub
        With frmPrincipal
            If Parm = 0 Then
                ' A string of 360 zeros is a screen in which every cell has code "00", an empty
                ' cell.
                .lstTelaBurger.Items(.cmbTelaBurgerNome.SelectedIndex) = StrDup(360, "0")
            Else
                For NumTela = 0 To 7
                    .lstTelaBurger.Items(NumTela) = StrDup(360, "0")
                Next
                .btnBurgerTelaAtalho1.Checked = False
                .btnBurgerTelaAtalho2.Checked = False
                .btnBurgerTelaAtalho3.Checked = False
                .btnBurgerTelaAtalho4.Checked = False
                .btnBurgerTelaAtalho5.Checked = False
                .btnBurgerTelaAtalho6.Checked = False
                .btnBurgerTelaAtalho7.Checked = False
                .cmbTelaBurgerNome.SelectedIndex = 0
            End If
            ' The grid Tag is emptied before the screen is redrawn.
            .picTelaBurgerGrade.Tag = ""
            BurgerTelaDesenhaMapa(.cmbTelaBurgerNome.SelectedIndex, 0, 0)
        End With
        Retorno = True
    End Sub
    ''' <summary>
    ''' SalvarModo 2 writes the AppData temp file and leaves the file name untouched. Mode 1 asks
    ''' for a name. Any other value saves to the path held in the Tag, but falls back to mode 1 when
    ''' there is no path or it is "*". On cancel the argument is set to -1 so the caller can tell.
    ''' </summary>
    Public Sub BurgerSalva(ByRef SalvarModo As Integer)
        Dim Segmento As String, NomeArquivo As String
        Dim NumArq As Integer, NumLinha As Integer, LinhaArq As String
        Dim Texto(5) As String, Atalhos() As String, Count1 As Integer, Count3 As Integer, Count4 As Integer
        On Error GoTo Fim01
        ' Each character's position in Segmento, counted from 0, is its cell code: " "=00, "|"=01,
        ' "="=02, up to "*"=09.
        Segmento = " |=15234P*"
        If SalvarModo <> 2 Then
            If Trim(frmPrincipal.txtTelaBurgerArquivo.Tag) = "" Or Trim(frmPrincipal.txtTelaBurgerArquivo.Tag) = "*" Then
                SalvarModo = 1
            End If
        End If
        If SalvarModo = 1 Then
            With frmPrincipal.dlgSaveFile
                Texto(0) = 527 : MensagemBusca(Texto(0))
                .Title = Texto(0)
                Texto(0) = 503 : MensagemBusca(Texto(0))
                Texto(1) = 518 : MensagemBusca(Texto(1))
                .Filter = Texto(0) & "|*.txt|" & Texto(1) & "|*.*"
                If Trim(frmPrincipal.txtTelaBurgerArquivo.Tag) = "" Or Trim(frmPrincipal.txtTelaBurgerArquivo.Tag) = "*" Then
                    .FileName = "BT_newlevels.txt"
                Else
                    .FileName = Replace(Trim(frmPrincipal.txtTelaBurgerArquivo.Text), "*", "")
                End If

                If .ShowDialog() = DialogResult.Cancel Then SalvarModo = -1 : Exit Sub
                .FileName = Replace(.FileName, "/", "\")
                ' After saving under a new name, the full path goes into the Tag and only the file
                ' name into the visible box.
                frmPrincipal.txtTelaBurgerArquivo.Tag = .FileName
                frmPrincipal.txtTelaBurgerArquivo.Text = Right(.FileName, Len(.FileName) - InStrRev(.FileName, "\"))
            End With
        End If

        If SalvarModo = 2 Then
            NomeArquivo = CaminhoAppData & "Temp_BT_newlevels.txt"
        Else
            NomeArquivo = frmPrincipal.txtTelaBurgerArquivo.Tag
        End If

        With frmPrincipal
            NumArq = FreeFile()
            FileOpen(NumArq, NomeArquivo, OpenMode.Output)
            PrintLine(NumArq, ";BTLEVELEDIT")
            PrintLine(NumArq, vbCr)
            ' Atalhos holds eight "0"/"1" flags, one per screen, in the format produced by
            ' BurgerTelaAtalhoMarca.
            Atalhos = Split(.btnBurgerTelaAtalho.Tag, ";")
            For Count3 = 0 To 7
                NumLinha = -1
                ' Count1 takes the values 1, 37, …, 325, which are the start positions of the ten
                ' 36-digit rows.
                For Count1 = 1 To 360 Step 36
                    NumLinha = NumLinha + 1
                    ' Each row starts with its number and a space, for example "0 ". BurgerAbre
                    ' reads this two-character prefix back.
                    LinhaArq = NumLinha & " "
                    For Count4 = 0 To 35 Step 2
                        If Atalhos(Count3) = "0" Then
                            ' Each two-digit code picks a character from Segmento, e.g. "01" → Val
                            ' 1 → Mid(Segmento, 2, 1) = "|". Empty cells hold "00", so they are
                            ' written as spaces.
                            LinhaArq = LinhaArq & Mid(Segmento, Val(Mid(.lstTelaBurger.Items(Count3), Count1 + Count4, 2)) + 1, 1)
                        Else
                            ' For a flagged screen, the shared template is written instead of that
                            ' screen's own cells.
                            LinhaArq = LinhaArq & Mid(Segmento, Val(Mid(.lstTelaBurgerSpriteLibTemp.Tag, Count1 + Count4, 2)) + 1, 1)
                        End If
                    Next
                    PrintLine(NumArq, LinhaArq)
                Next
                PrintLine(NumArq, vbLf)
            Next
            ' Removing "*" from the visible name marks the work as saved. The temp save in mode 2
            ' leaves the mark in place.
            If SalvarModo <> 2 Then .txtTelaBurgerArquivo.Text = Replace(.txtTelaBurgerArquivo.Text, "*", "")
            FileClose(NumArq)
        End With
        Exit Sub

Fim01:
        ' Any run-time error reports its number and description and then closes the file handle.
        Texto(0) = 553 : MensagemBusca(Texto(0))
        MsgBox(Texto(0) & Err.Number & vbCr & Err.Description, vbCritical, Texto(0)) : Err.Clear()
        FileClose(NumArq)
    End Sub
    ''' <summary>
    ''' Builds a 360-digit template with the same layout as a screen: ten rows of 36 digits each.
    ''' </summary>
    Public Sub BurgerTelaAtalhoCria()
        Dim Valor As String, Count As Integer
        For Count = 1 To 6
            Valor = Valor & "01" & StrDup(33, "0") & "1"
        Next
        ' Row 7 traced through the code: cell 5 is "03", which becomes "1"; cell 11 is "08", which
        ' becomes "P"; and cells 0 and 17 are "01", which becomes "|".
        Valor = Valor & "01" & StrDup(9, "0") & "3" & StrDup(11, "0") & "8" & StrDup(11, "0") & "1"
        Valor = Valor & "01" & StrDup(7, "0") & "10202020202020202" & StrDup(9, "0") & "1"
        Valor = Valor & "01" & StrDup(7, "0") & "1" & StrDup(25, "0") & "1"
        Valor = Valor & StrDup(36, "0")
        frmPrincipal.lstTelaBurgerSpriteLibTemp.Tag = Valor
        BurgerTelaAtalhoMarca()
    End Sub
    ''' <summary>
    ''' Packs the seven shortcut buttons into "a;b;c;d;e;f;g;0" for BurgerSalva.
    ''' </summary>
    Public Sub BurgerTelaAtalhoMarca()
        Dim Texto As String
        With frmPrincipal
            If .btnBurgerTelaAtalho1.Checked Then Texto = "1;" Else Texto = "0;"
            If .btnBurgerTelaAtalho2.Checked Then Texto = Texto & "1;" Else Texto = Texto & "0;"
            If .btnBurgerTelaAtalho3.Checked Then Texto = Texto & "1;" Else Texto = Texto & "0;"
            If .btnBurgerTelaAtalho4.Checked Then Texto = Texto & "1;" Else Texto = Texto & "0;"
            If .btnBurgerTelaAtalho5.Checked Then Texto = Texto & "1;" Else Texto = Texto & "0;"
            If .btnBurgerTelaAtalho6.Checked Then Texto = Texto & "1;" Else Texto = Texto & "0;"
            ' The eighth flag is always "0", so BurgerSalva always writes the eighth screen from
            ' the list.
            If .btnBurgerTelaAtalho7.Checked Then Texto = Texto & "1;0" Else Texto = Texto & "0;0"
            .btnBurgerTelaAtalho.Tag = Texto
        End With
    End Sub
    ''' <summary>
    ''' NumSprite is 1-based. Icons sit on a 54-pixel grid, four per row.
    ''' </summary>
    Public Sub BurgerTelaCursor(NumSprite As Integer)
        Dim PosSprite(1) As Integer
        Dim Borda As New Pen(Color.DarkMagenta, 3)
        With frmPrincipal
            ' Refresh erases the previous frame, since drawing through CreateGraphics does not
            ' persist.
            .picTelaBurgerIcones.Refresh()
            NumSprite = NumSprite - 1
            ' Example: NumSprite 6 gives n=5, so x=(5-4)*54=54 and y=(5\4)*54=54.
            PosSprite(0) = IIf(NumSprite < 4, NumSprite * 54, IIf(NumSprite < 8, (NumSprite - 4) * 54, (NumSprite - 8) * 54))
            PosSprite(1) = (NumSprite \ 4) * 54
            ' Only icons 1 to 9 get a frame. The rectangle is 53 pixels wide so that it stays
            ' inside its 54-pixel slot.
            If NumSprite < 9 Then .picTelaBurgerIcones.CreateGraphics().DrawRectangle(Borda, PosSprite(0), PosSprite(1), 53, 53)
        End With
    End Sub
#End Region


End Module
