Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports FastColoredTextBoxNS

Partial Module modPrincipal
#Region "PRINCIPAIS ROTINAS DE TRATAMENTO DE PROJETO E ARQUIVO DE CÓDIGO"
    Sub Testar(TipoTeste As Integer, NomeArqBin As String)
        Dim strCmdBasic, strCmdAS1600 As String
        Dim strCaminhoTemp, strCaminhoSmap, strCaminhoJZ As String
        Dim strArqTemp(), strConfParms(), strJzParms() As String
        Dim arrScript(), arrArqGerados() As String
        Dim sPrc As Process
        Dim psi
        Dim Msg() As String
        Dim strNomeArqBin As String
        On Error GoTo Mensagens
        If frmPrincipal.tabCodigo.SelectedIndex = -1 Then Exit Sub
        Dim Caixa As Object
        EncontraCaixaTxtBas()
        EncontraCaixaTxtAtual(Caixa)
        If Trim(Caixa.Text) = "" Then Exit Sub
        ReDim arrArqGerados(5), arrScript(2), strArqTemp(10)
        strCmdBasic = CaminhoLib & "\" & "intybasic.exe"
        strCmdAS1600 = CaminhoLib & "\" & "as1600.exe"
        strCaminhoSmap = CaminhoLib & "\" & "intysmap.exe"
        strCaminhoJZ = CaminhoLib & "\" & "jzintv.exe"
        ReDim Msg(2)
        arrArqGerados(0) = CaminhoAppData & "Temp_IntelliTool.bas"    'Arquivo de código em BASIC
        arrArqGerados(1) = CaminhoAppData & "Temp_IntelliTool.out"    'Arquivo .out com log de execução do compilador BASIC
        arrArqGerados(2) = CaminhoAppData & "Temp_IntelliTool.asm"    'Arquivo ASM gerado pelo BASIC
        arrArqGerados(3) = CaminhoAppData & "Temp_IntelliTool.bin"    'Arquivo binário gerado pelo AS1600
        arrArqGerados(4) = CaminhoAppData & "Temp_IntelliTool.cfg"    'Arquivo de texto com o parâmetro -a, para passar para o JzIntv
        arrArqGerados(5) = CaminhoAppData & "Temp_IntelliTool.lst"    'Arquivo .lst gerado pelo AS1600, com mapa de memória

        'Validação de existência de arquivos e diretórios:
        If Not System.IO.File.Exists(CaminhoLib & "\" & "grom.bin") Then   'Se não existir o arquivo grom.bin
            Msg(0) = "547" : MensagemBusca(Msg(0))     'Mensagem 547 - Arquivo não encontrado
            MsgBox(Msg(0) & vbNewLine & CaminhoLib & "\" & "grom.bin", MsgBoxStyle.Critical, "") : Exit Sub
        End If
        If Not System.IO.File.Exists(CaminhoLib & "\" & "exec.bin") Then   'Se não existir o arquivo exec.bin
            Msg(0) = "547" : MensagemBusca(Msg(0))     'Mensagem 547 - Arquivo não encontrado
            MsgBox(Msg(0) & vbNewLine & CaminhoLib & "\" & "exec.bin", MsgBoxStyle.Critical, "") : Exit Sub
        End If
        strJzParms = Split(frmPrincipal.lstParms.Items(3), ";")       'Last global configuration
        strConfParms = Split(Caixa.Parent.Tag, ";")           'Configuration saved into current project file
        frmPrincipal.txtCodigoTemp.Text = Caixa.Text          'txtCodigoTemp is used only to save temporary file and passed as last parm to Basic and As1600
        VerificaIncludes()          'Save included files
        'Save temporay files to be compiled
        If frmPrincipal.btnCodigoBas.Checked = True Then        'Save .bas or .asm from textBox?
            System.IO.File.WriteAllText(arrArqGerados(0), frmPrincipal.txtCodigoTemp.Text)
        Else
            System.IO.File.WriteAllText(arrArqGerados(2), frmPrincipal.txtCodigoTemp.Text)
        End If

        With frmPrincipal
            If .btnCodigoBas.Checked = True Then
                'BASIC Compiler paths and arguments
                If strConfParms(0) = "1" Then
                    strArqTemp(1) = " --jlp "
                Else
                    strArqTemp(1) = ""
                End If
                If strConfParms(1) = "1" Then
                    strArqTemp(2) = " --cc3 "
                Else
                    strArqTemp(2) = ""
                End If
                If Trim(strConfParms(2)) <> "" And .btnCodigoParmBasicParms.Checked = True Then
                    strArqTemp(3) = " " & strConfParms(2) & " "
                Else
                    strArqTemp(3) = " "
                End If
                If Trim(strConfParms(3)) <> "" And .btnCodigoParmBasicTitulo.Checked = True Then
                    strArqTemp(4) = " --title " & Chr(34) & Trim(strConfParms(3)) & Chr(34)
                Else
                    strArqTemp(4) = " --title " & Chr(34) & Replace(Replace(Caixa.Parent.Text, ".bas", ""), "*", "") & Chr(34)
                End If
                strArqTemp(5) = strArqTemp(4) & _
                        strArqTemp(1) & strArqTemp(2) & strArqTemp(3) & Chr(34) & arrArqGerados(0) & Chr(34) & " " & Chr(34) & arrArqGerados(2) & Chr(34) & " " & Chr(34) & CaminhoLib & Chr(34)
                strArqTemp(0) = strCmdBasic & strArqTemp(5)
                sPrc = ExecutaComLog(strCmdBasic, strArqTemp(5), arrArqGerados(1))
                sPrc.WaitForExit()  'Espera fechar o compilador BASIC
                strArqTemp(10) = strArqTemp(0) & vbNewLine & vbNewLine
                strArqTemp(2) = System.IO.File.ReadAllText(arrArqGerados(1)) 'Carrega o log de saída do compilador BASIC
                .txtCodigoLogBasic.Text = strArqTemp(2) & vbNewLine
                .tabCodigoLog.SelectedTab = .tabLogBasic 'Seleciona a aba de log do compilador basic
                RedimensionaForm()
                .txtCodigoLogBasic.SelectionLength = 0
                If (InStr(strArqTemp(2), "Error:") > 0 Or InStr(strArqTemp(2), "Usage:") > 0 Or sPrc.ExitCode <> 0) Then
                    .tabLogBasic.BackColor = Color.Red
                    If .btnCodigoLog.Checked = False Then .btnCodigoLog.PerformClick()   'Torna o painel de código visível
                    GoTo Finaliza
                Else
                    .tabLogBasic.BackColor = Color.Transparent
                End If
            End If

            'Names of .LST and .MAP Files
            'Copia o caminhos e nomes do arquivo .bin 
            strArqTemp(0) = Left(arrArqGerados(0), Len(arrArqGerados(0)) - 3)
            arrScript(0) = strArqTemp(0) & "lst"
            arrScript(1) = strArqTemp(0) & "smap"
            arrScript(2) = strArqTemp(0) & "sym"

            If (Trim(NomeArqBin) = "") Then NomeArqBin = arrArqGerados(3)

            'Exibe a versão do AS1600 (uma vez por seção do programa)
            If .txtCodigoLogAS1600.Tag = "" Then
                strArqTemp(0) = " /c > " & Chr(34) & arrArqGerados(1) & Chr(34) & " " & Chr(34) & strCmdAS1600 & Chr(34) & " -v  2>&1"
                psi = New System.Diagnostics.ProcessStartInfo("cmd.exe", Replace(strArqTemp(0), "\", "/")) : psi.WindowStyle = ProcessWindowStyle.Minimized
                sPrc = Process.Start(psi) : sPrc.WaitForExit()
                strArqTemp(2) = System.IO.File.ReadAllText(arrArqGerados(1))
                .txtCodigoLogAS1600.Tag = strArqTemp(2)
            End If

            'AS1600 and JzIntv paths and arguments
            If (TipoTeste = 0 Or TipoTeste = 2) Then
                'Modo debug desligado, compilação simples
                strArqTemp(0) = " /c > " & Chr(34) & arrArqGerados(1) & Chr(34) & " " & Chr(34) & strCmdAS1600 & Chr(34) & " -o " & Chr(34) & NomeArqBin & Chr(34) & "  -l " & Chr(34) & arrScript(0) & Chr(34) & " " & Chr(34) & arrArqGerados(2) & Chr(34) & " 2>&1"
            Else
                'Modo debug ligado, compilação com arquivos de mapeamento de código Rmon+ (.smap) e de símbolos do emulador (.sym)
                strArqTemp(0) = " /c > " & Chr(34) & arrArqGerados(1) & Chr(34) & " " & Chr(34) & strCmdAS1600 & Chr(34) & " -j " & Chr(34) & arrScript(1) & Chr(34) & "  -s " & Chr(34) & arrScript(2) & Chr(34) & "  -o " & Chr(34) & NomeArqBin & Chr(34) & "  -l " & Chr(34) & arrScript(0) & Chr(34) & " " & Chr(34) & arrArqGerados(2) & Chr(34) & " 2>&1"
            End If
            psi = New System.Diagnostics.ProcessStartInfo("cmd.exe", Replace(strArqTemp(0), "\", "/")) : psi.WindowStyle = ProcessWindowStyle.Minimized
            sPrc = Process.Start(psi) : sPrc.WaitForExit()
            strArqTemp(10) = strArqTemp(10) & strArqTemp(0) & vbNewLine & vbNewLine

            strArqTemp(2) = System.IO.File.ReadAllText(arrArqGerados(1))
            .txtCodigoLogAS1600.Text = .txtCodigoLogAS1600.Tag & vbNewLine & vbNewLine & strArqTemp(2) & vbNewLine & vbNewLine
            If InStr(strArqTemp(2), "ERRORS DETECTED 0") = 0 Or sPrc.ExitCode <> 0 Then
                'Erros no AS1600
                .tabCodigoLog.SelectedTab = .tabLogAS1600 'Seleciona a aba de log do AS1600
                RedimensionaForm()
                .txtCodigoLogAS1600.SelectionLength = 0
                .tabLogAS1600.BackColor = Color.Red
                strArqTemp(1) = System.IO.File.ReadAllText(arrArqGerados(5)) 'Carrega o log .lst do AS1600
                .txtCodigoLogLST.Text = strArqTemp(1)
                For i As Integer = 0 To .txtCodigoLogLST.LinesCount - 1
                    If InStr(.txtCodigoLogLST.Lines(i), "ERROR - ") > 0 _
                        Then .txtCodigoLogAS1600.Text = .txtCodigoLogAS1600.Text & vbNewLine & .txtCodigoLogLST.Lines(i)
                Next
                If .btnCodigoLog.Checked = False Then .btnCodigoLog.PerformClick()   'Torna o painel de código visível
                GoTo Finaliza
            Else
                'Nenhum erro
                .tabLogAS1600.BackColor = Color.Transparent
                .txtCodigoLogAS1600.Text = .txtCodigoLogAS1600.Text & StrDup(35, "=") & vbNewLine & vbNewLine & System.IO.File.ReadAllText(arrArqGerados(2))

                If TipoTeste = 2 Then
                    'Copia os novos arquivos gerados para o mesmo diretório do código do projeto
                    strNomeArqBin = Replace(Replace(Caixa.Parent.Text, ".bas", ".bin", 1, -1, vbTextCompare), "*", "")
                    With frmPrincipal.dlgSaveFile
                        Msg(0) = "527" : MensagemBusca(Msg(0))      'Mensagem 527 - Escolha do arquivo binário gerado
                        Msg(1) = "504" : MensagemBusca(Msg(1))      'Mensagem 504 - Arquivos bin
                        Msg(2) = "518" : MensagemBusca(Msg(2))      'Mensagem 518 - Todos os arquivos
                        .Title = Msg(0)
                        .Filter = Msg(1) & "|*.bin;*.int|" & Msg(2) & "|*.*"
                        .FileName = strNomeArqBin
                        If .ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
                        Dim strNomeArqCFG As String = IO.Path.ChangeExtension(.FileName, ".cfg")
                        My.Computer.FileSystem.CopyFile(arrArqGerados(3), .FileName, True)
                        My.Computer.FileSystem.CopyFile(arrArqGerados(4), strNomeArqCFG, True)
                    End With
                    Exit Sub
                End If
                If TipoTeste = 1 Then
                    'GERA O ARQUIVO SMAP (PARA O RMON+) COM INTYSMAP
                    strArqTemp(0) = " /c > " & Chr(34) & arrArqGerados(1) & Chr(34) & " " & Chr(34) & strCaminhoSmap & Chr(34) & " " & Chr(34) & Left(arrArqGerados(0), Len(arrArqGerados(0)) - 3) & "smap" & Chr(34) & " 2>&1"
                    strArqTemp(1) = "INTYSMAP" & vbNewLine & New String("─"c, 8)
                    psi = New System.Diagnostics.ProcessStartInfo("cmd.exe", Replace(strArqTemp(0), "\", "/")) : psi.WindowStyle = ProcessWindowStyle.Minimized
                    sPrc = Process.Start(psi) : sPrc.WaitForExit()
                    strArqTemp(2) = System.IO.File.ReadAllText(arrArqGerados(1))
                    With frmPrincipal
                        If sPrc.ExitCode <> 0 Then          'Erro no INTYSMAP
                            .txtCodigoLogAS1600.Text = .txtCodigoLogAS1600.Text & vbNewLine & strArqTemp(1) & vbNewLine & strArqTemp(2)
                            .tabLogAS1600.BackColor = Color.Red
                            .txtCodigoLogAS1600.SelectionLength = 0
                            .tabCodigoLog.SelectedTab = .tabLogAS1600 'Seleciona a aba de log do AS1600
                            If .btnCodigoLog.Checked = False Then .btnCodigoLog.PerformClick()   'Torna o painel de código visível
                            Exit Sub
                        Else                                'Finalizada a compilação do .bin e do .smap (do GROM) pelo IntyBASIC e do .smap  (do Executable Graphics Image) pelo INTYSMAP
                            .tabLogAS1600.BackColor = Color.Transparent
                        End If
                    End With
                End If
            End If

            With frmPrincipal           'Carrega log de memória, usando arquivo .cfg com parâmetros de memória
                strArqTemp(1) = System.IO.File.ReadAllText(arrArqGerados(4)) : If Trim(strArqTemp(1)) <> "" Then TestarMemoria(strArqTemp(1))
                strArqTemp(1) = System.IO.File.ReadAllText(arrArqGerados(5)) : .txtCodigoLogLST.Text = strArqTemp(1)
            End With
            If TipoTeste = 0 Then
                strArqTemp(0) = Chr(34) & strCaminhoJZ & Chr(34) & " " : strArqTemp(2) = ""
            Else
                strArqTemp(0) = Chr(34) & strCaminhoJZ & Chr(34) & " -d " : strArqTemp(2) = " --src-map=" & Chr(34) & Left(arrArqGerados(0), Len(arrArqGerados(0)) - 3) & "smap" & Chr(34) & " --sym-file=" & Chr(34) & Left(arrArqGerados(0), Len(arrArqGerados(0)) - 3) & "sym" & Chr(34) & " "
            End If
            strArqTemp(1) = Chr(34) & arrArqGerados(3) & Chr(34)
            If strConfParms(6) = "0" Then strArqTemp(3) = " -a0" Else strArqTemp(3) = ""
            strArqTemp(4) = " -z" & strJzParms(1) & " -f" & strJzParms(2) & " -v" & strConfParms(4) & " -s" & strConfParms(5) & " -e " & Chr(34) & Left(strCaminhoJZ, InStrRev(strCaminhoJZ, "\")) & "exec.bin" & Chr(34)
            strArqTemp(5) = " -g " & Chr(34) & Left(strCaminhoJZ, InStrRev(strCaminhoJZ, "\")) & "grom.bin" & Chr(34)
            If strConfParms(5) = "1" Then strArqTemp(6) = " -E " & Chr(34) & Left(strCaminhoJZ, InStrRev(strCaminhoJZ, "\")) & "ecs.bin" & Chr(34) Else strArqTemp(6) = ""
            If Trim(strConfParms(7)) <> "" And .btnCodigoParmJzKeyhack.Checked = True Then
                strCaminhoTemp = Left(Caixa.Tag, InStrRev(Caixa.Tag, "\"))      'Extrai o caminho do projeto
                strCaminhoTemp = Right(strCaminhoTemp, Len(strCaminhoTemp) - 1)      'Compatibiliza o caminho do projeto com o arquivo de keyhack
                If System.IO.File.Exists(strCaminhoTemp & strConfParms(7)) Then
                    strArqTemp(7) = " --kbdhackfile=" & Chr(34) & strCaminhoTemp & strConfParms(7) & Chr(34)
                Else
                    Msg(0) = "547" : MensagemBusca(Msg(0)) : MsgBox(Msg(0) & vbCr & strCaminhoTemp & strConfParms(7), MsgBoxStyle.Critical, "")
                End If
            End If
            strArqTemp(8) = " -c" & strJzParms(3)
            If strJzParms(4) = 1 Then strArqTemp(8) = strArqTemp(8) & " -P" 'Modo PAL (50Hz)
            If Trim(strConfParms(8)) <> "" And .btnCodigoParmJzParms.Checked = True Then strArqTemp(8) = strArqTemp(8) & " " & strConfParms(8)
            If strConfParms(0) = "1" And InStr(strArqTemp(8), "-J") = 0 Then strArqTemp(8) = strArqTemp(8) & " -J3" 'Automatically use --jlp parm as JLP/PinCart
            strArqTemp(9) = " --gfx-palette="
            Select Case strJzParms(5)
                Case 0 : strArqTemp(9) = strArqTemp(9) & "default_ntsc"
                Case 1 : strArqTemp(9) = strArqTemp(9) & "default_pal"
                Case 2 : strArqTemp(9) = strArqTemp(9) & Chr(34) & CaminhoAppData & "Grayscale.jzp" & Chr(34)
                Case 3 : strArqTemp(9) = strArqTemp(9) & strJzParms(6)
            End Select
            strArqTemp(0) = strArqTemp(0) & strArqTemp(1) & strArqTemp(2) & strArqTemp(3) & strArqTemp(4) & strArqTemp(5) & strArqTemp(6) & strArqTemp(7) & strArqTemp(8) & strArqTemp(9)

            If TipoTeste = 0 Then
                'EXECUTA O JZINTV
                Shell(Replace(strArqTemp(0), "\", "/"), AppWinStyle.NormalFocus, True)
            Else
                'EXECUTA O MODO DEBUG
                With frmDebug
                    .menDebugBotoesCancela.Tag = frmPrincipal.WindowState
                    frmPrincipal.WindowState = FormWindowState.Minimized
                    .Tag = strArqTemp(0)
                    .ShowDialog()
                End With
            End If
            strArqTemp(10) = strArqTemp(10) & strArqTemp(0) & vbNewLine & vbNewLine
        End With
Finaliza:
        strArqTemp(10) = Trim(Replace(Replace(strArqTemp(10), " /c > ", ""), " 2>&1", "")) : strArqTemp(10) = Trim(Replace(strArqTemp(10), Chr(34) & arrArqGerados(1) & Chr(34) & " ", "")) : frmPrincipal.txtCodigoLogPath.Text = strArqTemp(10)
        Exit Sub
Mensagens:
        Msg(0) = "553"
        MensagemBusca(Msg(0))
        MsgBox(Msg(0) & Err.Number & vbCr & Err.Description, MsgBoxStyle.Critical, "")
        Err.Clear()
    End Sub

    Private Function ExecutaComLog(Programa As String, Argumentos As String, ArqLog As String) As Process
        Dim saida As New System.Text.StringBuilder
        Dim info As New ProcessStartInfo(Replace(Programa, "\", "/"), Replace(Argumentos, "\", "/"))
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        info.RedirectStandardError = True
        info.CreateNoWindow = True
        Dim prc As New Process
        prc.StartInfo = info
        Dim recebe As DataReceivedEventHandler = Sub(s As Object, e As DataReceivedEventArgs)
                                                     If e.Data IsNot Nothing Then
                                                         SyncLock saida
                                                             saida.AppendLine(e.Data)
                                                         End SyncLock
                                                     End If
                                                 End Sub
        AddHandler prc.OutputDataReceived, recebe
        AddHandler prc.ErrorDataReceived, recebe
        prc.Start()
        prc.BeginOutputReadLine()
        prc.BeginErrorReadLine()
        prc.WaitForExit()
        SyncLock saida
            System.IO.File.WriteAllText(ArqLog, saida.ToString())
        End SyncLock
        Return prc
    End Function
#End Region
End Module
